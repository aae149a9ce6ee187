/*
 * Tests the skinned link-label painter by reading pixel colours from what it paints. Skinned gives
 * each link state its own colour and registers the label's handle. Paint invokes the label's Paint
 * handler into a bitmap the size of the label. Ink then counts and boxes the pixels of one colour.
 * Driver.Raise fires hover, enter and leave between paints, so the painter's hover state changes
 * as it would under a real mouse.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Xunit;
using static Driver;

/// <summary>
/// The link-label painter as GetClassNameHwnd attaches it: through the label's own Paint and
/// mouse handlers (Mono's LinkLabel raises no Paint event itself, so the test calls the handler).
/// </summary>
public class LinkLabelTests
{
    /// <summary>
    /// The four colours are far apart, so a pixel can match at most one of them. For example, Link
    /// and Disabled differ by 127 + 0 + 128 = 255, well above Ink's tolerance.
    /// </summary>
    static readonly Color Link = Color.FromArgb(255, 0, 0), Active = Color.FromArgb(0, 160, 0),
        Visited = Color.FromArgb(0, 0, 255), Disabled = Color.FromArgb(128, 0, 128);

    static LinkLabel Skinned(LinkLabel label)
    {
        label.Size = new Size(160, 40);
        label.LinkColor = Link;
        label.ActiveLinkColor = Active;
        label.VisitedLinkColor = Visited;
        label.DisabledLinkColor = Disabled;
        new MiteRex().GetClassNameHwnd(label.Handle);
        return label;
    }

    static Bitmap Paint(LinkLabel label)
    {
        var bitmap = new Bitmap(label.Width, label.Height);
        using (Graphics g = Graphics.FromImage(bitmap))
        {
            ((PaintEventHandler)RendererTests.Handler(label, "Paint"))(label, new PaintEventArgs(g, new Rectangle(Point.Empty, label.Size)));
        }
        return bitmap;
    }

    /// <summary>The pixels of that colour (at any opacity: text is smoothed), and the box around them.</summary>
    static (int count, Rectangle box) Ink(Bitmap bitmap, Color color)
    {
        int count = 0, left = int.MaxValue, top = int.MaxValue, right = -1, bottom = -1;
        for (int y = 0; y < bitmap.Height; y++)
        {
            for (int x = 0; x < bitmap.Width; x++)
            {
                Color pixel = bitmap.GetPixel(x, y);
                // Alpha above zero skips pixels the painter never touched. A pixel matches when
                // its channels differ from the colour by under 24 in total; for example, (250,5,5)
                // against Link gives 5+5+5 = 15 and is counted.
                if (pixel.A > 0 && Math.Abs(pixel.R - color.R) + Math.Abs(pixel.G - color.G) + Math.Abs(pixel.B - color.B) < 24)
                {
                    count++;
                    left = Math.Min(left, x); top = Math.Min(top, y);
                    right = Math.Max(right, x); bottom = Math.Max(bottom, y);
                }
            }
        }
        // The + 1 makes the box's right and bottom exclusive, so pixels from x 152 to 159 give X
        // 152 and Width 8. The box is only meaningful when count is above zero.
        return (count, Rectangle.FromLTRB(left, top, right + 1, bottom + 1));
    }

    [Fact]
    public void PainterColoursTheTextByHoverVisitAndEnabled()
    {
        var label = Skinned(new LinkLabel { Text = "lorlato" });
        Assert.True(Ink(Paint(label), Link).count > 0);
        Raise(label, "OnMouseHover", EventArgs.Empty);
        // While hovered, the text is drawn in ActiveLinkColor, so no Link-coloured pixels remain.
        Assert.Equal(0, Ink(Paint(label), Link).count);
        Assert.True(Ink(Paint(label), Active).count > 0);
        Raise(label, "OnMouseLeave", EventArgs.Empty);
        Assert.True(Ink(Paint(label), Link).count > 0);
        Raise(label, "OnMouseEnter", EventArgs.Empty);
        Assert.True(Ink(Paint(label), Active).count > 0);
        Raise(label, "OnMouseLeave", EventArgs.Empty);

        label.LinkVisited = true;
        Assert.True(Ink(Paint(label), Visited).count > 0);
        label.Enabled = false;
        Bitmap disabled = Paint(label);
        // When disabled, DisabledLinkColor is used even for a visited link.
        Assert.True(Ink(disabled, Disabled).count > 0);
        Assert.Equal(0, Ink(disabled, Visited).count);
    }

    [Fact]
    public void PainterPlacesTextAndImageByTheirAlignment()
    {
        var image = new Bitmap(8, 8);
        using (Graphics g = Graphics.FromImage(image))
        {
            g.Clear(Visited);
        }
        var label = Skinned(new LinkLabel { Text = "lo", Image = image, TextAlign = ContentAlignment.TopLeft, ImageAlign = ContentAlignment.BottomRight });
        Bitmap corner = Paint(label);
        // The image is filled with Visited so its own box can be found. BottomRight gives x 160 -
        // 8 = 152 and y 40 - 8 = 32.
        Assert.Equal(new Rectangle(152, 32, 8, 8), Ink(corner, Visited).box);
        Rectangle text = Ink(corner, Link).box;
        Assert.True(text.Right < 40 && text.Bottom < 20);

        label.TextAlign = ContentAlignment.MiddleRight;
        label.ImageAlign = ContentAlignment.MiddleCenter;
        Bitmap middle = Paint(label);
        // MiddleCenter gives x (160 - 8) / 2 = 76 and y (40 - 8) / 2 = 16.
        Assert.Equal(new Rectangle(76, 16, 8, 8), Ink(middle, Visited).box);
        text = Ink(middle, Link).box;
        Assert.True(text.Left > 120 && text.Top > 5 && text.Bottom < 35);
    }
}
