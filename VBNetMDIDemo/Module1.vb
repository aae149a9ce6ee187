''' <summary>
''' Passes a skin path to MiteRex, then shows the main form modally.
''' </summary>
Module Module1
    Public frmmain As Form1
    <STAThread()>
    Public Sub main()
        On Error Resume Next
        Call MiteRex.LoadSkinFile("..\skin\RedStyle.rss", "")
        frmmain = New Form1
        ' Blocks until the form closes; main then returns, ending the program.
        frmmain.ShowDialog()
    End Sub
End Module
