''' <summary>
''' Drives pjmaker.Dialog1 through the Ui helper, which answers modal forms from a timer while the
''' call that opened them blocks. One test shows the dialog modally and clicks OK or Cancel. The
''' other shows it modelessly so that each browse button's file dialog can be answered with a
''' temporary file.
''' </summary>
Public Class Dialog1Tests

    Private Function ShowAndPress(press As Func(Of pjmaker.Dialog1, Button)) As DialogResult
        Using dialog As New pjmaker.Dialog1
            Dim result As DialogResult
            ' With no main form given, the dialog itself is the form handed to press, and
            ' ShowDialog returns only after that click closes it.
            Ui.Answer(Nothing, Sub() result = dialog.ShowDialog(), Sub(shown) press(CType(shown, pjmaker.Dialog1)).PerformClick())
            Return result
        End Using
    End Function

    <Fact>
    Public Sub OkAndCancelGiveTheirResults()
        Assert.Equal(DialogResult.OK, ShowAndPress(Function(dialog) dialog.OK_Button))
        Assert.Equal(DialogResult.Cancel, ShowAndPress(Function(dialog) dialog.Cancel_Button))
    End Sub

    <Fact>
    Public Sub ConfigureButtonsPutChosenFileInTheirBox()
        ' Real files are used so the file dialog accepts the typed path; they are deleted once the
        ' dialog is disposed.
        Dim ram = Path.GetTempFileName()
        Dim flash = Path.GetTempFileName()
        Using dialog As New pjmaker.Dialog1
            dialog.Show()
            Ui.Answer(dialog, AddressOf dialog.btnRamLcf.PerformClick, Ui.AcceptFile(ram))
            Ui.Answer(dialog, AddressOf dialog.btnFlashLcf.PerformClick, Ui.AcceptFile(flash))

            Dim filter = "Linker Command Files (*.lcf;*.dld)|*.lcf;*.dld"
            Assert.Equal({filter, filter}, {dialog.OpenFileDialog1.Filter, dialog.OpenFileDialog2.Filter})
            Assert.Equal({ram, flash}, {dialog.TextBox1.Text, dialog.TextBox2.Text})
        End Using
        IO.File.Delete(ram)
        IO.File.Delete(flash)
    End Sub

End Class
