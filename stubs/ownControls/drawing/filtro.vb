' Stand-in for the outside library "ownControls" (class filtro), written from its callers in 002_ECGPro
' (formEstudio.configuraFiltros, formOpcionesFiltro) and the device stand-in that builds the filter lists.
Namespace ownControls
    ''' <summary>One ECG filter: a name and a chain of second-order stages applied sample by sample.</summary>
    Public Class filtro
        Public nombre As String
        Public etapas() As etapa

        Public Sub New(nombre As String, ParamArray etapas() As etapa)
            Me.nombre = nombre
            Me.etapas = etapas
        End Sub

        ''' <summary>Biquad y = (b0 + b1 z^-1 + b2 z^-2) / (1 + a1 z^-1 + a2 z^-2) x, transposed direct form II.</summary>
        Public Class etapa
            Public b0, b1, b2, a1, a2 As Double
            Public Sub New(b0 As Double, b1 As Double, b2 As Double, a1 As Double, a2 As Double)
                Me.b0 = b0 : Me.b1 = b1 : Me.b2 = b2 : Me.a1 = a1 : Me.a2 = a2
            End Sub
            ''' <summary>Filters one sample; z1, z2 is the state kept by the caller for one channel.</summary>
            Public Function aplica(x As Double, ByRef z1 As Double, ByRef z2 As Double) As Double
                Dim y As Double = b0 * x + z1
                z1 = b1 * x - a1 * y + z2
                z2 = b2 * x - a2 * y
                Return y
            End Function
            ' Second-order stages (Butterworth-like with q = 0.7071) from cut frequency fc and sample rate fs.
            Private Shared Function rbj(fc As Double, fs As Double, q As Double, nb As Func(Of Double, Double, Double())) As etapa
                Dim w As Double = 2 * Math.PI * fc / fs, al As Double = Math.Sin(w) / (2 * q), a0 As Double = 1 + al
                Dim b() As Double = nb(Math.Cos(w), al)
                Return New etapa(b(0) / a0, b(1) / a0, b(2) / a0, -2 * Math.Cos(w) / a0, (1 - al) / a0)
            End Function
            Public Shared Function pasabajos(fc As Double, fs As Double, q As Double) As etapa
                Return rbj(fc, fs, q, Function(c, al) New Double() {(1 - c) / 2, 1 - c, (1 - c) / 2})
            End Function
            Public Shared Function pasaaltos(fc As Double, fs As Double) As etapa
                Return rbj(fc, fs, 0.7071, Function(c, al) New Double() {(1 + c) / 2, -(1 + c), (1 + c) / 2})
            End Function
            Public Shared Function notch(f0 As Double, fs As Double, q As Double) As etapa
                Return rbj(f0, fs, q, Function(c, al) New Double() {1, -2 * c, 1})
            End Function
        End Class
    End Class
End Namespace
