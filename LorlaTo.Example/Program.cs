using System;
using System.Drawing;
using System.Windows.Forms;

/// <summary>
/// Does the engine's part of joining the library: the native engine hooks every window of a
/// program and asks MiteRex.GetClassNameHwnd what .NET class it is, which skins it. Its stand-in
/// does not hook windows, so this program asks for each control itself.
/// </summary>
static class Program
{
    [STAThread]
    static void Main(string[] args)
    {
        bool skinned = MiteRex.LoadSkinFile(args.Length > 0 ? args[0] : @"..\skin\RedStyle.rss", "");

        var file = new ToolStripMenuItem("File");
        file.DropDownItems.Add("New");
        file.DropDownItems.Add("Open");
        file.DropDownItems.Add(new ToolStripSeparator());
        file.DropDownItems.Add(new ToolStripMenuItem("Disabled") { Enabled = false });
        var menu = new MenuStrip();
        menu.Items.AddRange(new ToolStripItem[] { file, new ToolStripMenuItem("Edit") });

        var dropDown = new ToolStripDropDownButton("DropDown");
        dropDown.DropDownItems.Add("Item");
        var split = new ToolStripSplitButton("Split");
        split.DropDownItems.Add("Item");
        var toolBar = new ToolStrip();
        toolBar.Items.AddRange(new ToolStripItem[] { new ToolStripButton("Button"), dropDown, split, new ToolStripSeparator() });

        var status = new StatusStrip();
        status.Items.Add("Ready");
        var link = new LinkLabel { Text = "LinkLabel", Location = new Point(12, 80), AutoSize = true };

        var form = new Form { Text = "LorlaTo example", ClientSize = new Size(360, 160) };
        form.Controls.AddRange(new Control[] { link, toolBar, menu, status });
        form.MainMenuStrip = menu;
        // The engine skins windows only while a skin is loaded.
        if (skinned)
        {
            var engine = new MiteRex();
            foreach (Control control in form.Controls)
            {
                engine.GetClassNameHwnd(control.Handle);
            }
            // .NET hands a strip's renderer on to the drop-downs it makes for its items; Mono does not.
            foreach (ToolStripDropDownItem item in new ToolStripDropDownItem[] { file, dropDown, split })
            {
                item.DropDown.Renderer = item.Owner.Renderer;
            }
        }
        Application.Run(form);
    }
}
