Imports System.Reflection

' Reaches the parts that the forms keep private, and answers their file dialogs as a user would.
Module Driver
    ' A private field; a WithEvents field of a Visual Basic form is named with a leading "_".
    Function Hidden(Of T)(owner As Object, name As String) As T
        Dim type As Type = owner.GetType()
        Do Until type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing
            type = type.BaseType
        Loop
        Return CType(type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ' Runs show; when the dialog is up, types path in its file name box and presses Open, or
    ' presses Cancel when path is Nothing. Returns the dialog's initial folder at that moment.
    Function AnswerFileDialog(dialog As FileDialog, path As String, show As Action) As String
        Dim folder As String = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim shown As Form = Hidden(Of Form)(dialog, "form")
                If shown Is Nothing OrElse Not shown.Visible Then Return
                timer.Stop()
                folder = dialog.InitialDirectory
                If path Is Nothing Then
                    Hidden(Of Button)(dialog, "cancelButton").PerformClick()
                Else
                    Hidden(Of ComboBox)(dialog, "fileNameComboBox").Text = path
                    Hidden(Of Button)(dialog, "openSaveButton").PerformClick()
                End If
            End Sub
        timer.Start()
        show()
        timer.Dispose()
        Return folder
    End Function

    ' Runs the program of that main form from its entry point, as its start command does, and
    ' closes the form once it is shown. Answers whether it was.
    Function Start(mainForm As Type) As Boolean
        Dim shown As Boolean = False
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open.GetType() Is mainForm AndAlso open.Visible Then
                        timer.Stop()
                        shown = True
                        open.Close()
                        Return
                    End If
                Next
            End Sub
        timer.Start()
        mainForm.Assembly.EntryPoint.Invoke(Nothing, Nothing)
        timer.Dispose()
        Return shown
    End Function

    ' The repository's skin folder, beside bin/.
    Function SkinFolder() As String
        Return IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "skin"))
    End Function

    Function SkinFile(name As String) As String
        Return IO.Path.Combine(SkinFolder(), name)
    End Function

    ' The text colour of the menu block that the engine builds from the loaded skin.
    Function LoadedTextColour() As Integer
        Dim block As Object = Runtime.InteropServices.Marshal.PtrToStructure(MiteRex.GetSkinResStruct(3000, 0), GetType(LorlaTo.SkinResDefine.SkinMenuStrip))
        Return CType(block, LorlaTo.SkinResDefine.SkinMenuStrip).TextNormal.clrText
    End Function
End Module
