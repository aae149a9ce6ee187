/*
 * Connects a native skin library to Windows Forms. Static P/Invoke declarations and thin wrappers
 * load a skin, and GetClassNameHwnd, reached through IMiteRex, takes a window handle, finds the
 * .NET control behind it and attaches renderers to menu, tool and status strips and link labels.
 * The first menu or tool strip seen after each skin load copies a native resource block (types
 * 3000 and 4000) into the static skinMenu or skinToolBar struct. InstanceImage then pre-renders
 * every image in that struct to an HBITMAP. The Draw helpers paint those images, or named skin
 * resources, onto GDI+ surfaces, and SkinResDefine holds the Pack = 1 layouts that must match the
 * native memory.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.ComponentModel;
using System.Resources;
using System.IO;
using LorlaTo;

/// <summary>
/// COM-visible contract for the class below; GetClassNameHwnd is its one member.
/// </summary>
[Guid("BFF2B6BE-ADD4-4933-92A4-D9F4A3061D71")]
public interface IMiteRex
{
    /// <summary>
    /// get the window's Class Name
    /// </summary>
    String GetClassNameHwnd(IntPtr hWnd);
}
/// <summary>
/// With ClassInterfaceType.None no class interface is generated, so COM clients reach this class
/// through IMiteRex.
/// </summary>
[Guid("731D06BF-F512-4258-886E-64AD6A802E82")]
[ClassInterface(ClassInterfaceType.None)]
public class MiteRex : IMiteRex
{
    private const int GWL_EXSTYLE = -20;              //窗口属性
    private const int WS_EX_TRANSPARENT = 0x20;       //透明属性
    /// <summary>
    /// Used as the index for SetWindowLong, this replaces a window's procedure and returns the
    /// previous one, which SetMainHwnd keeps in oldWndProc.
    /// </summary>
    private const int GWL_WNDPROC = -4;              //获取主窗口信息
    /// <summary>
    /// Stays IntPtr.Zero until SetMainHwnd runs; WindowProc forwards every message except 2000 to
    /// this procedure.
    /// </summary>
    IntPtr oldWndProc = IntPtr.Zero;


    private delegate IntPtr WndProc(IntPtr hWnd, int msg, IntPtr wParam, IntPtr lParam ); //委托

    /// <summary>
    /// Holds the delegate whose function pointer the window calls. Keeping it in a field keeps it
    /// reachable, so the garbage collector cannot free it while the window still calls into it.
    /// </summary>
    WndProc wpr;

    /// <summary>
    /// This overload marshals the delegate as a function pointer; the IntPtr overload below passes
    /// a raw value.
    /// </summary>
    [DllImport("user32.dll", CharSet = CharSet.Auto)]
    private static extern IntPtr SetWindowLong(IntPtr hWnd, int nIndex, WndProc wndproc );//本机，设置获取的主窗口

    [DllImport("user32.dll", CharSet = CharSet.Auto)]
    public static extern IntPtr SetWindowLong(IntPtr hWnd, int nIndex, IntPtr dwNewLong );

    [DllImport("user32.dll", CharSet = CharSet.Auto)]
    private static extern IntPtr GetWindowLong(IntPtr hWnd, int nIndex);

    [DllImport("user32.dll", CharSet = CharSet.Auto)]
    private static extern IntPtr CallWindowProc(IntPtr wndProc, IntPtr hWnd, int msg, IntPtr wParam, IntPtr lParam);

    /// <summary>
    /// Entry points of the native skin library; the public wrappers and Draw helpers in this class
    /// call these.
    /// </summary>
    [DllImport("Interop.MiteRex.dll")]
    public static extern bool InitLicenKeys(String licenkey);

    [DllImport("Interop.MiteRex.dll")]
    public static extern bool InitializeSkin();

    [DllImport("Interop.MiteRex.dll")]
    public static extern bool UnLoadSkin();

    /// <summary>
    /// 加载Skin资源
    /// </summary>
    [DllImport("Interop.MiteRex.dll", EntryPoint = "LoadSkinFile")]
    internal static extern bool NativeLoadSkinFile(String pszFileName, String pszPassWord);//本机

    /// <summary>
    /// Load SkinResource from exe or dll
    /// </summary>
    /// <returns>
    /// if success ,return true , else return false
    ///</returns>
    [DllImport("Interop.MiteRex.dll", EntryPoint = "LoadSkinFromResource")]
    internal static extern bool NativeLoadSkinFromResource(IntPtr hInstance, String pszResourceType, String pszFileName, String pszPassWord);

    [DllImport("Interop.MiteRex.dll")]
    public static extern void SetWindowSkinHwnd(IntPtr hWnd, String pszName);

    [DllImport("Interop.MiteRex.dll")]
    public static extern void SetWindowSkinResID(IntPtr hWnd, Int32 nResID);

    [DllImport("Interop.MiteRex.dll")]
    public static extern bool SetShapeWindowSkin(IntPtr hWnd, Int32 nResID);

    [DllImport("Interop.MiteRex.dll")]
    public static extern void RemoveSkin();

    [DllImport("Interop.MiteRex.dll")]
    public static extern void RemoveWindowSkinHwnd(IntPtr hWnd);

    [DllImport("Interop.MiteRex.dll")]
    public static extern void SetDialogEraseBkgnd(IntPtr hWnd, bool bErase);

    [DllImport("Interop.MiteRex.dll")]
    public static extern void SetMenuNoSkinHwnd(IntPtr hMenu);

    [DllImport("Interop.MiteRex.dll")]
    public static extern void SetThemeColour(int color);

    /// <summary>
    /// DrawSkinImageRes names its image by resource name and DrawSkinImage by bitmap handle. The
    /// helpers below fill the four edge sizes from a SkinImageBase, pass clrTrans 0xff00ff with
    /// bTrans true, and pass a source rectangle.
    /// </summary>
    [DllImport("Interop.MiteRex.dll")]
    public static extern void DrawSkinImageRes(IntPtr hdc
                                    , ref RECT rect, String pszResName
                                    , Int32 nLeftWidth, Int32 nRightWidth, Int32 nTopHeight, Int32 nBottomHeight
                                    , bool bStretchAll, Int32 clrTrans, bool bTrans, ref RECT rectSrc);

    [DllImport("Interop.MiteRex.dll")]
    public static extern void DrawSkinImage(IntPtr hdc
                                    , ref RECT rect, IntPtr Hbitmap
                                    , Int32 nLeftWidth, Int32 nRightWidth, Int32 nTopHeight, Int32 nBottomHeight
                                    , bool bStretchAll, Int32 clrTrans, bool bTrans, ref RECT rectSrc);
    [DllImport("Interop.MiteRex.dll")]
    internal static extern IntPtr GetSkinResStruct(Int32 nResType, Int32 nResID);//本机

    [DllImport("Interop.MiteRex.dll")]
    internal static extern IntPtr GetBitmapFromRes(String bmpname); //本机

    [DllImport("Interop.MiteRex.dll")]
    internal static extern IntPtr GetParentDC(IntPtr hWnd);  //本机

    [DllImport("user32.dll")]
    internal static extern int GetWindowRect(IntPtr hwnd, ref RECT lpRect);

    [DllImport("user32.dll")]
    internal static extern int GetParent(IntPtr hwnd);

    [DllImport("user32.dll")]
    internal static extern int ScreenToClient(int hwnd, ref POINTAPI lpPoint);

    [DllImport("gdi32.dll")]
    internal static extern int BitBlt(IntPtr hDestDC, int x, int y,
             int nWidth, int nHeight, IntPtr hSrcDC,
             int xSrc, int ySrc, int dwRop);

    /// <summary>
    /// Raster operation for BitBlt that copies the source pixels straight to the destination.
    /// </summary>
    internal const int SRCCOPY = 0x00CC0020;

    /// <summary>
    /// Load SkinResource from File
    /// </summary>
    /// <returns>
    /// if success ,return true , else return false
    ///</returns>
    public static bool LoadSkinFile(String pszFileName, String pszPassWord)
    {
        // Clearing both flags makes the next menu strip and the next tool strip passed to
        // GetClassNameHwnd re-read the native struct and rebuild its bitmaps. Because this happens
        // before the native load, even a failed load forces that rebuild.
        b_skinToolBar = false;
        b_skinMenu = false;
        return NativeLoadSkinFile(pszFileName, pszPassWord);
    }

    /// <summary>
    /// Load SkinResource from exe or dll
    /// </summary>
    /// <returns>
    /// if success ,return true , else return false
    ///</returns>
    public static bool LoadSkinFromResource(IntPtr hInstance, String pszResourceType, String pszFileName, String pszPassWord)
    {
        // Same flag reset as LoadSkinFile, so images cached from the previous skin are rebuilt on
        // next use.
        b_skinToolBar = false;
        b_skinMenu = false;
        return NativeLoadSkinFromResource(hInstance, pszResourceType, pszFileName, pszPassWord);
    }

    private IntPtr WindowProc(IntPtr hWnd, Int32 msg, IntPtr wParam, IntPtr lParam)
    {
        // For message 2000, wParam is treated as a control handle, and the reply is a pointer to
        // an ANSI copy of that control's class name in unmanaged HGlobal memory. A handle with no
        // control gives a null name, which StringToHGlobalAnsi returns as IntPtr.Zero. The block
        // is not freed here, so whoever reads the pointer holds it.
        if (msg == 2000)
        {
            Control control = Control.FromHandle(wParam);
            String className = control == null ? null : TypeDescriptor.GetClassName(control);
            return Marshal.StringToHGlobalAnsi(className);
        }

        // Every other message goes to the saved procedure, so the window keeps its normal
        // behaviour.
        return CallWindowProc(oldWndProc, hWnd, msg, wParam, lParam);
    }

    private void SetMainHwnd(IntPtr hWnd)
    {
        // The delegate is stored in wpr before its pointer is handed to the window, so it stays
        // reachable for as long as the field does.
        wpr = new WndProc(WindowProc);
        oldWndProc = SetWindowLong(hWnd, GWL_WNDPROC, wpr);
    }

    /// <summary>
    /// get the window's Class Name
    /// </summary>
    public String GetClassNameHwnd(IntPtr hWnd)
    {
        // A zero handle first shows a message box. It then gets no class name (null), as does any
        // handle with no .NET control behind it.
        if (hWnd == IntPtr.Zero)
        {
            MessageBox.Show("error window's handle");
        }

        // The branches compare the exact type name from TypeDescriptor. A class derived from
        // MenuStrip or ToolStrip reports its own name, so it matches none of them and is only
        // returned.
        Control control = Control.FromHandle(hWnd);
        String s = control == null ? null : TypeDescriptor.GetClassName(control);
        if (s == "System.Windows.Forms.MenuStrip")
        {
            // Every menu strip gets the renderer. The menu images are built once per skin load:
            // b_skinMenu stays true until LoadSkinFile or LoadSkinFromResource clears it.
            MenuStrip MStrip = control as MenuStrip;
            // A fresh renderer is assigned on every call, replacing whatever renderer the strip
            // had.
            MStrip.Renderer = new LorlaTo.SkinRenderDotNet.CustomStatusStripRenderer();
            if (!b_skinMenu)
            {
                // PtrToStructure copies the native block into the managed struct. Later changes to
                // native memory are not seen until a skin load clears b_skinMenu and this runs
                // again.
                IntPtr pskinMenu = MiteRex.GetSkinResStruct(3000, 0);
                skinMenu = new SkinResDefine.SkinMenuStrip();
                skinMenu = (SkinResDefine.SkinMenuStrip)Marshal.PtrToStructure(pskinMenu, skinMenu.GetType());
                // Runs on the static field itself, so the HBITMAP handles it writes stay in
                // skinMenu. If any image rect has a zero Right or Bottom, new Bitmap throws and
                // b_skinMenu stays false.
                skinMenu.InstanceImage();
                b_skinMenu = true;
            }
        }
        else if (s == "System.Windows.Forms.ToolStrip")
        {
            ToolStrip TStrip = control as ToolStrip;
            // Same renderer type as for menu strips; the tool bar struct is loaded once per skin,
            // as the menu struct is.
            TStrip.Renderer = new LorlaTo.SkinRenderDotNet.CustomStatusStripRenderer();
            if (!b_skinToolBar)
            {
                // Resource type 4000 fills skinToolBar, and its images are built in place on the
                // static field.
                IntPtr pskinToolBar = MiteRex.GetSkinResStruct(4000, 0);
                skinToolBar = new SkinResDefine.SkinToolBar();
                skinToolBar = (SkinResDefine.SkinToolBar)Marshal.PtrToStructure(pskinToolBar, skinToolBar.GetType());
                skinToolBar.InstanceImage();
                b_skinToolBar = true;
            }
        }
        else if (s == "System.Windows.Forms.StatusStrip")
        {
            StatusStrip SStrip = control as StatusStrip;
            // Status strips get the renderer but load no skin struct.
            SStrip.Renderer = new LorlaTo.SkinRenderDotNet.CustomStatusStripRenderer();
        }
        else if (s == "System.Windows.Forms.LinkLabel")
        {
            LinkLabel LLabel = control as LinkLabel;
            // Each call makes a new renderer and subscribes its handlers. Calling this twice for
            // one label leaves two renderers subscribed to each event.
            LorlaTo.SkinRenderDotNet.CustomLinkLabelRenderer linkLabelRenderer = new LorlaTo.SkinRenderDotNet.CustomLinkLabelRenderer();
            LLabel.Paint += new PaintEventHandler(linkLabelRenderer.OnPaint);
            LLabel.MouseEnter += new EventHandler(linkLabelRenderer.MouseEnter);
            LLabel.MouseLeave += new EventHandler(linkLabelRenderer.MouseLeave);
            LLabel.MouseHover += new EventHandler(linkLabelRenderer.MouseHover);
            // Gives the renderer the label's window handle; reading Handle creates the handle if
            // the label has none yet.
            linkLabelRenderer.bind = control.Handle;
        }
        // Returns the class name whether or not a branch matched, and null for a handle with no
        // control behind it.
        return s;
    }
    /// <summary>
    /// Static, so every MiteRex instance shares one tool bar skin. It holds built images only while
    /// b_skinToolBar is true.
    /// </summary>
    internal static SkinResDefine.SkinToolBar skinToolBar;
    internal static bool b_skinToolBar;

    internal static SkinResDefine.SkinMenuStrip skinMenu;
    internal static bool b_skinMenu;




    /// <summary>
    /// The graphical style to render an arrow in.
    /// </summary>
    internal enum ArrowStyle
    {
        /// <summary>
        /// Picks the drawing path in DrawDownArrow; a value outside these two draws nothing.
        /// </summary>
        ArrowSplitButton,
        ArrowOverflow,
    }

    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Auto)]
    internal struct POINTAPI
    {
        public int x;
        public int y;
    }


    [StructLayout(LayoutKind.Sequential)]
    public struct RECT
    {
        public Int32 Left;
        public Int32 Top;
        public Int32 Right;
        public Int32 Bottom;
        /// <summary>
        /// Copies the edges, so Right and Bottom are exclusive: Rectangle(10, 20, 30, 40) gives
        /// Left 10, Top 20, Right 40, Bottom 60.
        /// </summary>
        public RECT(Rectangle rect)
        {
            this.Left = rect.Left;
            this.Top = rect.Top;
            this.Right = rect.Right;
            this.Bottom = rect.Bottom;
        }
    }

    internal static void DrawMenuBackGroundAbsPos(Graphics gc, Rectangle rect, SkinResDefine.SkinImageBase imagebase, Rectangle rectAll)
    {
        // Renders the whole rectAll area offscreen, then copies only the rect part to the same
        // position on gc. For rect (10, 0, 20, 5), bitmap pixels 10 to 29 land at x 10 on gc. The
        // bitmap is rectAll.Width by rectAll.Height, while the destination RECT starts at
        // rectAll.Left and Top.
        Bitmap ObjectBitmap = new Bitmap(rectAll.Width, rectAll.Height);
        Graphics objectGraph = Graphics.FromImage(ObjectBitmap);
        MiteRex.RECT dstRC;
        dstRC.Left = rectAll.Left;
        dstRC.Top = rectAll.Top;
        dstRC.Right = rectAll.Right;
        dstRC.Bottom = rectAll.Bottom;
        MiteRex.RECT srcRC;
        srcRC.Left = imagebase.rect.Left;
        srcRC.Top = imagebase.rect.Top;
        srcRC.Right = imagebase.rect.Right;
        srcRC.Bottom = imagebase.rect.Bottom;
        // Because & binds tighter than |, this equals bClientAreaStretch alone: all edges false
        // and client true gives 0 | 1, which is true.
        bool bTotalStretch = ((imagebase.bTopEdgeStretch ? 1 : 0)
            & (imagebase.bLeftEdgeStretch ? 1 : 0)
            & (imagebase.bRightEdgeStretch ? 1 : 0)
            & (imagebase.bBottomEdgeStretch ? 1 : 0)
            & (imagebase.bClientAreaStretch ? 1 : 0)
            | (imagebase.bClientAreaStretch ? 1 : 0)) != 0;

        // Draws the pre-built HBITMAP in ImageObject, so InstanceImage must already have run on
        // this image. ReleaseHdc must follow before the Graphics is disposed or used again.
        DrawSkinImage(objectGraph.GetHdc(), ref dstRC, imagebase.ImageObject
            , imagebase.nLeftWidth, imagebase.nRightWidth, imagebase.nTopHeight, imagebase.nBottomHeight
            , bTotalStretch, 0xff00ff, true, ref srcRC);

        objectGraph.ReleaseHdc();
        objectGraph.Dispose();
        // This DrawImage overload takes the rect region of the bitmap and draws it with its
        // top-left corner at (rect.X, rect.Y).
        gc.DrawImage(ObjectBitmap, rect.X, rect.Y,rect,GraphicsUnit.Pixel);
        ObjectBitmap.Dispose();
    }

    internal static void DrawMenuBackGround(Graphics gc, Rectangle rect, SkinResDefine.SkinImageBase imagebase,Rectangle rectAll)
    {

        // Same offscreen rendering as DrawMenuBackGroundAbsPos; only the target position of the
        // final copy differs.
        Bitmap ObjectBitmap = new Bitmap(rectAll.Width, rectAll.Height);
        Graphics objectGraph = Graphics.FromImage(ObjectBitmap);
        MiteRex.RECT dstRC;
        dstRC.Left = rectAll.Left;
        dstRC.Top = rectAll.Top;
        dstRC.Right = rectAll.Right;
        dstRC.Bottom = rectAll.Bottom;
        MiteRex.RECT srcRC;
        srcRC.Left = imagebase.rect.Left;
        srcRC.Top = imagebase.rect.Top;
        srcRC.Right = imagebase.rect.Right;
        srcRC.Bottom = imagebase.rect.Bottom;
        bool bTotalStretch = ((imagebase.bTopEdgeStretch ? 1 : 0) 
            & (imagebase.bLeftEdgeStretch ? 1 : 0)
            & (imagebase.bRightEdgeStretch ? 1 : 0)
            & (imagebase.bBottomEdgeStretch ? 1 : 0)
            & (imagebase.bClientAreaStretch ? 1 : 0) 
            | (imagebase.bClientAreaStretch ? 1 : 0)) != 0;

        DrawSkinImage(objectGraph.GetHdc(), ref dstRC, imagebase.ImageObject
            , imagebase.nLeftWidth, imagebase.nRightWidth, imagebase.nTopHeight, imagebase.nBottomHeight
            , bTotalStretch,0xff00ff,true, ref srcRC);

        objectGraph.ReleaseHdc();
        objectGraph.Dispose();
        // Places the rect region at (0, 0) on gc. For rect (10, 0, 20, 5), bitmap pixels 10 to 29
        // land at x 0 to 19.
        gc.DrawImage(ObjectBitmap, 0, 0,rect,GraphicsUnit.Pixel);
        ObjectBitmap.Dispose();
    }
    internal static void DrawImage(Graphics gc, Rectangle rect, SkinResDefine.SkinImageBase imagebase)
    {

        // The string keeps all 260 array characters, padding included.
        String szObjectName = new String(imagebase.szImageObjectName);
        MiteRex.RECT dstRC;
        dstRC.Left = rect.Left;
        dstRC.Top = rect.Top;
        dstRC.Right = rect.Right;
        dstRC.Bottom = rect.Bottom;
        MiteRex.RECT srcRC;
        srcRC.Left = imagebase.rect.Left;
        srcRC.Top = imagebase.rect.Top;
        srcRC.Right = imagebase.rect.Right;
        srcRC.Bottom = imagebase.rect.Bottom;
        bool bTotalStretch = ((imagebase.bTopEdgeStretch ? 1 : 0)
            & (imagebase.bLeftEdgeStretch ? 1 : 0)
            & (imagebase.bRightEdgeStretch ? 1 : 0)
            & (imagebase.bBottomEdgeStretch ? 1 : 0)
            & (imagebase.bClientAreaStretch ? 1 : 0)
            | (imagebase.bClientAreaStretch ? 1 : 0)) != 0;
        // Draws by resource name straight onto gc's device context, with no offscreen bitmap; gc
        // cannot draw again until ReleaseHdc runs.
        DrawSkinImageRes(gc.GetHdc()
            , ref dstRC
            , szObjectName, imagebase.nLeftWidth, imagebase.nRightWidth, imagebase.nTopHeight, imagebase.nBottomHeight
            , bTotalStretch
            , 0xff00ff, true, ref srcRC);

        gc.ReleaseHdc();
    }

    internal static void DrawDownArrow(Graphics gc, Rectangle rect, Color color, ArrowStyle arrow)
    {
        // Centres a 5 by 3 glyph. For a 16 by 16 rect at the origin, x = 11 / 2 - 2 = 3 and y = 13
        // / 2 + 1 = 7, giving a 5-pixel row, a 3-pixel row and a 1 by 2 tip below.
        if (arrow == ArrowStyle.ArrowSplitButton)
        {

            /*
             *   -----------
             *   ●●●
             *    ●
             */

            Int32 x = rect.X + (rect.Width - 5) / 2 - 2;
            Int32 y = rect.Y + (rect.Height - 3) / 2 + 1;

            using (Pen pen = new Pen(color, 1))
            using (SolidBrush brush = new SolidBrush(color))
            {
                // Rows shrink from x..x+4 to x+1..x+3, and the ellipse adds the tip under the
                // centre column x+2.
                gc.DrawLine(pen, x, y, x + 4, y);
                gc.DrawLine(pen, x + 1, y + 1, x + 3, y + 1);
                gc.FillEllipse(brush, x + 2, y + 1, 1, 2);
            }
        }
        else if (arrow == ArrowStyle.ArrowOverflow)
        {
            /*
             * ●● ●
             *  ●
             */

            Int32 x = rect.X + (rect.Width - 5) / 2;
            // Overflow first draws a bar: a black row with a WhiteSmoke row one pixel lower and
            // right. For a 16 by 16 rect at the origin the bar is at x 5, y 10, and the arrow
            // below it starts at y 13.
            Int32 y = rect.Y + (rect.Height - 3) / 2 + 1 + 3;

            gc.DrawLine(Pens.Black, x, y, x + 4, y);
            gc.DrawLine(Pens.WhiteSmoke, x + 1, y + 1, x + 5, y + 1);

            x = rect.X + (rect.Width - 5) / 2;
            y = rect.Y + (rect.Height - 3) / 2 + 4 + 3;

            using (Pen pen = new Pen(color, 1))
            using (SolidBrush brush = new SolidBrush(color))
            {
                gc.DrawLine(pen, x, y, x + 4, y);
                gc.DrawLine(pen, x + 1, y + 1, x + 3, y + 1);
                gc.FillEllipse(brush, x + 2, y + 1, 1, 2);
            }
        }
    }



}

namespace LorlaTo
{
	        /// <summary>
	        /// Groups a text-alignment mapper and the marshaling layouts for the native skin data;
	        /// every struct uses Pack = 1, so fields follow each other with no padding.
	        /// </summary>
	        internal class SkinResDefine
        {
            /// <summary>
            /// Three groups of values, each the previous shifted left by 4 bits, map to Near,
            /// Center and Far. Any other value, including 0 or a sum such as 3, falls through to
            /// Near.
            /// </summary>
            public static StringAlignment TextAlign(int align)
            {
                switch (align)
                {
                    case 1:
                    case 16:
                    case 256:
                        {
                            return StringAlignment.Near;
                        }
                    case 2:
                    case 32:
                    case 512:
                        {
                            return StringAlignment.Center;
                        }
                    case 4:
                    case 64:
                    case 1024:
                        {
                            return StringAlignment.Far;
                        }
                }
                return StringAlignment.Near;
            }

            /// <summary>
            /// In a 32-bit process the fields add up to the fixed 316: a 4-byte handle, 16 for
            /// rect, 16 for the four ints, 5 × 4 for the bools marshaled as Win32 BOOL, and 260 for
            /// the name.
            /// </summary>
            [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Ansi, Pack = 1, Size = 316)]
            public struct SkinImageBase
            {

                /// IntPtr
                public System.IntPtr ImageObject;

                /// tagRECT
                public SkinResDefine.RECT rect;

                /// int
                public int nTopHeight;

                /// int
                public int nBottomHeight;

                /// int
                public int nLeftWidth;

                /// int
                public int nRightWidth;

                /// bool
                public bool bLeftEdgeStretch;

                /// bool
                public bool bRightEdgeStretch;

                /// bool
                public bool bTopEdgeStretch;

                /// bool
                public bool bBottomEdgeStretch;

                /// bool
                public bool bClientAreaStretch;

                /// char[260]
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = 260, ArraySubType = UnmanagedType.I1)]
                public char[] szImageObjectName;
                /// <summary>
                /// Renders the named skin resource once into a new HBITMAP and stores it in
                /// ImageObject, replacing the value copied from native memory. Because this is a
                /// struct, it must be called on the stored field or array element for the change to
                /// stay.
                /// </summary>
                public void InstanceImage()
                {
                    // Sized to rect.Right by rect.Bottom, so the bitmap covers from the origin to
                    // the rect's far corner. A zero or negative Right or Bottom makes new Bitmap
                    // throw ArgumentException.
                    Bitmap ObjectBitmap = new Bitmap(this.rect.Right, this.rect.Bottom);
                    Graphics objectGraph = Graphics.FromImage(ObjectBitmap);
                    String szObjectName = new String(szImageObjectName);
                    MiteRex.RECT dstRC;
                    dstRC.Left = this.rect.Left;
                    dstRC.Top = this.rect.Top;
                    dstRC.Right = this.rect.Right;
                    dstRC.Bottom = this.rect.Bottom;
                    bool bTotalStretch = ((this.bTopEdgeStretch ? 1 : 0)
                        & (this.bLeftEdgeStretch ? 1 : 0)
                        & (this.bRightEdgeStretch ? 1 : 0)
                        & (this.bBottomEdgeStretch ? 1 : 0)
                        & (this.bClientAreaStretch ? 1 : 0)
                        | (this.bClientAreaStretch ? 1 : 0)) != 0;

                    // Starts at the origin with the rect's far corner, so it covers the whole
                    // bitmap made above.
                    MiteRex.RECT srcRC;
                    srcRC.Left = 0;
                    srcRC.Top = 0;
                    srcRC.Right = dstRC.Right;
                    srcRC.Bottom = dstRC.Bottom;

                    // srcRC is passed as both the destination and the source rectangle.
                    MiteRex.DrawSkinImageRes(objectGraph.GetHdc(), ref srcRC, szObjectName
                , this.nLeftWidth, this.nRightWidth, this.nTopHeight, this.nBottomHeight
                , bTotalStretch, 0xff00ff, true, ref srcRC);

                    objectGraph.ReleaseHdc();
                    objectGraph.Dispose();

                    // GetHbitmap makes a separate GDI bitmap that stays valid after ObjectBitmap
                    // is disposed; DrawMenuBackGround later passes this handle to DrawSkinImage.
                    this.ImageObject = ObjectBitmap.GetHbitmap();
                    ObjectBitmap.Dispose();

                }
            }




            /// <summary>
            /// Managed copy of the native block for resource type 4000, filled by PtrToStructure in
            /// GetClassNameHwnd.
            /// </summary>
            [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Ansi, Pack = 1)]
            public struct SkinToolBar
            {

                /// uint32_t
                public int lObjectID;

                /// char[255]
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = 255, ArraySubType = UnmanagedType.I1)]
                public char[] szResourceID;

                /// int
                public int clrBackground;

                /// bool
                private bool bTransparent;

                /// tagSkinImageBase
                public SkinResDefine.SkinImageBase Background;

                /// <summary>
                /// Each state array has BUTTONSTATE.LAST = 5 elements, one slot for each value from
                /// NORMAL to FOCUS.
                /// </summary>
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = (int)BUTTONSTATE.LAST, ArraySubType = UnmanagedType.Struct)]
                public SkinResDefine.SkinImageBase[] ToolBarItem;

                [MarshalAs(UnmanagedType.ByValArray, SizeConst = (int)BUTTONSTATE.LAST, ArraySubType = UnmanagedType.Struct)]
                public SkinResDefine.SkinImageBase[] DropdownLeft;

                [MarshalAs(UnmanagedType.ByValArray, SizeConst = (int)BUTTONSTATE.LAST, ArraySubType = UnmanagedType.Struct)]
                public SkinResDefine.SkinImageBase[] DropdownRight;

                [MarshalAs(UnmanagedType.ByValArray, SizeConst = (int)BUTTONSTATE.LAST, ArraySubType = UnmanagedType.Struct)]
                public SkinResDefine.SkinImageBase[] DropdownArrow;

                [MarshalAs(UnmanagedType.ByValArray, SizeConst = (int)BUTTONSTATE.LAST, ArraySubType = UnmanagedType.I4)]
                public int[] clrArrow;

                /// tagSkinImageBase
                public SkinResDefine.SkinImageBase SeparatorImage;

                /// tagSkinImageBase
                public SkinResDefine.SkinImageBase SeparatorImageHorz;

                /// tagSkinImageBase
                public SkinResDefine.SkinImageBase Gripper;

                /// tagSkinImageBase
                public SkinResDefine.SkinImageBase GripperHorz;
                /// <summary>
                /// Builds the HBITMAP for every SkinImageBase field, arrays included. clrBackground
                /// and clrArrow are plain values and stay as copied.
                /// </summary>
                public void InstanceImage()
                {
                    Background.InstanceImage();
                    // Each array element is reached by index, so InstanceImage updates the element
                    // itself and not a copy.
                    for (int i = 0; i < ToolBarItem.Length; i++)
                    {
                        ToolBarItem[i].InstanceImage();
                    }
                    for (int i = 0; i < DropdownLeft.Length; i++)
                    {
                        DropdownLeft[i].InstanceImage();
                    }
                    for (int i = 0; i < DropdownRight.Length; i++)
                    {
                        DropdownRight[i].InstanceImage();
                    }
                    for (int i = 0; i < DropdownArrow.Length; i++)
                    {
                        DropdownArrow[i].InstanceImage();
                    }
                    SeparatorImage.InstanceImage();
                    SeparatorImageHorz.InstanceImage();
                    Gripper.InstanceImage();
                    GripperHorz.InstanceImage();
                }
            }

            /// <summary>
            /// The fixed Size of 10180 bytes, the fields' total with SkinImageBase at 316, must equal
            /// the native block returned for type 3000.
            /// Adding or resizing a field changes the offsets of everything after it.
            /// </summary>
            [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Ansi, Pack = 1, Size = 10180)]
            public struct SkinMenuStrip
            {

                /// int
                public int lMenuBarHeight;

                /// int
                public int lMenuBarItemHeight;

                /// int
                public int lMenuBarItemSpaceBetween;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase MenuBarBk;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase MenuBarBkInactive;

                /// SkinImageBase[5]
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = (int)BUTTONSTATE.LAST, ArraySubType = UnmanagedType.Struct)]
                public SkinResDefine.SkinImageBase[] MenuBarItem;

                /// SkinImageBase[5]
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = (int)BUTTONSTATE.LAST, ArraySubType = UnmanagedType.Struct)]
                public SkinResDefine.SkinImageBase[] MDIRestore;

                /// SkinImageBase[5]
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = (int)BUTTONSTATE.LAST, ArraySubType = UnmanagedType.Struct)]
                public SkinResDefine.SkinImageBase[] MDIMin;

                /// SkinImageBase[5]
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = (int)BUTTONSTATE.LAST, ArraySubType = UnmanagedType.Struct)]
                public SkinResDefine.SkinImageBase[] MDIClose;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase MenuBackground;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase MenuItem;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase MenuVBar;

                /// int
                public int nMenuItemHeight;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase PopupMenuArrow;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase PopupMenuArrowHighlighted;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase SeparatorImage;

                /// int
                public int nItemLeftWidth;

                /// int
                public int nItemRightWidth;

                /// int
                public int nItemTopHeight;

                /// int
                public int nItemBottomHeight;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase CheckImage;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase RadioImage;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase CheckImageBk;

                /// SkinImageBase
                public SkinResDefine.SkinImageBase RadioImageBk;

                /// TextStyle
                public SkinResDefine.TextStyle TextNormal;

                /// TextStyle
                public SkinResDefine.TextStyle TextHighlighted;

                /// TextStyle
                public SkinResDefine.TextStyle TextDisabled;

                /// TextStyle
                public SkinResDefine.TextStyle TextDefault;

                /// int
                public int nTransparency;
                /// <summary>
                /// Builds the images for every SkinImageBase field of the menu struct. The int
                /// sizes, TextStyle colours and nTransparency stay as copied from native memory.
                /// </summary>
                public void InstanceImage()
                {
                    MenuBarBk.InstanceImage();
                    MenuBarBkInactive.InstanceImage();

                    // As in SkinToolBar, each array element is updated in place by index.
                    for (int i = 0; i < MenuBarItem.Length; i++)
                    {
                        MenuBarItem[i].InstanceImage();
                    }
                    for (int i = 0; i < MDIRestore.Length; i++)
                    {
                        MDIRestore[i].InstanceImage();
                    }
                    for (int i = 0; i < MDIMin.Length; i++)
                    {
                        MDIMin[i].InstanceImage();
                    }

                    for (int i = 0; i < MDIClose.Length; i++)
                    {
                        MDIClose[i].InstanceImage();
                    }


                    MenuBackground.InstanceImage();
                    MenuItem.InstanceImage();
                    MenuVBar.InstanceImage();

                    PopupMenuArrow.InstanceImage();
                    PopupMenuArrowHighlighted.InstanceImage();
                    SeparatorImage.InstanceImage();

                    CheckImage.InstanceImage();
                    RadioImage.InstanceImage();
                    CheckImageBk.InstanceImage();
                    RadioImageBk.InstanceImage();
                }
            }

                        /// <summary>
                        /// A plain Pack 1 Win32-style rectangle used inside the skin structs. It is
                        /// separate from MiteRex.RECT, which is passed to the drawing calls.
                        /// </summary>
                        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Ansi, Pack = 1)]
            public struct RECT
            {

                /// Int32
                public int Left;

                /// Int32
                public int Top;

                /// Int32
                public int Right;

                /// Int32
                public int Bottom;
            }


                        /// <summary>
                        /// Fields follow the Win32 LOGFONTA order: five ints, eight bytes and a
                        /// 32-byte face name, 60 bytes in all. All of them are private.
                        /// </summary>
                        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Ansi, Pack = 1)]
            public struct SkinFont
            {

                /// int32_t
                private int lfHeight;

                /// int32_t
                private int lfWidth;

                /// int32_t
                private int lfEscapement;

                /// int32_t
                private int lfOrientation;

                /// int32_t
                private int lfWeight;

                /// u_int8_t
                private byte lfItalic;

                /// u_int8_t
                private byte lfUnderline;

                /// u_int8_t
                private byte lfStrikeOut;

                /// u_int8_t
                private byte lfCharSet;

                /// u_int8_t
                private byte lfOutPrecision;

                /// u_int8_t
                private byte lfClipPrecision;

                /// u_int8_t
                private byte lfQuality;

                /// u_int8_t
                private byte lfPitchAndFamily;

                /// char[32]
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = 32, ArraySubType = UnmanagedType.I1)]
                private byte[] lfFaceName;
            }

            /// <summary>
            /// An object ID followed by two fixed 255-byte ANSI fields.
            /// </summary>
            [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Ansi, Pack = 1)]
            public struct SkinResStruct
            {

                /// uint32_t
                public long lObjectID;

                /// char[255]
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = 255, ArraySubType = UnmanagedType.I1)]
                public char[] szResourceID;

                /// char[255]
                [MarshalAs(UnmanagedType.ByValArray, SizeConst = 255, ArraySubType = UnmanagedType.I1)]
                public char[] szCaption;
            }
            /// <summary>
            /// A pair of ints, 8 bytes; SkinMenuStrip holds four of them for its text states.
            /// </summary>
            [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Ansi, Pack = 1)]
            public struct TextStyle
            {

                /// int
                public int clrText;

                /// int
                public int clrShadow;
            }
        }

    /// <summary>
    /// LAST is 5 and sizes every per-state array in the skin structs; NORMAL to FOCUS take the
    /// values 0 to 4, so each state is a valid index into those arrays.
    /// </summary>
    enum BUTTONSTATE
    {
        NORMAL =0,
        PRESS,
        DISABLE,
        HOT,
        FOCUS,
        LAST,
    }
}
