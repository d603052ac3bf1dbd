Public Class StartTests

    <Fact>
    Public Sub StartOpensMainFormWithItsIcon()
        Dim main As pjmaker.Form1 = Nothing
        ' The program's own start: My.Application makes the main form and runs it until it closes.
        Ui.Answer(Nothing, Sub() Global.pjmaker.My.MyProject.Application.Run(New String() {}),
                  Sub(form)
                      main = form
                      form.Close()
                  End Sub)
        Assert.IsType(Of pjmaker.Form1)(main)
        Assert.Equal(16, main.Icon.Width)
    End Sub

End Class
