' Drives dlgComPort as the program opens it: through My.MyApplication's OnCreateMainForm.
Friend Class StartedApplication
    Inherits WotCom.My.MyApplication

    ''' <summary>
    ''' OnCreateMainForm only assigns MainForm. Show and DoEvents process the pending window
    ''' messages so the form is displayed before the caller inspects it.
    ''' </summary>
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
        ' The form being hidden shows that the click closed the dialog, not just that it set its
        ' result.
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Sub ListsOneRowAPortNumberInNumericOrderWithTheSerialPortWinning()
        Dim data As String = IO.Path.GetTempFileName()
        ' A device with no name, or a port number seen twice, must not cut off the ports after it.
        IO.File.WriteAllLines(data, {
            "Win32_PnPEntity",
            "Win32_PnPEntity" & vbTab & "Name=USB Serial Device (COM10)",
            "Win32_PnPEntity" & vbTab & "Name=PCI Express Root Port",
            "Win32_PnPEntity" & vbTab & "Name=Communications Port (COM9)",
            "Win32_PnPEntity" & vbTab & "Name=Standard Modem (COM10)",
            "Win32_PnPEntity" & vbTab & "Name=Bluetooth Link (COM4)",
            "Win32_SerialPort" & vbTab & "DeviceID=COM2" & vbTab & "ProviderType=RS232 Serial Port",
            "Win32_SerialPort" & vbTab & "DeviceID=COM9" & vbTab & "Name=Modem (COM9)" & vbTab & "ProviderType=Modem Device"})
        ' ManagementObjectSearcher reads the file this variable names when it is queried, so the
        ' variable must be set before the form opens. The first data line, which has only a class
        ' name, is the device with no name.
        Environment.SetEnvironmentVariable("WMI_DATA", data)

        Dim form = New StartedApplication().OpenMainForm()
        Dim rows = form.ListView1.Items.Cast(Of ListViewItem)().Select(
            Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text)))
        ' COM10 appears twice but keeps one row, with the first name. COM9 is both a PnP entity
        ' and a serial port, and the serial port's "ProviderType - Name" row wins. The PCI device
        ' has no port and is dropped. The order 2, 4, 9, 10 is numeric; text order would put 10
        ' before 2.
        Assert.Equal({"COM:|2|RS232 Serial Port - ",
                      "COM:|4|Bluetooth Link (COM4)",
                      "COM:|9|Modem Device - Modem (COM9)",
                      "COM:|10|USB Serial Device (COM10)"}, rows)
        form.Close()
        IO.File.Delete(data)
    End Sub
End Class
