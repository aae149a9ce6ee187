/*
 * These xUnit tests drive the player form, Form1, and check what it hands to the skinning engine
 * and how its buttons behave. Each test builds its own player and reaches private controls by name
 * with Driver's Hidden, then reads the resource ID the engine holds for a window handle with
 * SkinResID. The playlist and EQ tests depend on call order: the playlist form is only created by
 * the playlist button, and the EQ button acts on that form once it exists.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using WinPlay.Net;
using Xunit;
using static Driver;

public class PlayerTests
{
    [Fact]
    public void StartHandsTheWindowAndEachButtonToTheEngineByResourceID()
    {
        // Reading Handle creates the window, so SkinResID can look up what the form gave the
        // engine for it.
        using (var player = new Form1())
        {
            Assert.Equal(100, SkinResID(player.Handle));
            // Pairs of control name and expected resource ID, taken as they stand. Hex and decimal
            // are mixed, so 0x65 is 101 and 0xc9 is 201.
            var buttons = new (string, int)[]
            {
                ("BtnClose", 0x65), ("Play_Btn_Min", 0x66), ("Play_Btn_Max", 0x67), ("Play_Btn_Sys", 50),
                ("Play_Btn_Stop", 200), ("Play_Btn_Prv", 0xc9), ("Play_Btn_Next", 0xca), ("Play_Btn_Play", 0xcb),
                ("Play_Btn_Open", 0xcc), ("Play_Btn_EQ", 0xcd), ("Play_Btn_PlayList", 0xce), ("Play_Btn_Lyc", 0xcf),
                ("Play_Check_Mute", 300), ("Play_Static_Info", 400),
            };
            foreach (var (name, id) in buttons)
            {
                Assert.Equal(id, SkinResID(Hidden<Control>(player, name).Handle));
            }
        }
    }

    [Fact]
    public void CloseButtonClosesTheWindow()
    {
        // No using block here, because the close button is expected to dispose the form itself,
        // which IsDisposed then proves.
        var player = new Form1();
        player.Show();
        Hidden<Button>(player, "BtnClose").PerformClick();
        Assert.True(player.IsDisposed);
    }

    [Fact]
    public void ShownWindowGivesTheSeekBarItsGeometry()
    {
        using (var player = new Form1())
        {
            var seekBar = Hidden<SliderNet>(player, "sliderNet1");
            Assert.False(seekBar.Visible);
            // The seek bar is still hidden before Show. DoEvents pumps the queued window messages
            // so that the bounds and visibility set after showing are in place before the asserts.
            player.Show();
            Application.DoEvents();
            Assert.Equal(new Rectangle(5, 54, 282, 10), seekBar.Bounds);
            Assert.True(seekBar.Visible);
        }
    }

    [Fact]
    public void PlaylistOpensDockedUnderThePlayerAndFollowsIt()
    {
        using (var player = new Form1())
        {
            player.Show();
            var playlistButton = Hidden<Button>(player, "Play_Btn_PlayList");
            playlistButton.PerformClick();
            FormPlayList playlist = player.formPlaylist;
            Assert.Same(player, playlist.frmmain);
            Assert.True(playlist.Visible);
            Assert.Equal(new Point(player.Left, player.Bottom), playlist.Location);
            Assert.Equal(player.Width, playlist.Width);

            // Hiding the playlist and clicking again must bring back the same instance, not build
            // a second one.
            playlist.Hide();
            playlistButton.PerformClick();
            Assert.Same(playlist, player.formPlaylist);
            Assert.True(playlist.Visible);

            // Moving the player must carry the docked playlist along, so it stays at the player's
            // bottom-left corner.
            player.Location = new Point(player.Left + 40, player.Top + 30);
            Assert.Equal(new Point(player.Left, player.Bottom), playlist.Location);
            playlist.Dispose();
        }
    }

    [Fact]
    public void EqButtonShowsAndSkinsThePlaylistOnlyOnceItIsOpen()
    {
        using (var player = new Form1())
        {
            player.Show();
            var eq = Hidden<Button>(player, "Play_Btn_EQ");
            // With no playlist open yet, EQ must not create one, and formPlaylist stays null.
            eq.PerformClick();
            Assert.Null(player.formPlaylist);

            Hidden<Button>(player, "Play_Btn_PlayList").PerformClick();
            ListBox list = player.formPlaylist.listBox1;
            Assert.False(list.Visible);
            // Once the playlist exists, EQ shows its hidden list box and gives it resource ID 601.
            eq.PerformClick();
            Assert.True(list.Visible);
            Assert.Equal(601, SkinResID(list.Handle));
            player.formPlaylist.Dispose();
        }
    }
}
