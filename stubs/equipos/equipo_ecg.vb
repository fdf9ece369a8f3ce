' Stand-in for the outside library "equipos": the part of the device that feeds the ECG engine (ecg.ecg) and
' offers the filters the PC applies (ownControls.filtro), written from its callers in 002_ECGPro
' (modComunicaciones.USBonRead, FormEstudio, FormOpcionesFiltro, modPrinterPlus, FormVerEstudio).
Namespace equipos
    Partial Public Class equipo
        ''' <summary>Electrodes off and "insto" as the last samples packet reported them.</summary>
        Public RAoff, LAoff, LLoff, V1off, V2off, V3off, V4off, V5off, V6off, insto As Boolean
        Private filtros() As List(Of ownControls.filtro)
        Private marcaPendiente As String, flagPendiente As Integer

        Public ReadOnly Property algunElectrodoDesconectado As Boolean
            Get
                Return RAoff Or LAoff Or LLoff Or V1off Or V2off Or V3off Or V4off Or V5off Or V6off
            End Get
        End Property

        ''' <summary>The filters offered, built for the device's sample rate on first use and by iniciaFiltros.</summary>
        Public ReadOnly Property FiltrosPasabajos As List(Of ownControls.filtro)
            Get
                Return lista(0)
            End Get
        End Property
        Public ReadOnly Property FiltrosLineaBasal As List(Of ownControls.filtro)
            Get
                Return lista(1)
            End Get
        End Property
        Public ReadOnly Property Filtros50Hz As List(Of ownControls.filtro)
            Get
                Return lista(2)
            End Get
        End Property
        Public ReadOnly Property Filtros60Hz As List(Of ownControls.filtro)
            Get
                Return lista(3)
            End Get
        End Property
        Private Function lista(i As Integer) As List(Of ownControls.filtro)
            If filtros Is Nothing Then iniciaFiltros()
            Return filtros(i)
        End Function

        ''' <summary>The device that recorded a study, found by the USB ids stored with it; Nothing if none matches.</summary>
        Public Shared Function getEquipoByUsbIds(info As ecg.ecg.strInfoEstudio) As equipo
            For Each e As equipo In New equipo() {New ecgVet01, New ecg_generico}
                If e.productID = info.idProduct AndAlso e.vendorID = info.idVendor Then Return e
            Next
            Return Nothing
        End Function

        ''' <summary>Asks for a marker while recording: flag n (0 cancels) goes with the next samples packet, where procesaRX adds it.</summary>
        Public Sub setFlag(descripcion As String, n As Integer)
            marcaPendiente = descripcion : flagPendiente = n
        End Sub

        ''' <summary>
        ''' Reads one packet from the device in buffer(desde..hasta): answers as procesaRespuesta does; a samples
        ''' packet sets the lead-off flags and insto and hands each sample (8 channels, ADC counts) to the engine.
        ''' </summary>
        Public Sub procesaRX(ecg As ecg.ecg, buffer() As Byte, desde As Integer, hasta As Integer)
            If procesaRespuesta(buffer, desde, hasta) <> comandos.muestras Then Exit Sub
            Dim estado As Integer = buffer(desde + 1) Or (CInt(buffer(desde + 2)) << 8)
            Dim off() As Boolean = Enumerable.Range(0, 10).Select(Function(b) (estado And (1 << b)) <> 0).ToArray
            RAoff = off(0) : LAoff = off(1) : LLoff = off(2) : V1off = off(3) : V2off = off(4) : V3off = off(5)
            V4off = off(6) : V5off = off(7) : V6off = off(8) : insto = off(9)
            ' Without the unique id test, samples stand for an answer: UID "0" is a device with no id (and no features).
            If disableUniqueIdTest AndAlso UID = "" Then UID = "0"
            If flagPendiente <> 0 Then
                ecg.agregaMarca(marcaPendiente)
                flagPendiente = 0
            End If
            Dim i As Integer = desde + 4
            For n As Integer = 1 To buffer(desde + 3)
                If i + 15 > hasta Then Exit For
                Dim valores(7) As Integer
                For c As Integer = 0 To 7
                    valores(c) = BitConverter.ToUInt16(buffer, i) : i += 2
                Next
                ecg.agregaMuestra(valores)
            Next
        End Sub

        ''' <summary>Builds the filter lists for the device's sample rate (tamaño: the engine's trace length, kept by the engine).</summary>
        Public Sub iniciaFiltros(Optional tamaño As ULong = 0)
            Dim fs As Double = pointsPerSecond
            Dim pb = Function(fc As Double) New ownControls.filtro(fc.ToString(Globalization.CultureInfo.InvariantCulture) & "Hz",
                ownControls.filtro.etapa.pasabajos(fc, fs, 0.5412), ownControls.filtro.etapa.pasabajos(fc, fs, 1.3066))
            Dim pa = Function(fc As Double) New ownControls.filtro(fc.ToString(Globalization.CultureInfo.InvariantCulture) & "Hz",
                ownControls.filtro.etapa.pasaaltos(fc, fs))
            Dim linea = Function(f As Double) New List(Of ownControls.filtro) From {
                New ownControls.filtro("ESTANDAR", ownControls.filtro.etapa.notch(f, fs, 10)),
                New ownControls.filtro("FUERTE", ownControls.filtro.etapa.notch(f, fs, 2.5), ownControls.filtro.etapa.notch(2 * f, fs, 5))}
            filtros = {New List(Of ownControls.filtro) From {pb(25), pb(35), pb(40), pb(100)},
                New List(Of ownControls.filtro) From {pa(0.05), pa(0.1), pa(0.5)}, linea(50), linea(60)}
        End Sub

        ''' <summary>The filter of the list with that name (any case), or Nothing.</summary>
        Public Function eligeFiltro(nombre As String, lista As List(Of ownControls.filtro)) As ownControls.filtro
            Return lista.FirstOrDefault(Function(f) String.Equals(f.nombre, nombre, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class
End Namespace
