''' <summary>
''' Connects the USB serial link, the active device object and the ECG trace. Each read hands the
''' raw buffer to the device, which parses it into the ecg object and updates a timeout state that
''' the module uses to arm or clear the USB timeout. The study form's online trace is redrawn once
''' enough device transmit time has accumulated. Connecting resets the device state, then pumps
''' events and resends mode and ID requests once a second until an ID arrives or retries run out.
''' crearUSB_SERIE must have created usb first; otherwise connecting returns False.
''' </summary>
Module modComunicaciones
    Public WithEvents ecg As New ecg.ecg(Global.ecg.ecg.modos.modoVisual, 0, 4095, 8, 40000, 500)
    Public WithEvents usb As serieUSB.classSerieUSB
    Public WithEvents equipo As equipos.equipo
    ''' <summary>
    ''' Sums equipo.txTime across reads and is reset to 0 once it reaches _REDRAWTIME, so it sets
    ''' how often the trace is redrawn.
    ''' </summary>
    Public redrawTime As Single
    Private Const _REDRAWTIME As Single = 90
    Private Const _TIMEOUTTIME As Integer = 3000
    Public WithEvents _ecgvet01 As New equipos.ecgVet01
    Public WithEvents _ecg_generico As New equipos.ecg_generico

#Region " USB callbacks "
    Public Sub USBonRead() Handles usb.Read
        ' Set only while the form redraws, so reads raised during the redraw are dropped instead
        ' of being processed reentrantly.
        Static onreading As Boolean = False

        If onreading Then Exit Sub
        ' Parses from index 1 to the buffer's upper bound; index 0 is skipped.
        equipo.procesaRX(ecg, usb.worker.BufferIn, 1, usb.worker.BufferIn.GetUpperBound(0))

        ' The first data arms a 3000 ms timeout, and later data while Receiving passes 0 to
        ' timeoutTime.
        Select Case equipo.timeoutState
            Case equipos.equipo.timeout_states.neverReceived
                equipo.timeoutState = equipos.equipo.timeout_states.awaitingData
                usb.worker.timeoutTime(_TIMEOUTTIME)
            Case equipos.equipo.timeout_states.Receiving
                usb.worker.timeoutTime(0)
        End Select

        ' Redraws only for devices without a unique ID, or once the ID has arrived. For example,
        ' with a txTime of 10 the trace redraws on every ninth read.
        If Not equipo.hasUniqueID Or equipo.UID <> "" Then
            redrawTime += equipo.txTime
            If redrawTime >= _REDRAWTIME Then
                redrawTime = 0
                onreading = True
                FormEstudio.dibujaECGOnline()
                onreading = False
            End If
        End If
    End Sub

    Public Sub USBWrite(ByVal bufferOut As List(Of Byte))
        ' Prepends a zero byte to the caller's own list before writing, so a reused list grows on
        ' each call.
        bufferOut.Insert(0, 0)
        usb.worker.Write(bufferOut.ToArray)
    End Sub

    Public Sub USBonTimeout() Handles usb.Timeout
        ' A timeout is recorded only while no data has been flowing; a Receiving state ignores it.
        If equipo.timeoutState = equipos.equipo.timeout_states.awaitingData Or equipo.timeoutState = equipos.equipo.timeout_states.neverReceived Then
            equipo.timeoutState = equipos.equipo.timeout_states.onTimeout
        End If
    End Sub


    Public Sub USBonPlugged() Handles usb.Plugged
        ' Devices with an ID get an ID request and an empty UID to wait on. Others get "1", which
        ' ends the connect loop at once.
        If equipo.hasUniqueID Then
            equipo.UID = ""
            USBWrite(equipo.sendIdRequest)
        Else
            equipo.UID = "1"
        End If
    End Sub

    Public Sub USBonUnplugged() Handles usb.Unplugged
        FormEstudio.BotonStop_Click()
    End Sub

    Public Sub USBonChange() Handles usb.Changed

    End Sub
#End Region

#Region " Utilidades "
    Public Function USBconectar(ByRef f As Form) As Boolean
        Dim intentos As Byte = 0
        If usb IsNot Nothing Then
            equipo.UID = ""
            equipo.disableUniqueIdTest = False
            equipo.timeoutState = equipos.equipo.timeout_states.Receiving
            If usb.Conectar(f.Handle) Then
                Dim t As Date = Now
                Do
                    Application.DoEvents()
                    If Now.Subtract(t).TotalMilliseconds > 1000 Then
                        ' Retries only when no data came, a timeout hit, or data flows but no ID
                        ' has arrived yet.
                        If equipo.timeoutState = equipos.equipo.timeout_states.onTimeout Or equipo.timeoutState = equipos.equipo.timeout_states.neverReceived Or
                            (equipo.timeoutState = equipos.equipo.timeout_states.Receiving And equipo.UID = "") Then
                            ' Up to three attempts send mode 0 and then an ID request, 100 ms
                            ' apart, and restart the one-second wait.
                            If intentos < 3 Then
                                USBWrite(equipo.sendWrModoCont(&H0))
                                Threading.Thread.Sleep(100)
                                USBWrite(equipo.sendIdRequest)
                                Threading.Thread.Sleep(100)
                                t = Now ' la próxima oportunidad será 1 segundo más tarde
                                intentos += 1
                            Else
                                ' After the retries, a trace that already holds points disables
                                ' the ID test and keeps polling. An empty trace makes the
                                ' connection fail.
                                If ecg.CantidadPuntos > 0 Then
                                    equipo.disableUniqueIdTest = True
                                    equipo.UID = ""
                                Else
                                    Return False
                                End If
                            End If
                        End If
                    End If
                Loop While equipo.UID = ""
                Return True
            Else
                Return False
            End If
        End If
        Return False
    End Function

    Public Sub USBdesconectar()
        If usb IsNot Nothing Then
            usb.Desconectar()
            ' Pumps events until the background worker stops, so the state reset below happens
            ' after the last read.
            Do
                Application.DoEvents()
            Loop While usb.worker.IsBusy
            equipo.timeoutState = equipos.equipo.timeout_states.Receiving
        End If
    End Sub

    ''' <summary>
    ''' Any previous instance is dropped and a new one is made with 64-byte buffers; vendorID
    ''' defaults to 1240.
    ''' </summary>
    Public Sub crearUSB_SERIE(ByVal productID As Short, Optional ByVal vendorID As Short = 1240)
        If usb IsNot Nothing Then usb = Nothing
        usb = New serieUSB.classSerieUSB(vendorID, productID, 64, 64)
    End Sub

    Public Sub destruirUSB_SERIE()
        usb.Desconectar()
        usb.Kill()
        If usb IsNot Nothing Then
            usb = Nothing
        End If
    End Sub

    Private Sub equipo_equipo_changed() Handles equipo.equipo_changed
        ' Copies the device's resolution, input range in mV and sample rate into the trace. It
        ' then clears it and refreshes the form's speed setting.
        ecg.InputRange = New ecg.ecg.strMinMax With {.min = 0, .max = equipo.resolucion}
        ecg.Resolucion = equipo.resolucion
        ecg.mVFondoEscala = equipo.rangoEntradaMV
        ecg.pointsPerSecond = equipo.pointsPerSecond
        ecg.clearECG(True)
        FormEstudio.configuraVelocidad()
    End Sub
#End Region
End Module
