Imports VBNETControl

Public Class ControlsFormTests
    <Fact>
    Sub StartShowsTheForm()
        Assert.True(Start(GetType(Form1)))
    End Sub

    <Fact>
    Sub ScrollBarDrivesProgressBar()
        Using form As New Form1()
            Dim bar As HScrollBar = Hidden(Of HScrollBar)(form, "_hScrollBar1")
            ' OnScroll is protected, so it is invoked by reflection to raise Scroll as a drag
            ' would; the arguments give old value 40 and new value 75, and the handler copies only
            ' the new value.
            Dim raise = GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            raise.Invoke(bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, 40, 75)})
            Assert.Equal(75, Hidden(Of ProgressBar)(form, "_progressBar1").Value)
        End Using
    End Sub

    <Fact>
    Sub ExitButtonClosesTheForm()
        Dim form As New Form1()
        form.Show()
        ' Closing a shown, non-modal form disposes it, which the assertion checks.
        Hidden(Of Button)(form, "_button2").PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Sub ChooseSkinOpensTheSkinFolderAndLoadsTheChosenSkin()
        Using form As New Form1()
            form.Show()
            Dim dialog As OpenFileDialog = Hidden(Of OpenFileDialog)(form, "_openFileDialog1")
            Dim choose As Button = Hidden(Of Button)(form, "_button1")
            Dim folder As String = AnswerFileDialog(dialog, SkinFile("Ares.rss"), AddressOf choose.PerformClick)
            Assert.Equal(SkinFolder(), folder)
            Assert.Equal(&HF0E8E0, LoadedTextColour())

            MiteRex.LoadSkinFile(SkinFile("jarilo.rss"), "")
            ' Cancelling leaves FileName empty, so no skin loads and the jarilo.rss colour set
            ' just before remains.
            AnswerFileDialog(dialog, Nothing, AddressOf choose.PerformClick)
            Assert.Equal(&HFFFFFF, LoadedTextColour())
        End Using
    End Sub
End Class
