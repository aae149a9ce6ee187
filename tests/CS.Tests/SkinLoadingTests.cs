/*
 * These tests check MiteRex's skin loading: the bool that LoadSkinFile and LoadSkinFromResource
 * return, and the static skinMenu and skinToolBar blocks that a later GetClassNameHwnd fills from
 * the loaded skin. A new load clears the b_skinMenu and b_skinToolBar flags, and the blocks are
 * only rebuilt once a control handle is passed in again. That is why every test skins a strip
 * after it loads.
 */
using System;
using System.Windows.Forms;
using LorlaTo;
using Xunit;
using static Driver;

public class SkinLoadingTests
{
    static string Name(SkinResDefine.SkinImageBase image)
    {
        // Image names are fixed-size char arrays padded with NUL, so trailing zeros are trimmed.
        // An unused slot gives "".
        return new string(image.szImageObjectName).TrimEnd('\0');
    }

    [Fact]
    public void LoadSkinFileAnswersAndTheNextSkinningRebuildsFromTheNewSkin()
    {
        var menu = new MenuStrip();
        var toolBar = new ToolStrip();
        var engine = new MiteRex();
        Assert.True(MiteRex.LoadSkinFile(Skin("RedStyle.rss"), ""));
        engine.GetClassNameHwnd(menu.Handle);
        engine.GetClassNameHwnd(toolBar.Handle);
        Assert.Equal(0xFFFFFF, MiteRex.skinMenu.TextNormal.clrText);

        // A missing file returns false. The next successful load returns true and clears both
        // flags.
        Assert.False(MiteRex.LoadSkinFile(Skin("missing.rss"), ""));
        Assert.True(MiteRex.LoadSkinFile(Skin("Ares.rss"), ""));
        Assert.False(MiteRex.b_skinMenu || MiteRex.b_skinToolBar);
        engine.GetClassNameHwnd(menu.Handle);
        engine.GetClassNameHwnd(toolBar.Handle);
        // After reskinning, the text colour and the left width come from Ares.rss and not from
        // RedStyle.
        Assert.Equal(0xF0E8E0, MiteRex.skinMenu.TextNormal.clrText);
        Assert.Equal(26, MiteRex.skinMenu.nItemLeftWidth);
    }

    [Fact]
    public void LoadSkinFromResourceReadsTheNamedSkinBesideTheProgram()
    {
        var menu = new MenuStrip();
        // IntPtr.Zero, the "RSS" type and a relative path name a .rss file. A missing name returns
        // false.
        Assert.False(MiteRex.LoadSkinFromResource(IntPtr.Zero, "RSS", @"..\skin\missing.rss", ""));
        Assert.True(MiteRex.LoadSkinFromResource(IntPtr.Zero, "RSS", @"..\skin\jarilo.rss", ""));
        new MiteRex().GetClassNameHwnd(menu.Handle);
        Assert.Equal(0xFFFFFF, MiteRex.skinMenu.TextNormal.clrText);
        Assert.Equal(20, MiteRex.skinMenu.nItemLeftWidth);
    }

    [Fact]
    public void EngineBlocksReadBackFieldForField()
    {
        MiteRex.LoadSkinFile(Skin("RedStyle.rss"), "");
        var engine = new MiteRex();
        engine.GetClassNameHwnd(new MenuStrip().Handle);
        engine.GetClassNameHwnd(new ToolStrip().Handle);
        SkinResDefine.SkinMenuStrip menu = MiteRex.skinMenu;
        Assert.Equal("MenuBarItem.3", Name(menu.MenuBarItem[3]));
        // rect is read field by field, so the layout of Left, Top, Right and Bottom matches what
        // the engine wrote.
        Assert.Equal(new[] { 0, 0, 40, 20 }, new[] { menu.MenuBarItem[3].rect.Left, menu.MenuBarItem[3].rect.Top, menu.MenuBarItem[3].rect.Right, menu.MenuBarItem[3].rect.Bottom });
        Assert.Equal("", Name(menu.MenuBarItem[2]));
        // An unnamed image slot still carries a rect, with Right set to 1.
        Assert.Equal(1, menu.MenuBarItem[2].rect.Right);
        Assert.Equal("MDIClose.3", Name(menu.MDIClose[3]));
        Assert.Equal(120, menu.MenuBackground.rect.Right);
        Assert.NotEqual(IntPtr.Zero, menu.MenuBackground.ImageObject);
        Assert.Equal("SeparatorImage", Name(menu.SeparatorImage));
        Assert.Equal(24, menu.nItemLeftWidth);
        Assert.Equal(4, menu.nItemRightWidth);
        // With blue in the high byte, as in a Win32 COLORREF, 0x00FFFF is red FF, green FF, blue
        // 00. That is the yellow RendererTests expects as a selected item's ForeColor, and
        // 0x8080A0 is likewise the disabled colour (0xA0, 0x80, 0x80).
        Assert.Equal(0x00FFFF, menu.TextHighlighted.clrText);
        Assert.Equal(0x8080A0, menu.TextDisabled.clrText);
        Assert.Equal(1, menu.RadioImageBk.rect.Bottom);

        SkinResDefine.SkinToolBar toolBar = MiteRex.skinToolBar;
        Assert.Equal(25, toolBar.Background.rect.Bottom);
        Assert.Equal("ToolBarItem.1", Name(toolBar.ToolBarItem[1]));
        Assert.Equal(22, toolBar.ToolBarItem[1].rect.Bottom);
        Assert.Equal("Gripper", Name(toolBar.Gripper));
        Assert.Equal(19, toolBar.Gripper.rect.Bottom);
        Assert.Equal("", Name(toolBar.GripperHorz));
    }
}
