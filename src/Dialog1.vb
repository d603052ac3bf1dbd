''' <summary>
''' Modal dialog that collects two linker command file paths and reports the user's choice through
''' DialogResult. Each browse button opens its own OpenFileDialog and copies the chosen file path
''' into its text box. The caller reads the text boxes after ShowDialog returns OK.
''' </summary>
Public Class Dialog1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult is what lets the caller of ShowDialog tell acceptance from
        ' cancellation.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub btnRamLcf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRamLcf.Click
        ' The text before the pipe is what the user sees, and the semicolon-separated patterns
        ' after it show .lcf and .dld files together.
        OpenFileDialog1.Filter = "Linker Command Files (*.lcf;*.dld)|*.lcf;*.dld"
        ' If the user cancels the picker, TextBox1 keeps its previous text.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnFlashLcf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlashLcf.Click
        OpenFileDialog2.Filter = "Linker Command Files (*.lcf;*.dld)|*.lcf;*.dld"
        ' Cancelling the picker leaves TextBox2 unchanged.
        If OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox2.Text = OpenFileDialog2.FileName
        End If
    End Sub
End Class
