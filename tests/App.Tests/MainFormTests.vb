Imports ECGPro_VET___controlUpgrades

''' <summary>The upgrades tool's two jobs, through mainForm as the program starts it.</summary>
<TestFixture>
Public Class MainFormTests

    Private form As mainForm

    ''' <summary>
    ''' Runs after each test even when it failed: the form is closed and disposed, and ECG_DEVICE is
    ''' removed (setting it to Nothing deletes it), so a test that unplugged the device does not
    ''' leave the next one without it.
    ''' </summary>
    <TearDown>
    Public Sub CloseForm()
        If form IsNot Nothing Then form.Close() : form.Dispose()
        form = Nothing
        Environment.SetEnvironmentVariable("ECG_DEVICE", Nothing)
    End Sub

    Private Function ShowForm() As mainForm
        form = New mainForm()
        form.Show()
        ' One DoEvents lets the form's load work and its queued messages run; the connection state
        ' can arrive later, so callers wait on the label.
        Application.DoEvents()
        Return form
    End Function

    <Test>
    Public Sub Start_FindsTheDeviceAndShowsItConnected()
        ShowForm()
        ' The label can change only while messages are pumped, which WaitFor does for up to its
        ' default 5000 ms.
        Assert.That(ModalAnswerer.WaitFor(Function() form.EstadoLabel.Text <> "DESCONECTADO"), "the status label never left DESCONECTADO")
        Assert.That(form.EstadoLabel.Text, [Is].EqualTo("CONECTADO"))
    End Sub

    <Test>
    Public Sub Upgrade_KeycodeIsRefusedAndAcceptComesBack()
        ShowForm()
        ModalAnswerer.WaitFor(Function() form.EstadoLabel.Text = "CONECTADO")
        form.CodedIdText.Text = "ABCDE-12345"
        form.KeycodeText.Text = "AAAAA-BBBBB-CCCCC-DDDDD-EEEEE-F"
        Using answers As New ModalAnswerer()
            form.AcceptButton.PerformClick()
            Assert.That(answers.Seen, [Is].EqualTo({"Invalid, retry."}))
        End Using
        Assert.That(form.AcceptButton.Enabled, [Is].True)
        ' The refused keycode left the device's first feature byte at 0.
        Assert.That(App.SerialPortHost.EcgDevice.EnabledFeatures1, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub Upgrade_WithoutDeviceSaysThereIsNoActiveDevice()
        Environment.SetEnvironmentVariable("ECG_DEVICE", "absent")
        ShowForm()
        Using answers As New ModalAnswerer()
            form.AcceptButton.PerformClick()
            Assert.That(answers.Seen, [Is].EqualTo({"No existe dispositivo activo, controlar  y volber a intentar."}))
        End Using
        Assert.That(form.EstadoLabel.Text, [Is].EqualTo("DESCONECTADO"))
    End Sub

End Class
