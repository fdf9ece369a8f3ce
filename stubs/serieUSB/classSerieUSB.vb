' Stand-in for the outside library "serieUSB" (the USB link to the ECG device), written from its callers:
' 002_ECGPro/src/modComunicaciones.vb and 001_App/src/App/SerialPortHost.vb. There is no USB here: the link
' and the device behind it (one ECGVET-01, vendor 1240, product 3841) are played in memory.
'
' Settings (environment variables):
'   ECG_DEVICE=absent     no device is plugged: Conectar answers False, Plugged never fires, Write fails.
'                         Changing it while connected plugs/unplugs the device (Plugged/Unplugged fire).
'   ECG_SAMPLES_FILE      the samples the device streams (default: muestras.txt beside this library).
'                         Plain text, one sample per line: 8 integer ADC counts (I, II, V1..V6; 0..4095,
'                         baseline ~2048) separated by spaces, commas, semicolons or tabs; an optional 9th
'                         number is the status word the device reports with it (bits 0-8: electrode RA, LA,
'                         LL, V1..V6 off; bit 9: insto). Empty lines and lines starting with # are skipped.
'                         The file is played in a loop, from its start again when the variable names another file.
'
' Packets (64-byte reports). Write(bytes): bytes(0) = report id 0, bytes(1) = command:
'   &H01 id request                       -> the device answers &H81
'   &H02 write features, bytes(2..5) = EnabledFeatures1..4 (stored in the device) -> the device answers &H82
'   &H03 continuous mode, bytes(2) = 0 stop / 1 stream samples
' worker.BufferIn after a Read: BufferIn(0) = report id 0, BufferIn(1) = answer:
'   &H81 device id: (2..5) EnabledFeatures1..4 stored in the device, (6..9) unique id (UInt32, little endian)
'   &H82 features written: (2..5) EnabledFeatures1..4 now stored in the device
'   &H83 samples: (2) status low byte, (3) status high byte (bits as in the samples file),
'        (4) n = number of samples (3), (5..) n samples x 8 channels x UInt16 little endian
' The device sends 500 samples per second, so one &H83 packet every 6 ms.
Imports System.IO

Namespace serieUSB
    Public Class classSerieUSB
        Public Event Read()
        Public Event Timeout()
        Public Event Plugged()
        Public Event Unplugged()
        Public Event Changed()

        Public Const VENDOR_ECGVET01 As Integer = 1240, PRODUCT_ECGVET01 As Integer = 3841
        Public Const MUESTRAS_POR_SEGUNDO As Integer = 500, MUESTRAS_POR_PAQUETE As Integer = 3

        ' The one device behind the link: it keeps its memory while the program runs (a device is not rebuilt).
        Private Shared features(3) As Byte
        Private Shared ReadOnly idUnico As UInteger = 20240117UI
        Private Shared modoCont As Boolean
        Private Shared muestras As List(Of Integer()), posMuestra As Integer, archivoMuestras As String

        Public ReadOnly worker As classWorker
        Private ReadOnly vendorID, productID As Integer
        Private WithEvents reloj As New System.Windows.Forms.Timer With {.Interval = 10}
        Private conectado, avisado, enTick As Boolean
        Private ReadOnly cola As New Queue(Of Byte())
        Private inicioStream As DateTime, paquetesEnviados As Long

        Public Sub New(vendorID As Integer, productID As Integer, tamañoIn As Integer, tamañoOut As Integer)
            Me.vendorID = vendorID : Me.productID = productID
            worker = New classWorker(Me, tamañoIn)
        End Sub

        ''' <summary>The device with our ids is plugged (and ECG_DEVICE is not "absent").</summary>
        Private Function presente() As Boolean
            Return Not String.Equals(Environment.GetEnvironmentVariable("ECG_DEVICE"), "absent", StringComparison.OrdinalIgnoreCase) _
                AndAlso vendorID = VENDOR_ECGVET01 AndAlso productID = PRODUCT_ECGVET01
        End Function

        ''' <summary>Opens the link and watches the device (handle: the window that owns it). Plugged follows on the UI thread.</summary>
        Public Function Conectar(handle As IntPtr) As Boolean
            conectado = presente()
            avisado = False
            cola.Clear()
            reloj.Start()
            Return conectado
        End Function

        Public Function Desconectar() As Boolean
            reloj.Stop()
            conectado = False
            avisado = False
            cola.Clear()
            worker.timeoutTime(0)
            Return True
        End Function

        Public Sub Kill()
            Desconectar()
            reloj.Dispose()
        End Sub

        Friend ReadOnly Property abierto As Boolean
            Get
                Return conectado
            End Get
        End Property

        ''' <summary>The device receives one packet (see the format at the top) and queues its answer.</summary>
        Friend Function recibe(bytes() As Byte) As Boolean
            If Not conectado OrElse Not presente() OrElse bytes Is Nothing OrElse bytes.Length < 2 Then Return False
            Select Case bytes(1)
                Case &H1
                    responde(&H81, features.Concat(BitConverter.GetBytes(idUnico)))
                Case &H2
                    For i As Integer = 0 To 3
                        features(i) = If(i + 2 < bytes.Length, bytes(i + 2), CByte(0))
                    Next
                    responde(&H82, features)
                Case &H3
                    modoCont = bytes.Length > 2 AndAlso bytes(2) <> 0
                    If modoCont Then inicioStream = Now : paquetesEnviados = 0
            End Select
            Return True
        End Function

        Private Sub responde(comando As Byte, datos As IEnumerable(Of Byte))
            Dim p(worker.BufferIn.Length - 1) As Byte
            p(1) = comando
            Dim i As Integer = 2
            For Each b As Byte In datos
                p(i) = b : i += 1
            Next
            cola.Enqueue(p)
        End Sub

        Private Shared Sub cargaMuestras()
            Dim f As String = Environment.GetEnvironmentVariable("ECG_SAMPLES_FILE")
            If String.IsNullOrEmpty(f) Then f = Path.Combine(Path.GetDirectoryName(GetType(classSerieUSB).Assembly.Location), "muestras.txt")
            muestras = New List(Of Integer()) : posMuestra = 0 : archivoMuestras = Environment.GetEnvironmentVariable("ECG_SAMPLES_FILE")
            For Each linea As String In File.ReadAllLines(f)
                If linea.Trim = "" OrElse linea.TrimStart.StartsWith("#") Then Continue For
                Dim v() As Integer = linea.Split(New Char() {" "c, ","c, ";"c, vbTab}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) CInt(s)).ToArray
                If v.Length < 8 Then Throw New InvalidDataException(f & ": a sample line needs 8 values: " & linea)
                muestras.Add(v)
            Next
            If muestras.Count = 0 Then Throw New InvalidDataException(f & " holds no samples")
        End Sub

        ''' <summary>Queues the sample packets due since continuous mode started (at most 1 s worth after a stall).</summary>
        Private Sub generaMuestras()
            If muestras Is Nothing OrElse archivoMuestras <> Environment.GetEnvironmentVariable("ECG_SAMPLES_FILE") Then cargaMuestras()
            Dim debidos As Long = CLng(Math.Floor(Now.Subtract(inicioStream).TotalSeconds * MUESTRAS_POR_SEGUNDO / MUESTRAS_POR_PAQUETE))
            If debidos - paquetesEnviados > MUESTRAS_POR_SEGUNDO \ MUESTRAS_POR_PAQUETE Then paquetesEnviados = debidos - MUESTRAS_POR_SEGUNDO \ MUESTRAS_POR_PAQUETE
            Do While paquetesEnviados < debidos
                Dim datos As New List(Of Byte), estado As Integer = 0
                For n As Integer = 1 To MUESTRAS_POR_PAQUETE
                    Dim m() As Integer = muestras(posMuestra)
                    posMuestra = (posMuestra + 1) Mod muestras.Count
                    If m.Length > 8 Then estado = estado Or m(8)
                    For c As Integer = 0 To 7
                        datos.AddRange(BitConverter.GetBytes(CUShort(Math.Max(0, Math.Min(4095, m(c))))))
                    Next
                Next
                datos.InsertRange(0, {CByte(estado And &HFF), CByte((estado >> 8) And &HFF), CByte(MUESTRAS_POR_PAQUETE)})
                responde(&H83, datos)
                paquetesEnviados += 1
            Loop
        End Sub

        ' Runs on the UI thread: plug changes, streaming, answers (one Read each) and the timeout.
        Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
            If enTick Then Exit Sub
            enTick = True
            Try
                Dim p As Boolean = presente()
                If p <> avisado Then
                    avisado = p : conectado = p
                    If Not p Then cola.Clear() : modoCont = False ' unplugged: the device loses power
                    RaiseEvent Changed()
                    If p Then RaiseEvent Plugged() Else RaiseEvent Unplugged()
                End If
                If conectado AndAlso modoCont Then generaMuestras()
                Do While conectado AndAlso cola.Count > 0
                    Array.Copy(cola.Dequeue, worker.BufferIn, worker.BufferIn.Length)
                    worker.ultimaLectura = Now
                    RaiseEvent Read()
                Loop
                If worker.esperaMs > 0 AndAlso Now.Subtract(worker.ultimaLectura).TotalMilliseconds > worker.esperaMs Then
                    worker.esperaMs = 0
                    RaiseEvent Timeout()
                End If
            Finally
                enTick = False
            End Try
        End Sub
    End Class

    ''' <summary>The link's reader/writer: the last packet read, writing, the read timeout.</summary>
    Public Class classWorker
        Private ReadOnly usb As classSerieUSB
        ''' <summary>The last packet read: report id in slot 0, then the 64 bytes of the report.</summary>
        Public BufferIn() As Byte
        Friend esperaMs As Integer, ultimaLectura As DateTime

        Friend Sub New(usb As classSerieUSB, tamañoIn As Integer)
            Me.usb = usb
            ReDim BufferIn(tamañoIn)
        End Sub

        ''' <summary>Sends one packet (bytes(0) = report id); False when no device is connected.</summary>
        Public Function Write(bytes() As Byte) As Boolean
            Return usb.recibe(bytes)
        End Function

        ''' <summary>Timeout fires once when ms pass with nothing read (each read restarts the count); 0 stops it.</summary>
        Public Sub timeoutTime(ms As Integer)
            esperaMs = ms
            ultimaLectura = Now
        End Sub

        ''' <summary>True while the link is open and reading.</summary>
        Public ReadOnly Property IsBusy As Boolean
            Get
                Return usb.abierto
            End Get
        End Property
    End Class
End Namespace
