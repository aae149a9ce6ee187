Public Partial Class Form1
	Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
		' Reset before adding, so Value never exceeds 100.
		If Me.toolStripProgressBar2.Value >= 100 Then
			Me.toolStripProgressBar2.Value = 0
		End If
		Me.toolStripProgressBar2.Value += 10
	End Sub
	
	Private Sub toolStripButton4_Click(sender As Object, e As EventArgs) Handles toolStripButton4.Click
		' Cleared so a cancelled dialog leaves it empty and no theme loads.
		Me.openFileDialog1.FileName = ""
		Dim path As Object = Application.StartupPath
		' Drops the last three characters: "C:\App\bin" becomes "C:\App\skin".
		Me.openFileDialog1.InitialDirectory = path.Substring(0, path.Length - 3) + "skin"
		Me.openFileDialog1.ShowDialog()
		If Me.openFileDialog1.FileName <> "" Then
			MiteRex.LoadSkinFile(Me.openFileDialog1.FileName, "")
		End If
	End Sub
End Class
