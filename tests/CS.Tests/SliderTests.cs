/*
 * These tests drive the player's seek bar, SliderNet, with raw mouse events raised through Driver,
 * then read its Position, its private state frame and the x of its thumb rectangle. The bar must
 * be shown and the message queue pumped first, so that it has its 282-pixel width. Frame 0 is at
 * rest, 1 after a click or on release and 2 while the thumb is dragged. Mouse leave returns it to
 * 0.
 */
using System.Windows.Forms;
using WinPlay.Net;
using Xunit;
using static Driver;

/// <summary>The player's seek bar (Max 100, 282x10 once shown, a thumb frame 10 wide).</summary>
public class SliderTests
{
    static SliderNet SeekBar(Form1 player)
    {
        player.Show();
        // Messages are pumped so the bar has its shown bounds before any mouse event is raised.
        Application.DoEvents();
        return Hidden<SliderNet>(player, "sliderNet1");
    }

    static void Mouse(SliderNet bar, string what, int x)
    {
        // Every event is at y 5, the middle of the 10-pixel-high bar, with only x varying.
        Raise(bar, what, new MouseEventArgs(MouseButtons.Left, 1, x, 5, 0));
    }

    static int Frame(SliderNet bar)
    {
        return (int)Hidden<object>(bar, "state");
    }

    static float ThumbX(SliderNet bar)
    {
        return Hidden<System.Drawing.RectangleF>(bar, "m_rectThumb").X;
    }

    [Fact]
    public void ClickBesideTheThumbMovesItAndDraggingTheThumbMovesIt()
    {
        using (var player = new Form1())
        {
            var bar = SeekBar(player);
            Assert.Equal(0, Frame(bar));

            // A click at x 55 lies beside the thumb, which starts at 0. The thumb jumps to x 50,
            // Position becomes 20 and the frame becomes 1.
            Mouse(bar, "OnMouseDown", 55);
            Assert.Equal(20, bar.Position);
            Assert.Equal(50f, ThumbX(bar), 1);
            Assert.Equal(1, Frame(bar));
            Mouse(bar, "OnMouseUp", 55);

            // x 57 lies on the thumb, which now spans 50 to 60, so this press starts a drag and
            // sets frame 2.
            Mouse(bar, "OnMouseDown", 57);
            Assert.Equal(2, Frame(bar));
            // The pointer moves 55 pixels and the thumb follows by the same 55, from 50 to 105,
            // which gives Position 40.
            Mouse(bar, "OnMouseMove", 112);
            Assert.Equal(40, bar.Position);
            Assert.Equal(105f, ThumbX(bar), 1);
            Assert.Equal(2, Frame(bar));
            Mouse(bar, "OnMouseUp", 112);
            Assert.Equal(1, Frame(bar));
            Raise(bar, "OnMouseLeave", System.EventArgs.Empty);
            Assert.Equal(0, Frame(bar));
        }
    }

    [Fact]
    public void ClickPastEitherEndIsIgnored()
    {
        using (var player = new Form1())
        {
            var bar = SeekBar(player);
            Mouse(bar, "OnMouseDown", 55);
            Mouse(bar, "OnMouseUp", 55);
            // Presses at x 281 and at -4 both leave Position at 20 and the thumb at 50.
            Mouse(bar, "OnMouseDown", 281);
            Assert.Equal(20, bar.Position);
            Mouse(bar, "OnMouseDown", -4);
            Assert.Equal(20, bar.Position);
            Assert.Equal(50f, ThumbX(bar), 1);
        }
    }
}
