Imports VBNetMDIDemo

Public Class MdiDemoTests
    <Fact>
    Sub StatusBarTimerAddsTenAndStartsAgainAfterAHundred()
        Using form As New Form1()
            Dim timer As Timer = Hidden(Of Timer)(form, "_timer1")
            Dim bar As ToolStripProgressBar = Hidden(Of ToolStripProgressBar)(form, "_toolStripProgressBar2")
            Dim tick = GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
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
            Dim folder As String = AnswerFileDialog(dialog, SkinFile("ThallOS.rss"), AddressOf changeSkin.PerformClick)
            Assert.Equal(SkinFolder(), folder)
            Assert.Equal(&HF5E5F3, LoadedTextColour())
        End Using
    End Sub
End Class
