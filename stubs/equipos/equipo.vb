' Stand-in for the outside library "equipos" (the ECG devices the programs drive), written from its callers in
' 002_ECGPro (modComunicaciones, modConfig, FormEstudio, FormVerEstudio, FormOpcionesFiltro) and 001_App
' (mainForm, SerialPortHost). The packets it builds and reads are those of the serieUSB stand-in (format at the
' top of stubs/serieUSB/classSerieUSB.vb): every packet here starts with its command byte; the caller puts the
' report id in front (modComunicaciones.USBWrite inserts the 0).
Namespace equipos
    Partial Public Class equipo
        ''' <summary>Where a device's conversation stands; the callers move it (reads, writes, timeouts).</summary>
        Public Enum timeout_states
            neverReceived
            awaitingData
            Receiving
            onTimeout
            send_driver_error
            rx_timeout
        End Enum

        ''' <summary>Command bytes: PC to device (idRequest, wrFeatures, modoCont) and device answers.</summary>
        Public Enum comandos As Byte
            idRequest = &H1
            wrFeatures = &H2
            modoCont = &H3
            idAnswer = &H81
            featuresAck = &H82
            muestras = &H83
        End Enum

        Public Event equipo_changed()

        Public ReadOnly productID, vendorID As Short
        ''' <summary>Samples per second per channel (the engine is made for 500).</summary>
        Public ReadOnly pointsPerSecond As Integer = 500
        ''' <summary>ADC full scale in counts (12 bits: 0..4095, baseline 2048).</summary>
        Public ReadOnly resolucion As Integer = 4095
        ''' <summary>Input range in mV over the full scale (-5..+5 mV: 409.5 counts per mV).</summary>
        Public ReadOnly rangoEntradaMV As Single = 10
        ''' <summary>Milliseconds of signal in one samples packet (3 samples at 500 per second).</summary>
        Public ReadOnly txTime As Single = 6
        ''' <summary>The device sends unfiltered samples: the PC applies the filters.</summary>
        Public ReadOnly manejaFiltrosEnPC As Boolean = True
        Public timeoutState As timeout_states = timeout_states.neverReceived
        ''' <summary>Purchase flags: start unpaid (0); the device's id answer and features acknowledgement carry its stored values.</summary>
        Public EnabledFeatures1, EnabledFeatures2, EnabledFeatures3, EnabledFeatures4 As Byte
        ''' <summary>The device's id as the program tracks it: "" while waiting for the id answer.</summary>
        Public UID As String = ""
        ''' <summary>The unique id the device last reported (stored with a study).</summary>
        Public uniqueID As String = ""
        Public hasUniqueID As Boolean
        ''' <summary>Set when the device never answers its id: the next samples then give UID "0" (no id, no features).</summary>
        Public disableUniqueIdTest As Boolean

        Protected Sub New(productID As Short, vendorID As Short, hasUniqueID As Boolean)
            Me.productID = productID : Me.vendorID = vendorID : Me.hasUniqueID = hasUniqueID
        End Sub

        ''' <summary>Feature bit 0 of EnabledFeatures1 (box 1 in 001_App) lets a study be saved.</summary>
        Public Function Features_CanSave() As Boolean
            Return (EnabledFeatures1 And &H1) <> 0
        End Function
        ''' <summary>Feature bit 1 of EnabledFeatures1 (box 2 in 001_App) lets a study be measured.</summary>
        Public Function Features_CanMeasure() As Boolean
            Return Features_CanMeasure(EnabledFeatures1)
        End Function
        Public Function Features_CanMeasure(features1 As Byte) As Boolean
            Return (features1 And &H2) <> 0
        End Function

        Public Function sendIdRequest() As List(Of Byte)
            Return New List(Of Byte) From {comandos.idRequest}
        End Function

        ''' <summary>The packet that writes EnabledFeatures1-4 into the device.</summary>
        Public Function sendWrId() As List(Of Byte)
            Return New List(Of Byte) From {comandos.wrFeatures, EnabledFeatures1, EnabledFeatures2, EnabledFeatures3, EnabledFeatures4}
        End Function

        ''' <summary>Continuous mode: 1 streams samples, 0 stops.</summary>
        Public Function sendWrModoCont(modo As Byte) As List(Of Byte)
            Return New List(Of Byte) From {comandos.modoCont, modo}
        End Function

        ''' <summary>
        ''' Reads the device's answer in buffer(desde..hasta): the id answer sets UID, uniqueID and the features,
        ''' the features acknowledgement sets the features. Returns the answer's command byte.
        ''' </summary>
        Public Function procesaRespuesta(buffer() As Byte, desde As Integer, hasta As Integer) As comandos
            If buffer Is Nothing OrElse hasta < desde Then Return 0
            Select Case buffer(desde)
                Case comandos.idAnswer
                    leeFeatures(buffer, desde + 1)
                    Dim id As String = BitConverter.ToUInt32(buffer, desde + 5).ToString
                    ' Another device than the one last seen: the program re-reads its settings.
                    Dim otro As Boolean = uniqueID <> "" AndAlso uniqueID <> id
                    uniqueID = id : UID = id
                    If otro Then RaiseEvent equipo_changed()
                Case comandos.featuresAck
                    leeFeatures(buffer, desde + 1)
            End Select
            Return buffer(desde)
        End Function

        Private Sub leeFeatures(b() As Byte, i As Integer)
            EnabledFeatures1 = b(i) : EnabledFeatures2 = b(i + 1) : EnabledFeatures3 = b(i + 2) : EnabledFeatures4 = b(i + 3)
        End Sub
    End Class

    ''' <summary>The ECGVET-01, the device the ECG program selects (the one behind serieUSB's link).</summary>
    Public Class ecgVet01
        Inherits equipo
        Public Sub New()
            MyBase.New(3841, 1240, True)
        End Sub
    End Class

    ''' <summary>A generic ECG with no USB ids (0, 0) and no unique id: studies not made with a known device.</summary>
    Public Class ecg_generico
        Inherits equipo
        Public Sub New()
            MyBase.New(0, 0, False)
        End Sub
    End Class
End Namespace
