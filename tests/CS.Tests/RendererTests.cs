/*
 * These tests play the engine's part the way the library example does. They load a .rss skin with
 * MiteRex.LoadSkinFile, pass a control handle to GetClassNameHwnd so it names the control and
 * installs a renderer or event handlers, and then call the renderer's Draw methods into a bitmap
 * to sample pixels. Skin state lives in MiteRex statics (skinMenu, skinToolBar), so the most
 * recent load and skinning decide the colours. Each test therefore calls Skinned or LoadSkinFile
 * first. The colour constants are the RedStyle.rss results, and a transparent sample (alpha 0)
 * means nothing was painted there.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using LorlaTo;
using Xunit;
using static Driver;

/// <summary>
/// The engine's part, done as the library example does it: load a skin, ask GetClassNameHwnd for
/// each control, then let the strips paint (here into a bitmap) through the installed renderer.
/// </summary>
public class RendererTests
{
    /// <summary>
    /// The colours that RedStyle.rss is expected to produce, one for each strip part and state.
    /// MiteRex.skinToolBar and MiteRex.skinMenu image state 3 are also checked against the hot
    /// colours.
    /// </summary>
    static readonly Color MenuBar = Color.FromArgb(0xA0, 0x10, 0x10), BarItem = Color.FromArgb(0xC0, 0x30, 0x30),
        BarItemHot = Color.FromArgb(0xE0, 0x50, 0x50), DropDown = Color.FromArgb(0x70, 0x18, 0x18),
        DropDownItem = Color.FromArgb(0xD0, 0x40, 0x40), Separator = Color.FromArgb(0xA0, 0x60, 0x60),
        ToolBar = Color.FromArgb(0xB0, 0x20, 0x20), Button = Color.FromArgb(0xC8, 0x40, 0x40),
        ButtonHot = Color.FromArgb(0xE8, 0x60, 0x60), ButtonPressed = Color.FromArgb(0x70, 0, 0),
        Gripper = Color.FromArgb(0x60, 0, 0);

    static Bitmap Paint(Action<Graphics> paint)
    {
        // A new 200x100 Bitmap has every pixel at alpha 0, so any pixel the renderer leaves alone
        // reads as transparent.
        var bitmap = new Bitmap(200, 100);
        using (Graphics g = Graphics.FromImage(bitmap))
        {
            paint(g);
        }
        return bitmap;
    }

    static void AssertPixel(Color expected, Bitmap bitmap, int x, int y)
    {
        // Compares ToArgb values rather than Color objects, because Color equality also compares
        // names, and Color.Black would not equal FromArgb(0, 0, 0).
        Assert.Equal(expected.ToArgb(), bitmap.GetPixel(x, y).ToArgb());
    }

    /// <summary>Arguments for a whole strip, as the strip makes them when it paints.</summary>
    static ToolStripRenderEventArgs Whole(Graphics g, ToolStrip strip)
    {
        // The rectangle covers the whole strip from its origin, and BackColor is passed as the
        // background colour.
        return new ToolStripRenderEventArgs(g, strip, new Rectangle(Point.Empty, strip.Size), strip.BackColor);
    }

    static T Skinned<T>(T strip, string skin = "RedStyle.rss") where T : ToolStrip
    {
        // The strip's Handle is read after the skin loads, so the handle exists when
        // GetClassNameHwnd looks it up. The strip is returned so that calls can chain.
        MiteRex.LoadSkinFile(Skin(skin), "");
        new MiteRex().GetClassNameHwnd(strip.Handle);
        return strip;
    }

    [Fact]
    public void GetClassNameHwndNamesEveryControlAndSkinsStripsAndLinkLabels()
    {
        var engine = new MiteRex();
        MiteRex.LoadSkinFile(Skin("RedStyle.rss"), "");
        // GetClassNameHwnd answers with the full .NET type name of the control behind the handle.
        Assert.Equal("System.Windows.Forms.Button", engine.GetClassNameHwnd(new Button().Handle));
        // A second menu strip and toolbar, as on another form, are skinned too.
        foreach (ToolStrip strip in new ToolStrip[] { new MenuStrip(), new ToolStrip(), new StatusStrip(), new MenuStrip(), new ToolStrip() })
        {
            Assert.Equal(strip.GetType().FullName, engine.GetClassNameHwnd(strip.Handle));
            // Every strip type, status strip and menu strip alike, gets the same
            // CustomStatusStripRenderer.
            Assert.IsType<SkinRenderDotNet.CustomStatusStripRenderer>(strip.Renderer);
        }

        var label = new LinkLabel();
        Assert.Equal("System.Windows.Forms.LinkLabel", engine.GetClassNameHwnd(label.Handle));
        foreach (string e in new[] { "Paint", "MouseEnter", "MouseLeave", "MouseHover" })
        {
            // All four link label events must end in a handler whose Target is the link label
            // renderer. If several were attached, the multicast delegate's Target is the last
            // one's.
            Assert.IsType<SkinRenderDotNet.CustomLinkLabelRenderer>(Handler(label, e).Target);
        }

        // A window with no .NET control behind it gets no class name.
        var gone = new Button();
        // The handle is captured before Dispose, so the engine is asked about a window that no
        // longer has a control behind it.
        IntPtr handle = gone.Handle;
        gone.Dispose();
        Assert.Null(engine.GetClassNameHwnd(handle));
    }

    [Fact]
    public void EveryStateImageOfTheSkinIsRenderedNotOnlyTheFirst()
    {
        Skinned(new ToolStrip());
        Skinned(new MenuStrip());
        // ImageObject is an HBITMAP, turned into a Bitmap by Image.FromHbitmap. State 3 carries
        // the hot colour, which shows that the later state images were built and not only state 0.
        AssertPixel(ButtonHot, Image.FromHbitmap(MiteRex.skinToolBar.ToolBarItem[3].ImageObject), 2, 2);
        AssertPixel(BarItemHot, Image.FromHbitmap(MiteRex.skinMenu.MenuBarItem[3].ImageObject), 2, 2);
    }

    /// <summary>The handler attached to a control's event.</summary>
    internal static Delegate Handler(Control control, string name)
    {
        // Reads Component's non-public Events list and Control's static key field named after the
        // event, for example PaintEvent for "Paint". It returns the delegate stored under that
        // key, or null if none.
        var events = (EventHandlerList)typeof(Component).GetProperty("Events", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(control);
        object key = typeof(Control).GetField(name + "Event", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Static).GetValue(null);
        return events[key];
    }

    [Fact]
    public void MenuBarPaintsItsBackgroundAndItemsByState()
    {
        var file = new ToolStripMenuItem("File");
        var off = new ToolStripMenuItem("Off") { Enabled = false };
        var menu = Skinned(new MenuStrip());
        menu.Items.AddRange(new ToolStripItem[] { file, off });
        ToolStripRenderer renderer = menu.Renderer;

        AssertPixel(MenuBar, Paint(g => renderer.DrawToolStripBackground(Whole(g, menu))), 5, 5);
        AssertPixel(BarItem, Paint(g => renderer.DrawMenuItemBackground(new ToolStripItemRenderEventArgs(g, file))), 2, 2);
        // Skinning also sets the item's ForeColor from the skin's normal text colour, white here.
        Assert.Equal(Color.FromArgb(0xFF, 0xFF, 0xFF).ToArgb(), file.ForeColor.ToArgb());
        // Selecting the item switches it to the hot image.
        file.Select();
        AssertPixel(BarItemHot, Paint(g => renderer.DrawMenuItemBackground(new ToolStripItemRenderEventArgs(g, file))), 2, 2);

        Bitmap disabled = Paint(g => renderer.DrawMenuItemBackground(new ToolStripItemRenderEventArgs(g, off)));
        // A disabled bar item gets no background at all, only the disabled text colour.
        Assert.Equal(0, disabled.GetPixel(2, 2).A);
        Assert.Equal(Color.FromArgb(0xA0, 0x80, 0x80).ToArgb(), off.ForeColor.ToArgb());
    }

    [Fact]
    public void PressedMenuBarItemPaintsItsPressedImage()
    {
        var file = new ToolStripMenuItem("File");
        file.DropDownItems.Add("New");
        var menu = Skinned(new MenuStrip());
        menu.Items.Add(file);
        file.Select();
        // Opening the drop-down is what makes Pressed true. The pressed colour 0x800000 has no
        // constant of its own, and the drop-down is closed again at the end.
        file.ShowDropDown();
        Assert.True(file.Pressed);
        AssertPixel(Color.FromArgb(0x80, 0, 0), Paint(g => menu.Renderer.DrawMenuItemBackground(new ToolStripItemRenderEventArgs(g, file))), 2, 2);
        file.HideDropDown();
    }

    [Fact]
    public void DropDownPaintsBackgroundHighlightSeparatorAndBorder()
    {
        var file = new ToolStripMenuItem("File");
        var open = new ToolStripMenuItem("Open");
        var line = new ToolStripSeparator();
        var off = new ToolStripMenuItem("Off") { Enabled = false };
        file.DropDownItems.AddRange(new ToolStripItem[] { new ToolStripMenuItem("New"), open, line, off });
        var menu = Skinned(new MenuStrip());
        menu.Items.Add(file);
        ToolStripRenderer renderer = menu.Renderer;
        ToolStripDropDown dropDown = file.DropDown;
        // Layout gives the drop-down items their bounds and sizes before they are painted.
        dropDown.PerformLayout();

        Bitmap normal = Paint(g => renderer.DrawMenuItemBackground(new ToolStripItemRenderEventArgs(g, open)));
        AssertPixel(DropDown, normal, 30, 2);
        Assert.Equal(Color.White.ToArgb(), open.ForeColor.ToArgb());

        open.Select();
        Bitmap selected = Paint(g => renderer.DrawMenuItemBackground(new ToolStripItemRenderEventArgs(g, open)));
        // A selected item keeps the plain drop-down colour at x 10 and shows the highlight from x
        // 30. The highlight starts past the item's left column.
        AssertPixel(DropDown, selected, 10, 2);
        AssertPixel(DropDownItem, selected, 30, 2);
        // A selected drop-down item takes the skin's highlight text colour, yellow, in place of
        // white.
        Assert.Equal(Color.FromArgb(0xFF, 0xFF, 0).ToArgb(), open.ForeColor.ToArgb());

        off.Select();
        Bitmap disabled = Paint(g => renderer.DrawMenuItemBackground(new ToolStripItemRenderEventArgs(g, off)));
        AssertPixel(DropDown, disabled, 30, 2);
        Assert.Equal(Color.FromArgb(0xA0, 0x80, 0x80).ToArgb(), off.ForeColor.ToArgb());

        Bitmap separator = Paint(g => renderer.DrawSeparator(new ToolStripSeparatorRenderEventArgs(g, line, false)));
        AssertPixel(Separator, separator, 30, 1);
        // The separator line is drawn at x 30 but not at x 10, so it also leaves the left column
        // empty.
        Assert.Equal(0, separator.GetPixel(10, 1).A);

        Bitmap border = Paint(g => renderer.DrawToolStripBorder(Whole(g, dropDown)));
        AssertPixel(DropDown, border, 60, 0);
        AssertPixel(DropDown, border, dropDown.Width - 1, 20);
        AssertPixel(DropDown, border, 60, dropDown.Height - 1);
        // The border paints only the outer frame on the top, right and bottom edges, and the
        // inside stays transparent.
        Assert.Equal(0, border.GetPixel(60, 20).A);
    }

    static Bitmap PaintItem(ToolStripItem item, Action<ToolStripRenderer, ToolStripItemRenderEventArgs> paint)
    {
        // Draws with the item's owner strip renderer, so the item must already have been added to
        // a skinned strip.
        return Paint(g => paint(item.Owner.Renderer, new ToolStripItemRenderEventArgs(g, item)));
    }

    [Fact]
    public void ToolBarPaintsBackgroundGripperAndButtonsByState()
    {
        var button = new ToolStripButton("Button");
        var toolBar = Skinned(new ToolStrip());
        toolBar.Items.Add(button);
        // Layout places the button and grip, so the state images are painted inside real bounds.
        toolBar.PerformLayout();
        ToolStripRenderer renderer = toolBar.Renderer;

        AssertPixel(ToolBar, Paint(g => renderer.DrawToolStripBackground(Whole(g, toolBar))), 50, 5);
        Bitmap grip = Paint(g => renderer.DrawGrip(new ToolStripGripRenderEventArgs(g, toolBar)));
        AssertPixel(Gripper, grip, 14, 3);
        Assert.Equal(0, grip.GetPixel(15, 3).A);
        // The grip image ends at x 14 on row 3 and leaves row 2 empty, which bounds how far the
        // grip is drawn.
        Assert.Equal(0, grip.GetPixel(5, 2).A);

        AssertPixel(Button, PaintItem(button, (r, e) => r.DrawButtonBackground(e)), 2, 2);
        button.Select();
        AssertPixel(ButtonHot, PaintItem(button, (r, e) => r.DrawButtonBackground(e)), 2, 2);
        // OnMouseDown is raised directly, with no real click, to put the button in its Pressed
        // state for the third image.
        Raise(button, "OnMouseDown", new MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0));
        Assert.True(button.Pressed);
        AssertPixel(ButtonPressed, PaintItem(button, (r, e) => r.DrawButtonBackground(e)), 2, 2);
    }

    [Fact]
    public void DropDownSplitAndOverflowButtonsPaintTheirStateAndArrow()
    {
        var dropDown = new ToolStripDropDownButton("DropDown");
        var split = new ToolStripSplitButton("Split");
        // A width of 90 is too narrow for the four items, which pushes some of them into the
        // overflow and makes the overflow button visible.
        var toolBar = Skinned(new ToolStrip { Width = 90 });
        toolBar.Items.AddRange(new ToolStripItem[] { dropDown, split, new ToolStripButton("One"), new ToolStripButton("Two") });
        toolBar.PerformLayout();

        AssertPixel(Button, PaintItem(dropDown, (r, e) => r.DrawDropDownButtonBackground(e)), 2, 2);
        dropDown.Select();
        AssertPixel(ButtonHot, PaintItem(dropDown, (r, e) => r.DrawDropDownButtonBackground(e)), 2, 2);

        Rectangle arrow = split.DropDownButtonBounds;
        // Integer maths works out where the arrow should land inside the split button's drop-down
        // part. For example, an 11x22 arrow box at (40, 0) gives x = 40 + 3 - 2 = 41 and y = 0 + 9
        // + 1 = 10, so the black pixel is sampled at (43, 10).
        int x = arrow.X + (arrow.Width - 5) / 2 - 2, y = arrow.Y + (arrow.Height - 3) / 2 + 1;
        Bitmap normal = PaintItem(split, (r, e) => r.DrawSplitButton(e));
        AssertPixel(Button, normal, 2, 2);
        AssertPixel(Color.Black, normal, x + 2, y);
        split.Select();
        AssertPixel(ButtonHot, PaintItem(split, (r, e) => r.DrawSplitButton(e)), 2, 2);

        ToolStripOverflowButton overflow = toolBar.OverflowButton;
        Assert.True(overflow.Visible);
        Bitmap more = PaintItem(overflow, (r, e) => r.DrawOverflowButtonBackground(e));
        AssertPixel(Button, more, 1, overflow.Bounds.Y + 1);
        // The overflow arrow is checked in black at a point worked out from the button's own size
        // and top.
        AssertPixel(Color.Black, more, (overflow.Width - 5) / 2 + 2, overflow.Bounds.Y + (overflow.Height - 3) / 2 + 4);
    }

    [Theory]
    [InlineData("Min")]
    [InlineData("Restore")]
    [InlineData("Close")]
    public void MdiButtonsAreMatchedByTheirTextAndPaintedIntoTheirImage(string text)
    {
        // The menu item is given a 16x14 image and the text Min, Restore or Close. The skin paints
        // such items into that image, sampled at its centre (8, 7), and leaves the bar background
        // transparent.
        var item = new ToolStripMenuItem(text) { Image = new Bitmap(16, 14) };
        var menu = Skinned(new MenuStrip());
        menu.Items.Add(item);
        Bitmap bar = PaintItem(item, (r, e) => r.DrawMenuItemBackground(e));
        Assert.Equal(0, bar.GetPixel(2, 2).A);
        AssertPixel(BarItem, (Bitmap)item.Image, 8, 7);
        item.Select();
        // After selection, the same image is repainted with the hot colour.
        PaintItem(item, (r, e) => r.DrawMenuItemBackground(e));
        AssertPixel(BarItemHot, (Bitmap)item.Image, 8, 7);
    }

    [Fact]
    public void AnotherSkinLoadedAndSkinnedAgainPaintsWithTheNewOne()
    {
        var menu = Skinned(new MenuStrip());
        // Loading a second skin and skinning the same strip again replaces what the renderer
        // paints with, so the background turns orange.
        Skinned(menu, "Coolorange.rss");
        AssertPixel(Color.FromArgb(0xE0, 0x70, 0), Paint(g => menu.Renderer.DrawToolStripBackground(Whole(g, menu))), 5, 5);
    }

    [Fact]
    public void DownArrowsDrawTheirTwoStyles()
    {
        Color red = Color.FromArgb(255, 0, 0);
        // The split-button style draws only in the given colour, as a small downward shape with
        // the gap at (3, 8).
        Bitmap split = Paint(g => MiteRex.DrawDownArrow(g, new Rectangle(0, 0, 16, 16), red, MiteRex.ArrowStyle.ArrowSplitButton));
        AssertPixel(red, split, 3, 7);
        AssertPixel(red, split, 7, 7);
        AssertPixel(red, split, 4, 8);
        Assert.Equal(0, split.GetPixel(3, 8).A);

        // The overflow style adds black and WhiteSmoke parts above red pixels on row 13.
        Bitmap overflow = Paint(g => MiteRex.DrawDownArrow(g, new Rectangle(0, 0, 16, 16), red, MiteRex.ArrowStyle.ArrowOverflow));
        AssertPixel(Color.Black, overflow, 5, 10);
        AssertPixel(Color.WhiteSmoke, overflow, 10, 11);
        AssertPixel(red, overflow, 5, 13);
        AssertPixel(red, overflow, 9, 13);
        Assert.Equal(0, overflow.GetPixel(5, 7).A);
    }

    [Theory]
    [InlineData(StringAlignment.Near, new[] { 1, 16, 256, 0, 33 })]
    [InlineData(StringAlignment.Center, new[] { 2, 32, 512 })]
    [InlineData(StringAlignment.Far, new[] { 4, 64, 1024 })]
    public void TextAlignMapsEachColumnOfContentAlignment(StringAlignment expected, int[] aligns)
    {
        foreach (int align in aligns)
        {
            Assert.Equal(expected, SkinResDefine.TextAlign(align));
        }
    }
}
