Imports App
Imports equipos

''' <summary>The USB rules beneath the upgrade job: acknowledgement, failed write, timeout, unplugging.</summary>
<TestFixture>
Public Class SerialPortHostTests

    Private form As ECGPro_VET___controlUpgrades.mainForm

    ''' <summary>
    ''' Each test starts from a shown form whose label reads CONECTADO; WaitFor's result is not
    ''' checked, so a failed connect shows up in the test's own assertions.
    ''' </summary>
    <SetUp>
    Public Sub Connect()
        form = New ECGPro_VET___controlUpgrades.mainForm()
        form.Show()
        ModalAnswerer.WaitFor(Function() form.EstadoLabel.Text = "CONECTADO")
    End Sub

    <TearDown>
    Public Sub CloseForm()
        form.Close() : form.Dispose()
        Environment.SetEnvironmentVariable("ECG_DEVICE", Nothing)
    End Sub

    <Test>
    Public Sub FeaturesWriteAcknowledgedEndsTheWait()
        SerialPortHost.usb_enviaDatosEtapa1(SerialPortHost.EcgDevice.sendWrId)
        ' In classSerieUSB the answer to a command is queued and delivered as a Read on a later
        ' timer tick, so it arrives only while WaitFor pumps messages.
        Assert.That(ModalAnswerer.WaitFor(Function() SerialPortHost.IsBusy), "no acknowledgement")
        Assert.That(SerialPortHost.EcgDevice.timeoutState, [Is].EqualTo(equipo.timeout_states.Receiving))
    End Sub

    <Test>
    Public Sub WriteWithoutDeviceIsADriverError()
        ' classSerieUSB checks ECG_DEVICE on every write, so the write fails at once, before any
        ' timer tick reports the unplug.
        Environment.SetEnvironmentVariable("ECG_DEVICE", "absent")
        SerialPortHost.usb_enviaDatosEtapa1(SerialPortHost.EcgDevice.sendWrId)
        Assert.That(SerialPortHost.EcgDevice.timeoutState, [Is].EqualTo(equipo.timeout_states.send_driver_error))
    End Sub

    <Test>
    Public Sub NoAnswerInTimeIsAnRxTimeout()
        ' Continuous mode off gets no answer from the device.
        SerialPortHost.usb_enviaDatosEtapa1(SerialPortHost.EcgDevice.sendWrModoCont(0))
        ' With no packet read, the timeout set through timeoutTime fires once its milliseconds
        ' pass; the 5000 ms wait bounds how long the test waits for it.
        Assert.That(ModalAnswerer.WaitFor(Function() SerialPortHost.EcgDevice.timeoutState = equipo.timeout_states.rx_timeout, 5000))
        Assert.That(SerialPortHost.IsBusy, [Is].False)
    End Sub

    <Test>
    Public Sub LosingTheDevicePutsTheLabelBack()
        Environment.SetEnvironmentVariable("ECG_DEVICE", "absent")
        Assert.That(ModalAnswerer.WaitFor(Function() form.EstadoLabel.Text = "DESCONECTADO"))
    End Sub

End Class
