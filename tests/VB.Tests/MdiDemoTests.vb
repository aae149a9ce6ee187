Imports VBNetMDIDemo

Public Class MdiDemoTests
    <Fact>
    Sub StartLoadsTheRedSkinAndShowsTheMainWindow()
        ' Ares.rss gives text colour &HF0E8E0 in the other tests, so expecting &HFFFFFF after
        ' Start shows that starting the program loads a different skin over it.
        MiteRex.LoadSkinFile(SkinFile("Ares.rss"), "")
        Assert.True(Start(GetType(Form1)))
        Assert.Equal(&HFFFFFF, LoadedTextColour())
    End Sub

    <Fact>
    Sub StatusBarTimerAddsTenAndStartsAgainAfterAHundred()
        Using form As New Form1()
            Dim timer As Timer = Hidden(Of Timer)(form, "_timer1")
            Dim bar As ToolStripProgressBar = Hidden(Of ToolStripProgressBar)(form, "_toolStripProgressBar2")
            ' OnTick is protected; invoking it directly runs the Tick handler once per call
            ' without waiting on the timer's interval.
            Dim tick = GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Starting at 80, the ticks give 90, then 100, then wrap through 0 to 10.
            bar.Value = 80
            tick.Invoke(timer, {EventArgs.Empty})
            Assert.Equal(90, bar.Value)
            tick.Invoke(timer, {EventArgs.Empty})
            Assert.Equal(100, bar.Value)
            tick.Invoke(timer, {EventArgs.Empty})
            Assert.Equal(10, bar.Value)
        End Using
    End Sub

    <Fact>
    Sub ChangeSkinButtonOpensTheSkinFolderAndLoadsTheChosenSkin()
        Using form As New Form1()
            form.Show()
            Dim dialog As OpenFileDialog = Hidden(Of OpenFileDialog)(form, "_openFileDialog1")
            Dim changeSkin As ToolStripButton = Hidden(Of ToolStripButton)(form, "_toolStripButton4")
            ' The toolbar button must open the dialog in the skin folder and load ThallOS.rss,
            ' whose text colour is &HF5E5F3.
            Dim folder As String = AnswerFileDialog(dialog, SkinFile("ThallOS.rss"), AddressOf changeSkin.PerformClick)
            Assert.Equal(SkinFolder(), folder)
            Assert.Equal(&HF5E5F3, LoadedTextColour())
        End Using
    End Sub

    ''' <summary>
    ''' Finds the private menu or toolbar item by field name and clicks it, which runs its Click
    ''' handlers as a user click would.
    ''' </summary>
    Private Shared Sub Click(form As Form1, item As String)
        Hidden(Of ToolStripItem)(form, "_" & item).PerformClick()
    End Sub

    <Fact>
    Sub NewMakesEmptyChildWindowsThatTheWindowMenuArranges()
        Using form As New Form1()
            form.Show()
            ' The menu item and the toolbar button share one handler, so each click adds one
            ' child, two in all.
            Click(form, "newToolStripMenuItem")
            Click(form, "toolStripButton1")
            Dim children As Form() = form.MdiChildren
            Assert.Equal(2, children.Length)
            Assert.Empty(children(1).Controls)

            ' With two children, tiling vertically puts them side by side with the same Top,
            ' tiling horizontally stacks them with the same Left, and cascading offsets the second
            ' equally across and down.
            Click(form, "tileVerticalToolStripMenuItem")
            Assert.Equal(children(0).Top, children(1).Top)
            Assert.NotEqual(children(0).Left, children(1).Left)
            Click(form, "tileHorizontalToolStripMenuItem")
            Assert.Equal(children(0).Left, children(1).Left)
            Assert.NotEqual(children(0).Top, children(1).Top)
            Click(form, "cascadeToolStripMenuItem")
            Assert.Equal(children(1).Left - children(0).Left, children(1).Top - children(0).Top)
            Assert.NotEqual(children(0).Left, children(1).Left)
        End Using
    End Sub

    <Fact>
    Sub ExitClosesTheMainWindow()
        Dim form As New Form1()
        form.Show()
        Click(form, "exitToolStripMenuItem")
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Sub SkinMenuLoadsEachNamedSkinFromTheSkinFolder()
        Using form As New Form1()
            form.Show()
            ' Each pair is a Skin menu item and the text colour its file should give; each colour
            ' differs from the one before it, so every load after the first is seen to change the
            ' result.
            For Each skin In {("coolorangerssToolStripMenuItem", 0), ("aresrssToolStripMenuItem", &HF0E8E0), ("thallOSrssToolStripMenuItem", &HF5E5F3), ("jarilorssToolStripMenuItem", &HFFFFFF)}
                Click(form, skin.Item1)
                Assert.Equal(skin.Item2, LoadedTextColour())
            Next

            ' This menu item shares the change-skin handler with toolStripButton4, so it too must
            ' open the dialog in the skin folder and load the chosen file.
            Dim changeRss As ToolStripItem = Hidden(Of ToolStripItem)(form, "_toolStripMenuItem4")
            Dim folder As String = AnswerFileDialog(Hidden(Of OpenFileDialog)(form, "_openFileDialog1"), SkinFile("Ares.rss"), AddressOf changeRss.PerformClick)
            Assert.Equal(SkinFolder(), folder)
            Assert.Equal(&HF0E8E0, LoadedTextColour())
        End Using
    End Sub

    <Fact>
    Sub ControlsCommandsOpenTheControlsFormAsAChild()
        Using form As New Form1()
            form.Show()
            ' Both commands share one handler, and each click opens a new instance, so two
            ' children of the controls form's type are expected.
            Click(form, "allControlsTestToolStripMenuItem")
            Click(form, "toolStripButton2")
            Assert.Equal(2, form.MdiChildren.Length)
            Assert.All(form.MdiChildren, Sub(child) Assert.IsType(Of VBNETControl.Form1)(child))
        End Using
    End Sub
End Class
