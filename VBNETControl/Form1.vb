' A form with buttons to close it or load a chosen skin file, plus a scroll bar that drives a
' progress bar.
Imports System.Windows.Forms
Imports MiteRex

Public Class Form1
    Private Sub button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button2.Click
        Close()
    End Sub

    Private Sub button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button1.Click
        ' Cleared first so that a cancelled dialog leaves it empty and no skin is loaded.
        openFileDialog1.FileName = ""
        Dim PathAndSkin As String = Application.StartupPath
        ' Drops the last three characters, so a startup path like C:\App\bin becomes C:\App\skin.
        openFileDialog1.InitialDirectory = PathAndSkin.Substring(0, PathAndSkin.Length - 3) + "skin"
        openFileDialog1.ShowDialog()
        If openFileDialog1.FileName <> "" Then

            MiteRex.LoadSkinFile(openFileDialog1.FileName, "")
        End If
    End Sub
    Private Sub hScrollBar1_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles hScrollBar1.Scroll
        ' NewValue must lie within the progress bar's Minimum to Maximum range, or the assignment
        ' throws.
        progressBar1.Value = e.NewValue
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub
End Class
