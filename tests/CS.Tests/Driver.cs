using System;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;

/// <summary>
/// Reaches the parts that the forms keep private, raises their events as a user would, and reads
/// what the engine stand-in recorded.
/// </summary>
static class Driver
{
    const BindingFlags Private = BindingFlags.NonPublic | BindingFlags.Instance;

    public static T Hidden<T>(object owner, string name)
    {
        Type type = owner.GetType();
        while (type.GetField(name, Private) == null)
        {
            type = type.BaseType;
        }
        return (T)type.GetField(name, Private).GetValue(owner);
    }

    /// <summary>Calls a protected On... method, which raises the event to its handlers.</summary>
    public static void Raise(object control, string method, EventArgs e)
    {
        Type type = control.GetType();
        while (type.GetMethod(method, Private, null, new[] { e.GetType() }, null) == null)
        {
            type = type.BaseType;
        }
        type.GetMethod(method, Private, null, new[] { e.GetType() }, null).Invoke(control, new object[] { e });
    }

    public static string Skin(string name)
    {
        return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "skin", name));
    }

    [DllImport("libdl.so.2")]
    static extern IntPtr dlopen(string file, int mode);

    [DllImport("libdl.so.2")]
    static extern IntPtr dlsym(IntPtr handle, string name);

    /// <summary>The resource id that the engine stand-in recorded for a window, or -1.</summary>
    public static int SkinResID(IntPtr hWnd)
    {
        IntPtr engine = dlopen(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "libInterop.MiteRex.so"), 1);
        IntPtr table = dlsym(engine, "skinnedWindows");
        int count = Marshal.ReadInt32(dlsym(engine, "skinnedWindowCount"));
        for (int i = 0; i < count; i++)
        {
            if (Marshal.ReadIntPtr(table, i * 16) == hWnd)
            {
                return Marshal.ReadInt32(table, i * 16 + 8);
            }
        }
        return -1;
    }
}
