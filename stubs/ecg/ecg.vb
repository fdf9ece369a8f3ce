' Stand-in for the outside library "ecg" (the ECG engine), written from its callers in 002_ECGPro
' (modComunicaciones, formEstudio, FormVerEstudio, FormMediciones, FormOpcionesECG, FormOpcionesMarcas,
' modPrinterPlus) and the device stand-in (equipos) that hands it the samples.
Imports System.Drawing.Drawing2D
Imports ownControls

Namespace ecg
    ''' <summary>A marker: sample index and description (the index's flag in ECGData/ECGRaw).</summary>
    Public Class marca
        Public nombre As String
        Public descripcion As String
        Public indice As ULong
        Public Sub New(nombre As String, descripcion As String, indice As ULong)
            Me.nombre = nombre : Me.descripcion = descripcion : Me.indice = indice
        End Sub
        Public Overrides Function ToString() As String
            Return nombre & "  " & descripcion
        End Function
    End Class

    ''' <summary>
    ''' The 12-lead record: 8 input channels (I, II, V1..V6) in ADC counts arrive through agregaMuestra;
    ''' ECGRaw keeps them in mV with the derived leads, ECGData the same after the filters.
    ''' </summary>
    Public Class ecg
        Public Enum modos
            modoVisual
        End Enum
        ''' <summary>Leads in drawing order; ST and AR are the beat and rhythm tracks (new-data pointers only).</summary>
        Public Enum derivaciones
            I
            II
            III
            aVR
            aVL
            aVF
            V1
            V2
            V3
            V4
            V5
            V6
            ST
            AR
        End Enum
        Public Enum mediciones_estados
            SIN_MEDICIONES = 0
            sinMediciones = 0
            CON_MEDICIONES = 1
            completa = 1
            FIN = 1
        End Enum
        Public Structure strMinMax
            Public min As Single
            Public max As Single
        End Structure
        Public Class strInfoEstudio
            Public idProduct, idVendor As Integer
            Public enabledFeatures1, enabledFeatures2, enabledFeatures3, enabledFeatures4 As Byte
            Public uniqueID As String = ""
        End Class
        Public Class flagsECG
            Public flagState As New List(Of Byte)
            Public flagDescriptor As New List(Of String)
        End Class
        Public Class datosECG
            ''' <summary>valores(lead)(index) in mV, leads as in derivaciones I..V6.</summary>
            Public valores()() As Single
            Public flags As New flagsECG
            Public Sub New(largo As Integer)
                ReDim valores(11)
                For d As Integer = 0 To 11 : valores(d) = New Single(largo - 1) {} : Next
            End Sub
        End Class

        Private Shared ReadOnly entradas() As Integer = {0, 1, 6, 7, 8, 9, 10, 11} ' input channel -> lead
        Private Shared ReadOnly nombres() As String = {"I", "II", "III", "aVR", "aVL", "aVF", "V1", "V2", "V3", "V4", "V5", "V6"}

        Public InputRange As strMinMax
        Public Resolucion As Single
        Public mVFondoEscala As Single
        Public pointsPerSecond As Integer
        Public ReadOnly Property maxLen As Integer
        Public CantidadPuntos As Integer
        Public ECGRaw, ECGData As datosECG
        Public infoEstudio As New strInfoEstudio
        Public workingOnLine As Boolean
        Public useAutooffset As Boolean
        Public beepQrsOn As Boolean
        Public filtros As New List(Of filtro)
        Public Velocidad As Single = 25
        ''' <summary>Amplitude in cm/mV.</summary>
        Public Amplitud As Single = 1
        Public Presentacion As String = "7x1"
        Public canalRitmoStr As String = "II"
        Public centroImpresion As ULong
        Public ReadOnly velocidades As New List(Of String) From {"12.5", "25", "50", "100"}
        Public ReadOnly amplitudes As New List(Of String) From {"0.5", "1", "2", "4"}
        Public ReadOnly presentaciones As New List(Of String) From {"3x1", "6x1", "7x1", "12x1", "6x2", "3x4"}

        Public medicionesEstado As mediciones_estados
        Public medicionesComienzo, medicionesFin, mediciones_inicioOndaP, mediciones_finOndaP, mediciones_inicioOndaQ,
            mediciones_puntoR, mediciones_puntoJ, mediciones_inicioOndaT, mediciones_finOndaT, mediciones_proximoPuntoR As UInt32

        Private nuevos(13) As Integer
        Private estadoFiltros(,,) As Double
        Private offset(7) As Double
        Private latidos As New List(Of Integer)
        ' QRS detector state
        Private integ, pico As Double, energias() As Double, enQRS As Boolean, inicioQRS, ultimoR As Integer

        Public Sub New(modo As modos, minimo As Integer, maximo As Integer, mVFondoEscala As Single, maxLen As Integer, pointsPerSecond As Integer)
            InputRange = New strMinMax With {.min = minimo, .max = maximo}
            Resolucion = maximo - minimo
            Me.mVFondoEscala = mVFondoEscala
            _maxLen = maxLen
            Me.pointsPerSecond = pointsPerSecond
            Clear()
        End Sub

        ''' <summary>Samples at the start where the filters are still settling.</summary>
        Public ReadOnly Property puntosZonaInestable As Integer
            Get
                Return If(filtros.Count > 0 OrElse useAutooffset, pointsPerSecond \ 2, 0)
            End Get
        End Property

#Region "datos y filtros"
        Public Sub Clear()
            CantidadPuntos = 0
            ECGRaw = New datosECG(maxLen) : ECGData = New datosECG(maxLen)
            Array.Clear(nuevos, 0, nuevos.Length)
            infoEstudio = New strInfoEstudio
            mediciones_clear()
            reiniciaProceso(True)
        End Sub

        Public Sub clearECG(borraFiltros As Boolean)
            If borraFiltros Then filtros.Clear()
            Clear()
        End Sub

        ''' <summary>Marks lead d (or the ST/AR track) as drawn up to the newest sample.</summary>
        Public Sub clearNewData(d As derivaciones)
            nuevos(d) = CantidadPuntos
        End Sub

        Public Sub reseteaFiltros()
            filtros.Clear()
            reiniciaProceso(False)
        End Sub

        ''' <summary>Adds a filter (its second-order stages) applied to every incoming sample; nombre is the label shown.</summary>
        Public Sub agregaFiltro(etapas() As filtro.etapa, nombre As String)
            filtros.Add(New filtro(nombre, If(etapas, New filtro.etapa() {})))
            reiniciaProceso(False)
        End Sub

        ' Zeroes the filter states and, with detector, the QRS detector and its beats.
        Private Sub reiniciaProceso(detector As Boolean)
            Dim n As Integer = 0
            For Each f As filtro In filtros : n = Math.Max(n, f.etapas.Length) : Next
            ReDim estadoFiltros(Math.Max(0, filtros.Count - 1), Math.Max(0, n - 1), 15)
            Array.Clear(offset, 0, 8)
            If Not detector Then Exit Sub
            latidos.Clear()
            integ = 0 : pico = 0 : enQRS = False : ultimoR = -pointsPerSecond
            energias = New Double(Math.Max(1, pointsPerSecond * 8 \ 100) - 1) {}
        End Sub

        ''' <summary>One sample of the 8 input channels (I, II, V1..V6) in ADC counts.</summary>
        Public Sub agregaMuestra(valores() As Integer)
            If CantidadPuntos >= maxLen Then Exit Sub
            Dim centro As Double = (InputRange.min + InputRange.max) / 2
            Dim mVporCuenta As Double = mVFondoEscala / If(Resolucion > 0, Resolucion, 4095)
            Dim n As Integer = CantidadPuntos
            For c As Integer = 0 To 7
                ECGRaw.valores(entradas(c))(n) = CSng(((If(c < valores.Length, valores(c), centro)) - centro) * mVporCuenta)
            Next
            ECGRaw.flags.flagState.Add(0) : ECGRaw.flags.flagDescriptor.Add("")
            ECGData.flags.flagState.Add(0) : ECGData.flags.flagDescriptor.Add("")
            procesa(n)
            CantidadPuntos += 1
            If detectaQRS(n) AndAlso beepQrsOn AndAlso workingOnLine Then Beep()
        End Sub

        ''' <summary>Adds a marker at the newest sample.</summary>
        Public Sub agregaMarca(descripcion As String)
            If CantidadPuntos = 0 Then Exit Sub
            For Each d As datosECG In {ECGRaw, ECGData}
                d.flags.flagState(CantidadPuntos - 1) = 1
                d.flags.flagDescriptor(CantidadPuntos - 1) = descripcion
            Next
        End Sub

        ' Filters sample n of the input channels from ECGRaw into ECGData and derives the limb leads of both.
        Private Sub procesa(n As Integer)
            For c As Integer = 0 To 7
                Dim d As Integer = entradas(c)
                Dim y As Double = ECGRaw.valores(d)(n)
                If useAutooffset Then
                    If n = 0 Then offset(c) = y Else offset(c) += (y - offset(c)) / (2 * pointsPerSecond)
                    y -= offset(c)
                End If
                For f As Integer = 0 To filtros.Count - 1
                    For e As Integer = 0 To filtros(f).etapas.Length - 1
                        y = filtros(f).etapas(e).aplica(y, estadoFiltros(f, e, c * 2), estadoFiltros(f, e, c * 2 + 1))
                    Next
                Next
                ECGData.valores(d)(n) = CSng(y)
            Next
            For Each r As datosECG In {ECGRaw, ECGData}
                Dim v()() As Single = r.valores, i1 As Single = v(0)(n), i2 As Single = v(1)(n)
                v(2)(n) = i2 - i1
                v(3)(n) = -(i1 + i2) / 2
                v(4)(n) = i1 - i2 / 2
                v(5)(n) = i2 - i1 / 2
            Next
        End Sub

        ''' <summary>Filters the whole stored raw record again (after a filter or rhythm lead change).</summary>
        Public Sub fuerzaFiltrado()
            reiniciaProceso(True)
            For n As Integer = 0 To CantidadPuntos - 1
                procesa(n)
                detectaQRS(n)
            Next
        End Sub

        ' QRS detector on the rhythm lead: squared slope integrated over 80 ms against an adaptive threshold.
        ' Returns True when a beat (at its R peak) has just been added.
        Private Function detectaQRS(n As Integer) As Boolean
            Dim v() As Single = ECGData.valores(derivacion(canalRitmoStr, derivaciones.II))
            Dim k As Integer = Math.Max(1, pointsPerSecond \ 100), w As Integer = energias.Length
            Dim d As Double = If(n >= k, v(n) - v(n - k), 0)
            integ += d * d - energias(n Mod w)
            energias(n Mod w) = d * d
            pico = Math.Max(pico * Math.Exp(-1 / (1.5 * pointsPerSecond)), integ)
            If n < puntosZonaInestable Then Return False
            Dim umbral As Double = Math.Max(0.3 * pico, w * 0.0005)
            If Not enQRS Then
                If integ > umbral AndAlso n - ultimoR > pointsPerSecond * 0.15 Then enQRS = True : inicioQRS = n
                Return False
            End If
            If integ > umbral * 0.5 AndAlso n - inicioQRS < pointsPerSecond \ 4 Then Return False
            enQRS = False
            Dim a As Integer = Math.Max(0, inicioQRS - w), r As Integer = a
            For i As Integer = a To n
                If Math.Abs(v(i) - v(a)) > Math.Abs(v(r) - v(a)) Then r = i
            Next
            latidos.Add(r) : ultimoR = r
            Return True
        End Function

        ''' <summary>Heart rate (beats per minute) from the beats between two sample indexes, 0 if fewer than two.</summary>
        Private Function frecuencia(desde As Double, hasta As Double) As Integer
            Dim b As List(Of Integer) = latidos.FindAll(Function(x) x >= desde AndAlso x <= hasta)
            If b.Count < 2 Then Return 0
            Return CInt(60.0 * pointsPerSecond * (b.Count - 1) / (b(b.Count - 1) - b(0)))
        End Function
#End Region

#Region "presentacion"
        ' Lead index for a name ("II", "avR", "V" = V1), or porDefecto.
        Private Function derivacion(nombre As String, porDefecto As Integer) As Integer
            Dim s As String = If(nombre, "").Trim.ToUpper
            If s = "V" Then Return derivaciones.V1
            Dim i As Integer = Array.FindIndex(nombres, Function(x) x.ToUpper = s)
            Return If(i < 0, porDefecto, i)
        End Function

        ''' <summary>The layout (rows x columns of leads, -1 empty) of a presentation or of a single lead name.
        ''' Columns are consecutive stretches of time.</summary>
        Private Function disposicion(p As String) As Integer(,)
            Select Case If(p, "").Trim.ToLower
                Case "3x1" : Return {{0}, {1}, {2}}
                Case "6x1" : Return {{0}, {1}, {2}, {3}, {4}, {5}}
                Case "7x1" : Return {{0}, {1}, {2}, {3}, {4}, {5}, {6}}
                Case "12x1" : Return {{0}, {1}, {2}, {3}, {4}, {5}, {6}, {7}, {8}, {9}, {10}, {11}}
                Case "6x2" : Return {{0, 6}, {1, 7}, {2, 8}, {3, 9}, {4, 10}, {5, 11}}
                Case "3x4" : Return {{0, 3, 6, 9}, {1, 4, 7, 10}, {2, 5, 8, 11}}
            End Select
            Return {{derivacion(p, derivaciones.II)}}
        End Function

        Public Sub configuraFilasColumnas(c As canvas, presentacion As String)
            Dim l(,) As Integer = disposicion(presentacion)
            c.cantidadFilas = CByte(l.GetLength(0))
            c.cantidadColumnas = CByte(l.GetLength(1))
        End Sub

        Private Function fuente(mm As Single, escala As Single) As Font
            Return New Font(FontFamily.GenericSansSerif, mm * escala, FontStyle.Bold, GraphicsUnit.World)
        End Function

        ' Lead names in each cell and, with calibra, the 1 mV calibration pulse in the left margin of each row.
        Private Sub titulos(g As Graphics, area As RectangleF, mmX As Single, mmY As Single, l(,) As Integer, calibra As Boolean, col As Color)
            Dim rh As Single = area.Height / l.GetLength(0), cw As Single = area.Width / l.GetLength(1)
            Using f As Font = fuente(2.5!, mmY), b As New SolidBrush(col), p As New Pen(col, If(mmX < 2, 0.2!, 1))
                For r As Integer = 0 To l.GetLength(0) - 1
                    For c As Integer = 0 To l.GetLength(1) - 1
                        If l(r, c) >= 0 Then g.DrawString(nombres(l(r, c)), f, b, area.X + c * cw + mmX, area.Y + r * rh + mmY * 0.5!)
                    Next
                    If calibra AndAlso area.X >= 5.5! * mmX Then
                        Dim y0 As Single = area.Y + (r + 0.5!) * rh, y1 As Single = y0 - Amplitud * 10 * mmY, x0 As Single = area.X - 5.5! * mmX
                        g.DrawLines(p, {New PointF(x0, y0), New PointF(x0 + mmX, y0), New PointF(x0 + mmX, y1), New PointF(x0 + 4 * mmX, y1),
                                        New PointF(x0 + 4 * mmX, y0), New PointF(x0 + 5 * mmX, y0)})
                    End If
                Next
            End Using
        End Sub

        ' The curves of layout l between samples desde..hasta (only lead solo when >= 0) in area, with inicio at
        ' area.X, ptsMm samples per mm, mmX/mmY drawing units per mm; beat ticks when pLat is given.
        Private Sub trazos(g As Graphics, area As RectangleF, mmX As Single, mmY As Single, inicio As Double, ptsMm As Double,
                           l(,) As Integer, desde As Integer, hasta As Integer, solo As Integer, p As Pen, pLat As Pen)
            If ptsMm <= 0 Then Exit Sub
            Dim rh As Single = area.Height / l.GetLength(0), cw As Single = area.Width / l.GetLength(1)
            Dim cubeta As Double = ptsMm / mmX * If(mmX < 2, 0.1, 1) ' samples per output step (1 px, 0.1 mm)
            For r As Integer = 0 To l.GetLength(0) - 1
                For c As Integer = 0 To l.GetLength(1) - 1
                    Dim d As Integer = l(r, c)
                    If d < 0 OrElse (solo >= 0 AndAlso d <> solo) Then Continue For
                    Dim i0 As Integer = CInt(Math.Max(Math.Max(desde, 0), Math.Ceiling(inicio + c * cw / mmX * ptsMm)))
                    Dim i1 As Integer = CInt(Math.Min(Math.Min(hasta, CantidadPuntos - 1), Math.Floor(inicio + (c + 1) * cw / mmX * ptsMm)))
                    If i1 <= i0 Then Continue For
                    Dim y0 As Single = area.Y + (r + 0.5!) * rh, esc As Single = Amplitud * 10 * mmY
                    Dim v() As Single = ECGData.valores(d), pts As New List(Of PointF)
                    Dim xDe As Func(Of Integer, Single) = Function(i) CSng(area.X + (i - inicio) / ptsMm * mmX)
                    If cubeta < 2 Then
                        For i As Integer = i0 To i1 : pts.Add(New PointF(xDe(i), y0 - v(i) * esc)) : Next
                    Else
                        Dim i As Integer = i0
                        While i <= i1
                            Dim fin As Integer = Math.Min(i1, CInt(i + cubeta) - 1), mn As Integer = i, mx As Integer = i
                            For j As Integer = i To fin
                                If v(j) < v(mn) Then mn = j
                                If v(j) > v(mx) Then mx = j
                            Next
                            pts.Add(New PointF(xDe(Math.Min(mn, mx)), y0 - v(Math.Min(mn, mx)) * esc))
                            pts.Add(New PointF(xDe(Math.Max(mn, mx)), y0 - v(Math.Max(mn, mx)) * esc))
                            i = fin + 1
                        End While
                    End If
                    If pts.Count > 1 Then g.DrawLines(p, pts.ToArray)
                    If pLat IsNot Nothing Then
                        For Each b As Integer In latidos
                            If b >= i0 AndAlso b <= i1 Then g.DrawLine(pLat, xDe(b), area.Y + r * rh + mmY, xDe(b), area.Y + r * rh + 3 * mmY)
                        Next
                    End If
                Next
            Next
        End Sub

        ' Markers between inicio and the right of area: dashed line and description.
        Private Sub dibujaMarcas(g As Graphics, area As RectangleF, mmX As Single, mmY As Single, inicio As Double, ptsMm As Double, col As Color)
            Dim fin As Double = inicio + area.Width / mmX * ptsMm
            Using f As Font = fuente(2.5!, mmY), p As New Pen(col, If(mmX < 2, 0.2!, 1)) With {.DashStyle = DashStyle.Dash}, b As New SolidBrush(col)
                For i As Integer = CInt(Math.Max(0, Math.Ceiling(inicio))) To CInt(Math.Min(CantidadPuntos - 1, fin))
                    If ECGData.flags.flagState(i) = 0 Then Continue For
                    Dim x As Single = CSng(area.X + (i - inicio) / ptsMm * mmX)
                    g.DrawLine(p, x, area.Top, x, area.Bottom)
                    g.DrawString(ECGData.flags.flagDescriptor(i), f, b, x + mmX * 0.5!, area.Bottom - 4 * mmY)
                Next
            End Using
        End Sub

        ' The heart rate of the beats between desde and hasta in the top right corner of area.
        Private Sub dibujaFC(g As Graphics, area As RectangleF, mmX As Single, mmY As Single, desde As Double, hasta As Double, col As Color, fondo As Color)
            Using f As Font = fuente(2.5!, mmY), b As New SolidBrush(col)
                Dim t As String = "FC: " & frecuencia(desde, hasta) & " lpm", s As SizeF = g.MeasureString(t, f)
                Dim r As New RectangleF(area.Right - s.Width - mmX, area.Top + mmY * 0.5!, s.Width, s.Height)
                If fondo <> Color.Transparent Then Using bf As New SolidBrush(fondo) : g.FillRectangle(bf, r) : End Using
                g.DrawString(t, f, b, r.Location)
            End Using
        End Sub

        Public Sub dibujaTitulosECG(c As canvas, presentacion As String, calibracion As Boolean)
            Using g As Graphics = c.graficos()
                titulos(g, c.areaDibujo, c.escalaX, c.escalaY, disposicion(presentacion), calibracion, c.colorTextos)
            End Using
            c.Invalidate()
        End Sub

        ''' <summary>Draws the window the canvas shows (from c.indiceInicial) for every lead of the presentation.</summary>
        Public Sub drawECG(c As canvas, presentacion As String, latidosOn As Boolean, marcas As Boolean)
            c.puntosPorSegundo = pointsPerSecond : c.puntosCurva = CantidadPuntos
            Using g As Graphics = c.graficos(), p As New Pen(c.colorDibujoDefault, c.AnchoLinea), pl As New Pen(c.colorTextos)
                trazos(g, c.areaDibujo, c.escalaX, c.escalaY, c.indiceInicial, c.inputPointsPerMm, disposicion(presentacion), 0, CantidadPuntos - 1, -1, p, If(latidosOn, pl, Nothing))
                If marcas Then dibujaMarcas(g, c.areaDibujo, c.escalaX, c.escalaY, c.indiceInicial, c.inputPointsPerMm, c.colorReglas)
                If latidosOn Then dibujaFC(g, c.areaDibujo, c.escalaX, c.escalaY, c.indiceInicial, c.indiceDeX(c.areaDibujo.Right), c.colorTextos, c.colorFondo)
            End Using
            c.Invalidate()
        End Sub

        ''' <summary>While recording: draws the samples of lead d not drawn yet (see clearNewData), page by page.</summary>
        Public Sub drawECG(c As canvas, d As derivaciones, presentacion As String, latidosOn As Boolean, marcas As Boolean)
            Dim ultimo As Integer = CantidadPuntos - 1, ancho As Double = Math.Floor(c.anchoRegionInputPoints())
            If ultimo < 0 OrElse ancho < 1 Then Exit Sub
            Dim l(,) As Integer = disposicion(presentacion)
            c.puntosPorSegundo = pointsPerSecond : c.puntosCurva = CantidadPuntos
            If ultimo < c.indiceInicial OrElse ultimo >= c.indiceInicial + ancho Then
                c.indiceInicial = Math.Floor(ultimo / ancho) * ancho
                c.clear(True)
                dibujaTitulosECG(c, presentacion, True)
            End If
            Dim desde As Integer = CInt(Math.Max(nuevos(d) - 1, c.indiceInicial))
            Using g As Graphics = c.graficos(), p As New Pen(c.colorDibujoDefault, c.AnchoLinea), pl As New Pen(c.colorTextos)
                trazos(g, c.areaDibujo, c.escalaX, c.escalaY, c.indiceInicial, c.inputPointsPerMm, l, desde, ultimo, d, p, If(latidosOn, pl, Nothing))
                If marcas AndAlso d = derivaciones.I Then
                    Dim x As Single = c.xDeIndice(desde)
                    dibujaMarcas(g, New RectangleF(x, 0, c.xDeIndice(ultimo + 1) - x, c.areaDibujo.Height), c.escalaX, c.escalaY, desde, c.inputPointsPerMm, c.colorReglas)
                End If
                If latidosOn AndAlso d = derivaciones.I Then dibujaFC(g, c.areaDibujo, c.escalaX, c.escalaY, ultimo - 5 * pointsPerSecond, ultimo, c.colorTextos, c.colorFondo)
            End Using
            c.Invalidate()
        End Sub
#End Region

#Region "marcas"
        Public Sub marcasToList(lista As List(Of marca))
            lista.Clear()
            For i As Integer = 0 To CantidadPuntos - 1
                If ECGData.flags.flagState(i) <> 0 Then
                    lista.Add(New marca(CStr(lista.Count + 1) & " (" & TimeSpan.FromSeconds(i / pointsPerSecond).ToString("mm\:ss\.f") & ")", ECGData.flags.flagDescriptor(i), CULng(i)))
                End If
            Next
        End Sub

        ''' <summary>Fills a list control's items with the markers.</summary>
        Public Sub marcasToArray(lista As ListBox)
            Dim m As New List(Of marca)
            marcasToList(m)
            lista.Items.Clear()
            For Each x As marca In m : lista.Items.Add(x) : Next
        End Sub
#End Region

#Region "mediciones"
        Public Sub mediciones_clear()
            medicionesEstado = mediciones_estados.SIN_MEDICIONES
            medicionesComienzo = 0 : medicionesFin = 0 : mediciones_inicioOndaP = 0 : mediciones_finOndaP = 0
            mediciones_inicioOndaQ = 0 : mediciones_puntoR = 0 : mediciones_puntoJ = 0
            mediciones_inicioOndaT = 0 : mediciones_finOndaT = 0 : mediciones_proximoPuntoR = 0
        End Sub

        Private Function puntos() As UInt32()
            Return {mediciones_inicioOndaP, mediciones_finOndaP, mediciones_inicioOndaQ, mediciones_puntoR, mediciones_puntoJ, mediciones_inicioOndaT, mediciones_finOndaT, mediciones_proximoPuntoR}
        End Function
        Private Shared ReadOnly etiquetas() As String = {"P", "P'", "Q", "R", "J", "T", "T'", "R'"}

        ''' <summary>Intervals (ms), amplitudes (mV, from the PR baseline) and rate from the marked sample indexes;
        ''' points left at 0 were skipped.</summary>
        Public Function mediciones_getStrings(canal As String) As List(Of String)
            Dim s As New List(Of String), v() As Single = ECGData.valores(derivacion(canal, derivaciones.II))
            Dim ms As Func(Of UInt32, UInt32, Double) = Function(a, b) If(a > 0 AndAlso b > a, (CDbl(b) - a) * 1000 / pointsPerSecond, 0)
            Dim mV As Func(Of UInt32, Single) = Function(i) If(i < CantidadPuntos, v(CInt(i)), 0)
            Dim base As Single = If(mediciones_inicioOndaQ > 0, mV(mediciones_inicioOndaQ), mV(mediciones_inicioOndaP))
            Dim p As Double = ms(mediciones_inicioOndaP, mediciones_finOndaP), pr As Double = ms(mediciones_inicioOndaP, mediciones_inicioOndaQ)
            Dim qrs As Double = ms(mediciones_inicioOndaQ, mediciones_puntoJ), t As Double = ms(mediciones_inicioOndaT, mediciones_finOndaT)
            Dim qt As Double = ms(mediciones_inicioOndaQ, mediciones_finOndaT), rr As Double = ms(mediciones_puntoR, mediciones_proximoPuntoR)
            If p > 0 Then
                Dim pico As Single = 0
                For i As UInt32 = mediciones_inicioOndaP To Math.Min(mediciones_finOndaP, CantidadPuntos - 1)
                    If Math.Abs(mV(i) - base) > Math.Abs(pico) Then pico = mV(i) - base
                Next
                s.Add("P: " & Format(p, "0") & " ms, " & Format(pico, "0.00") & " mV")
            End If
            If pr > 0 Then s.Add("PR: " & Format(pr, "0") & " ms")
            If qrs > 0 Then s.Add("QRS: " & Format(qrs, "0") & " ms")
            If mediciones_puntoR > 0 Then s.Add("R: " & Format(mV(mediciones_puntoR) - base, "0.00") & " mV")
            If mediciones_puntoJ > 0 Then s.Add("ST: " & Format(mV(mediciones_puntoJ) - base, "0.00") & " mV")
            If t > 0 Then s.Add("T: " & Format(t, "0") & " ms")
            If qt > 0 Then s.Add("QT: " & Format(qt, "0") & " ms")
            If qt > 0 AndAlso rr > 0 Then s.Add("QTc: " & Format(qt / Math.Sqrt(rr / 1000), "0") & " ms")
            If rr > 0 Then s.Add("RR: " & Format(rr, "0") & " ms") : s.Add("FC: " & Format(60000 / rr, "0") & " lpm")
            Return s
        End Function

        Public Function mediciones_getString(canal As String) As String
            Return String.Join(vbCrLf, mediciones_getStrings(canal))
        End Function

        ' The complex medicionesComienzo..medicionesFin of the lead stretched over area, its height filling
        ' fraccion of it, with the marked points; with reglas the vertical lines and the interval dimensions.
        Private Function complejo(g As Graphics, area As RectangleF, mmX As Single, mmY As Single, canal As String, fraccion As Single,
                                  conTitulo As Boolean, reglas As Boolean, cTrazo As Color, cPuntos As Color, cTexto As Color) As List(Of canvas.cota)
            Dim cotas As New List(Of canvas.cota)
            If medicionesFin < medicionesComienzo Then Dim t As UInt32 = medicionesFin : medicionesFin = medicionesComienzo : medicionesComienzo = t
            Dim n0 As Integer = CInt(medicionesComienzo), n1 As Integer = CInt(Math.Min(medicionesFin, CantidadPuntos - 1))
            If n1 <= n0 Then Return cotas
            Dim d As Integer = derivacion(canal, derivaciones.II), v() As Single = ECGData.valores(d)
            Dim mn As Single = v(n0), mx As Single = v(n0)
            For i As Integer = n0 To n1 : mn = Math.Min(mn, v(i)) : mx = Math.Max(mx, v(i)) : Next
            Dim esc As Single = fraccion * area.Height / Math.Max(mx - mn, 0.1!), y0 As Single = area.Y + area.Height * 0.4! + (mx + mn) / 2 * esc
            Dim xDe As Func(Of Double, Single) = Function(i) CSng(area.X + (i - n0) * area.Width / (n1 - n0))
            Dim pts(n1 - n0) As PointF
            For i As Integer = n0 To n1 : pts(i - n0) = New PointF(xDe(i), y0 - v(i) * esc) : Next
            Dim ancho As Single = If(mmX < 2, 0.25!, 1.5!)
            Using p As New Pen(cTrazo, ancho), pp As New Pen(cPuntos, ancho / 2) With {.DashStyle = DashStyle.Dash}, bp As New SolidBrush(cPuntos),
                  f As Font = fuente(2.5!, mmY), bt As New SolidBrush(cTexto)
                g.DrawLines(p, pts)
                If conTitulo Then g.DrawString(nombres(d), f, bt, area.X + mmX, area.Y + mmY)
                Dim pu() As UInt32 = puntos()
                For k As Integer = 0 To pu.Length - 1
                    If pu(k) = 0 OrElse pu(k) >= CantidadPuntos Then Continue For
                    Dim x As Single = xDe(pu(k)), y As Single = y0 - v(CInt(pu(k))) * esc
                    If reglas Then g.DrawLine(pp, x, area.Top, x, area.Bottom)
                    g.FillEllipse(bp, x - mmX, y - mmY, 2 * mmX, 2 * mmY)
                    g.DrawString(etiquetas(k), f, bp, x + mmX * 0.5!, y - 4 * mmY)
                Next
            End Using
            If reglas Then
                Dim par = Sub(a As UInt32, b As UInt32, y As Single, txt As String)
                              If a > 0 AndAlso b > a Then cotas.Add(New canvas.cota(a, b, y, txt & " " & Format((CDbl(b) - a) * 1000 / pointsPerSecond, "0") & " ms"))
                          End Sub
                par(mediciones_inicioOndaP, mediciones_inicioOndaQ, 0.7!, "PR")
                par(mediciones_inicioOndaQ, mediciones_puntoJ, 0.78!, "QRS")
                par(mediciones_inicioOndaQ, mediciones_finOndaT, 0.86!, "QT")
                par(mediciones_puntoR, mediciones_proximoPuntoR, 0.94!, "RR")
            End If
            Return cotas
        End Function

        ''' <summary>Shows on the canvas the complex being measured, zoomed to its width, with the marked points.</summary>
        Public Sub mediciones_draw(c As canvas, canal As String, fraccion As Single, conTitulo As Boolean, reglas As Boolean)
            If medicionesFin = medicionesComienzo Then Exit Sub
            c.cantidadFilas = 1 : c.cantidadColumnas = 1 : c.leftMargin_mm = 0
            c.indiceInicial = Math.Min(medicionesComienzo, medicionesFin)
            c.inputPointsPerMm = CSng(Math.Abs(CDbl(medicionesFin) - medicionesComienzo) / (c.areaDibujo.Width / c.escalaX))
            c.puntosPorSegundo = pointsPerSecond : c.puntosCurva = CantidadPuntos
            c.clear(True)
            c.cotas.Clear()
            Using g As Graphics = c.graficos()
                c.cotas.AddRange(complejo(g, c.areaDibujo, c.escalaX, c.escalaY, canal, fraccion, conTitulo, reglas, c.colorDibujoDefault, c.colorCotas, c.colorTextos))
            End Using
            c.Invalidate()
        End Sub

        ''' <summary>Adds to the print list the measured complex and, with textos, the measurement texts (below it
        ''' in portrait, beside it in landscape).</summary>
        Public Sub mediciones_print(s As List(Of printer.printableObject), r As printer.printerRectangle, c As canvas, canal As String,
                                    fondo As Boolean, colorFondo As Color, colorRejilla As Color, vertical As Boolean, textos As Boolean, reglas As Boolean)
            s.Add(New printer.printerDrawing(r,
                Sub(g As Graphics, b As RectangleF)
                    Dim curva As RectangleF = If(Not textos, b, If(vertical, New RectangleF(b.X, b.Y, b.Width, b.Height / 2), New RectangleF(b.X, b.Y, b.Width * 0.6!, b.Height)))
                    If fondo Then c.dibujaRejillas(g, curva, 1, 1, colorFondo, colorRejilla, colorRejilla)
                    Using f As Font = fuente(2.5!, 1), pc As New Pen(c.colorCotas, 0.2!), bc As New SolidBrush(c.colorCotas)
                        For Each k As canvas.cota In complejo(g, curva, 1, 1, canal, 0.6!, True, reglas, c.colorDibujoDefault, c.colorCotas, c.colorTextos)
                            Dim n0 As Double = Math.Min(medicionesComienzo, medicionesFin), w As Double = Math.Abs(CDbl(medicionesFin) - medicionesComienzo)
                            canvas.dibujaCota(g, CSng(curva.X + (k.X1 - n0) * curva.Width / w), CSng(curva.X + (k.X2 - n0) * curva.Width / w), curva.Y + k.Y * curva.Height, k.texto, pc, f, bc)
                        Next
                        If textos Then ' in columns of as many 4.5 mm lines as fit
                            Dim zona As RectangleF = If(vertical, RectangleF.FromLTRB(b.X, curva.Bottom + 3, b.Right, b.Bottom), RectangleF.FromLTRB(curva.Right + 3, b.Y, b.Right, b.Bottom))
                            Dim porColumna As Integer = Math.Max(1, CInt(Math.Floor(zona.Height / 4.5!))), t As List(Of String) = mediciones_getStrings(canal)
                            Using bt As New SolidBrush(Color.Black), ft As Font = New Font(FontFamily.GenericSansSerif, 3.2!, GraphicsUnit.World)
                                For k As Integer = 0 To t.Count - 1
                                    g.DrawString(t(k), ft, bt, zona.X + (k \ porColumna) * 45, zona.Y + (k Mod porColumna) * 4.5!)
                                Next
                            End Using
                        End If
                    End Using
                End Sub))
        End Sub
#End Region

#Region "impresion"
        ''' <summary>Adds to the print list the presentation at paper speed and amplitude, centred on sample centro.</summary>
        Public Sub printECG(s As List(Of printer.printableObject), r As printer.printerRectangle, c As canvas, presentacion As String,
                            rejilla As Boolean, conTitulos As Boolean, centro As ULong)
            s.Add(New printer.printerDrawing(r,
                Sub(g As Graphics, b As RectangleF)
                    Dim area As New RectangleF(b.X + 6, b.Y, b.Width - 6, b.Height)
                    Dim ptsMm As Double = pointsPerSecond / Velocidad, n As Double = area.Width * ptsMm
                    Dim inicio As Double = Math.Max(0, Math.Min(centro - n / 2, CantidadPuntos - n))
                    Dim l(,) As Integer = disposicion(presentacion)
                    If rejilla Then c.dibujaRejillas(g, b, 1, 1)
                    If conTitulos Then titulos(g, area, 1, 1, l, True, c.colorTextos)
                    Using p As New Pen(c.colorDibujoDefault, 0.2!)
                        trazos(g, area, 1, 1, inicio, ptsMm, l, 0, CantidadPuntos - 1, -1, p, Nothing)
                    End Using
                    dibujaMarcas(g, area, 1, 1, inicio, ptsMm, c.colorReglas)
                    dibujaFC(g, area, 1, 1, inicio, inicio + n, c.colorTextos, Color.Transparent)
                End Sub))
        End Sub
#End Region

#Region "archivo"
        Private Const FIRMA As String = "ECGPRO1"

        ''' <summary>Writes the record (raw input channels, markers, measurements, display settings and infoEstudio).</summary>
        Public Function saveToFile(archivo As String, formato As fileWork.tagging.fileFormat) As Boolean
            Try
                Using w As New IO.BinaryWriter(IO.File.Create(archivo))
                    w.Write(FIRMA) : w.Write(pointsPerSecond) : w.Write(CantidadPuntos)
                    For c As Integer = 0 To 7
                        Dim v() As Single = ECGRaw.valores(entradas(c))
                        For i As Integer = 0 To CantidadPuntos - 1 : w.Write(v(i)) : Next
                    Next
                    Dim m As New List(Of marca)
                    marcasToList(m)
                    w.Write(m.Count)
                    For Each x As marca In m : w.Write(CInt(x.indice)) : w.Write(If(x.descripcion, "")) : Next
                    w.Write(CInt(medicionesEstado)) : w.Write(medicionesComienzo) : w.Write(medicionesFin)
                    For Each p As UInt32 In puntos() : w.Write(p) : Next
                    With infoEstudio
                        w.Write(.idProduct) : w.Write(.idVendor) : w.Write(.enabledFeatures1) : w.Write(.enabledFeatures2)
                        w.Write(.enabledFeatures3) : w.Write(.enabledFeatures4) : w.Write(If(.uniqueID, ""))
                    End With
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Reads a record written by saveToFile and filters it with the current filters.</summary>
        Public Function readFromFile(archivo As String) As Boolean
            Try
                Using rd As New IO.BinaryReader(IO.File.OpenRead(archivo))
                    If rd.ReadString() <> FIRMA Then Return False
                    Dim pps As Integer = rd.ReadInt32(), n As Integer = rd.ReadInt32()
                    Dim raw As New datosECG(maxLen), dat As New datosECG(maxLen)
                    For c As Integer = 0 To 7
                        Dim v() As Single = raw.valores(entradas(c))
                        For i As Integer = 0 To n - 1
                            Dim x As Single = rd.ReadSingle()
                            If i < maxLen Then v(i) = x
                        Next
                    Next
                    n = Math.Min(n, maxLen)
                    For Each d As datosECG In {raw, dat}
                        d.flags.flagState.AddRange(New Byte(n - 1) {}) : d.flags.flagDescriptor.AddRange(Enumerable.Repeat("", n))
                    Next
                    For k As Integer = 1 To rd.ReadInt32()
                        Dim i As Integer = rd.ReadInt32(), t As String = rd.ReadString()
                        If i < n Then raw.flags.flagState(i) = 1 : dat.flags.flagState(i) = 1 : raw.flags.flagDescriptor(i) = t : dat.flags.flagDescriptor(i) = t
                    Next
                    medicionesEstado = CType(rd.ReadInt32(), mediciones_estados)
                    medicionesComienzo = rd.ReadUInt32() : medicionesFin = rd.ReadUInt32()
                    mediciones_inicioOndaP = rd.ReadUInt32() : mediciones_finOndaP = rd.ReadUInt32() : mediciones_inicioOndaQ = rd.ReadUInt32()
                    mediciones_puntoR = rd.ReadUInt32() : mediciones_puntoJ = rd.ReadUInt32() : mediciones_inicioOndaT = rd.ReadUInt32()
                    mediciones_finOndaT = rd.ReadUInt32() : mediciones_proximoPuntoR = rd.ReadUInt32()
                    infoEstudio = New strInfoEstudio With {.idProduct = rd.ReadInt32(), .idVendor = rd.ReadInt32(), .enabledFeatures1 = rd.ReadByte(),
                        .enabledFeatures2 = rd.ReadByte(), .enabledFeatures3 = rd.ReadByte(), .enabledFeatures4 = rd.ReadByte(), .uniqueID = rd.ReadString()}
                    pointsPerSecond = pps : ECGRaw = raw : ECGData = dat : CantidadPuntos = n
                End Using
                fuerzaFiltrado()
                For d As Integer = 0 To nuevos.Length - 1 : nuevos(d) = CantidadPuntos : Next
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region
    End Class
End Namespace
