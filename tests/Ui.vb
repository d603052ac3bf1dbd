''' <summary>
''' Test helper: runs an action that opens modal forms (message boxes, file and folder dialogs) and
''' answers each of them from a timer, since they block the action until they close.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Runs action; each form other than main that it shows is handed to answerForm (closed when answerForm
    ''' is Nothing). Returns the message of each form shown, its title where it has no message.
    ''' </summary>
    Function Answer(main As Form, action As Action, Optional answerForm As Action(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim seen As New List(Of Form)
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick,
            Sub()
                For Each other As Form In New ArrayList(Application.OpenForms)
                    If other IsNot main AndAlso other.Visible AndAlso Not seen.Contains(other) Then
                        seen.Add(other)
                        ' Mono's message box keeps its message in this field.
                        Dim message = other.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        shown.Add(If(message Is Nothing, other.Text, CStr(message.GetValue(other))))
                        If answerForm Is Nothing Then other.Close() Else answerForm(other)
                    End If
                Next
            End Sub
        ticker.Start()
        Try
            action()
        Finally
            ticker.Dispose()
        End Try
        Return shown
    End Function

    ''' <summary>Answers a file dialog by typing path as the file name and pressing Open.</summary>
    Function AcceptFile(path As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Press(dialog, "Open")
               End Sub
    End Function

    Sub Press(dialog As Form, buttonText As String)
        dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = buttonText).PerformClick()
    End Sub

End Module
