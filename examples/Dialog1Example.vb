' Shows pjmaker's linker and compiler options dialog and prints what ShowDialog returned.
Module Dialog1Example

    <STAThread>
    Sub Main()
        Using dialog As New pjmaker.Dialog1
            Dim result As System.Windows.Forms.DialogResult = dialog.ShowDialog()
            Console.WriteLine(result.ToString())
        End Using
    End Sub

End Module
