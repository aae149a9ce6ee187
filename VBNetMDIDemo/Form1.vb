Public Partial Class Form1
	Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
		' Reset before adding, so Value never exceeds 100.
		If Me.toolStripProgressBar2.Value >= 100 Then
			Me.toolStripProgressBar2.Value = 0
		End If
		' From 90 a tick gives 100; the next tick sees 100, resets to 0 and gives 10.
		Me.toolStripProgressBar2.Value += 10
	End Sub
	
	''' <summary>
	''' Shared by the toolbar button and the menu item; ShowDialog blocks until the dialog closes,
	''' and its result is ignored in favour of the FileName check.
	''' </summary>
	Private Sub toolStripButton4_Click(sender As Object, e As EventArgs) Handles toolStripButton4.Click, toolStripMenuItem4.Click
		' Cleared so a cancelled dialog leaves it empty and no theme loads.
		Me.openFileDialog1.FileName = ""
		Dim path As String = Application.StartupPath
		' Drops the last three characters: "C:\App\bin" becomes "C:\App\skin".
		Me.openFileDialog1.InitialDirectory = path.Substring(0, path.Length - 3) + "skin"
		Me.openFileDialog1.ShowDialog()
		If Me.openFileDialog1.FileName <> "" Then
			MiteRex.LoadSkinFile(Me.openFileDialog1.FileName, "")
		End If
	End Sub

	Private Sub newToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles newToolStripMenuItem.Click, toolStripButton1.Click
		Dim child As New Form()
		' Each click adds a new empty child form, and MdiParent is set before Show so it opens
		' inside this window.
		child.MdiParent = Me
		child.Show()
	End Sub

	Private Sub exitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles exitToolStripMenuItem.Click
		Me.Close()
	End Sub

	Private Sub tileVerticalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tileVerticalToolStripMenuItem.Click
		' LayoutMdi rearranges only the child windows open at that moment.
		Me.LayoutMdi(MdiLayout.TileVertical)
	End Sub

	Private Sub tileHorizontalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tileHorizontalToolStripMenuItem.Click
		Me.LayoutMdi(MdiLayout.TileHorizontal)
	End Sub

	Private Sub cascadeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles cascadeToolStripMenuItem.Click
		Me.LayoutMdi(MdiLayout.Cascade)
	End Sub

	' Each item of the Skin menu is named after a skin file in the folder that ChangeSkin opens.
	Private Sub skinFileMenuItem_Click(sender As Object, e As EventArgs) Handles coolorangerssToolStripMenuItem.Click, aresrssToolStripMenuItem.Click, jarilorssToolStripMenuItem.Click, thallOSrssToolStripMenuItem.Click
		Dim path As String = Application.StartupPath
		' The clicked item's Text is the file name, so with startup path "C:\App\bin" and Text
		' "a.rss" this loads "C:\App\skin\a.rss".
		MiteRex.LoadSkinFile(IO.Path.Combine(path.Substring(0, path.Length - 3) + "skin", CType(sender, ToolStripItem).Text), "")
	End Sub

	Private Sub allControlsTestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles allControlsTestToolStripMenuItem.Click, toolStripButton2.Click
		' Each click opens another instance of the controls form as a child of this window.
		Dim controls As New VBNETControl.Form1()
		controls.MdiParent = Me
		controls.Show()
	End Sub
End Class
