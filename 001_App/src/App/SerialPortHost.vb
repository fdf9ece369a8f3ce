Namespace App
Module SerialPortHost
    ' Variables para el puerto USB
    Private Const BeepVolume As Single = 90 ' Volumen por defecto para los beeps
    Private Const UsbTimeout As Integer = 3000
    Public CurrentScale As Single
    ''' <summary>
    ''' Assigning a new port moves every Handles UsbPort handler onto it.
    ''' </summary>
    Public WithEvents UsbPort As serieUSB.classSerieUSB
    Public IsBusy As Boolean = False

    Public EcgDevice As equipos.ecgVet01 = New equipos.ecgVet01()
    ''' <summary>
    ''' Starts as its own instance, not a reference to EcgDevice.
    ''' </summary>
    Public EcgBackupDevice As equipos.ecgVet01 = New equipos.ecgVet01()

    ' The form whose status label shows whether the device is connected.
    Private StatusForm As ECGPro_VET___controlUpgrades.mainForm

    Public Sub usb_inicializa_by_key(ByVal productID As Short, ByVal vendorID As Short)
        If UsbPort IsNot Nothing Then UsbPort = Nothing
        UsbPort = New serieUSB.classSerieUSB(vendorID, productID, 64, 64)
    End Sub

    ''' <summary>
    ''' Connects to the device; its Plugged event then marks the form's status label as connected.
    ''' </summary>
    Public Function usb_buscaDispositivo(ByVal f As ECGPro_VET___controlUpgrades.mainForm) As Boolean
        StatusForm = f
        If UsbPort Is Nothing Then Return False
        EcgDevice.timeoutState = equipos.equipo.timeout_states.Receiving
        Return UsbPort.Conectar(f.Handle)
    End Function

    ''' <summary>
    ''' Sends a packet with the report id 0 first. A failed write sets send_driver_error; otherwise
    ''' the device has UsbTimeout ms to answer before rx_timeout.
    ''' </summary>
    Public Sub usb_enviaDatosEtapa1(ByVal bufferOut As List(Of Byte))
        IsBusy = False
        EcgDevice.timeoutState = equipos.equipo.timeout_states.Receiving
        bufferOut.Insert(0, 0)
        If UsbPort Is Nothing OrElse Not UsbPort.worker.Write(bufferOut.ToArray) Then
            EcgDevice.timeoutState = equipos.equipo.timeout_states.send_driver_error
        Else
            UsbPort.worker.timeoutTime(UsbTimeout)
        End If
    End Sub

    Public Sub usb_terminate()
        If UsbPort IsNot Nothing Then
            UsbPort.Desconectar()
            UsbPort.Kill()
            UsbPort = Nothing
        End If
    End Sub

    Private Sub setEstado(ByVal conectado As Boolean)
        If StatusForm Is Nothing Then Exit Sub
        StatusForm.EstadoLabel.Text = If(conectado, "CONECTADO", "DESCONECTADO")
        StatusForm.EstadoLabel.BackColor = If(conectado, Color.Green, Color.Red)
    End Sub

    Private Sub UsbPort_Plugged() Handles UsbPort.Plugged
        setEstado(True)
    End Sub

    Private Sub UsbPort_Unplugged() Handles UsbPort.Unplugged
        setEstado(False)
    End Sub

    ''' <summary>
    ''' The device's acknowledgement of written features ends the send loop of mainForm.
    ''' </summary>
    Private Sub UsbPort_Read() Handles UsbPort.Read
        If EcgDevice.procesaRespuesta(UsbPort.worker.BufferIn, 1, UsbPort.worker.BufferIn.GetUpperBound(0)) = equipos.equipo.comandos.featuresAck Then
            UsbPort.worker.timeoutTime(0)
            IsBusy = True
        End If
    End Sub

    Private Sub UsbPort_Timeout() Handles UsbPort.Timeout
        EcgDevice.timeoutState = equipos.equipo.timeout_states.rx_timeout
    End Sub
End Module
End Namespace
