' Drives dlgComPort as the program opens it: through My.MyApplication's OnCreateMainForm.
Friend Class StartedApplication
    Inherits WotCom.My.MyApplication

    Function OpenMainForm() As WotCom.dlgComPort
        OnCreateMainForm()
        Dim form As WotCom.dlgComPort = MainForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function
End Class

Public Class DialogTests

    <Fact>
    Sub StartOpensTheDialogTitledWotComWithItsHeader()
        Dim form = New StartedApplication().OpenMainForm()
        Assert.True(form.Visible)
        Assert.Equal("WotCom", form.Text)
        Assert.Equal("Com Ports Found", form.Label1.Text)
        form.Close()
    End Sub

    <Fact>
    Sub CloseButtonAndEscCancelAndCloseTheDialog()
        Dim form = New StartedApplication().OpenMainForm()
        ' Esc presses the form's CancelButton, so clicking it covers both.
        DirectCast(form.CancelButton, Button).PerformClick()
        Assert.Equal(DialogResult.Cancel, form.DialogResult)
        Assert.False(form.Visible)
    End Sub
End Class
