' Stand-in for the outside library "ownControls" (control canvas), written from its callers in 002_ECGPro
' (formEstudio, FormVerEstudio, FormMediciones, their designers) and the ecg engine stand-in that draws on it.
' ECG paper: a bitmap with the grid (fondo) onto which the engine draws; rulers, dimension lines (cotas),
' the cursor line and the navigation window of the rhythm strip are handled here.
Imports System.Drawing.Drawing2D

Namespace ownControls
    Public Class canvas
        Inherits Control

        Public Enum mis_coloresPredefinidos
            NONE
            personalizado
            BLACK
            BLUE
            RED_ON_BLACK
            GREEN_ON_BLACK
            REALRED
            REALGREEN
            estilo_ponly_rojo
            estilo_ponly_verde
            estilo_ponly_amarillo
            estilo_rplus_rojo
            estilo_rplus_verde
            estilo_rplus_amarillo
        End Enum
        Public Enum modosDibujo
            estandar
            canvas
        End Enum
        Public Enum modosHorizontal
            proporcional
            scroleable
        End Enum
        Public Enum modosVertical
            proporcional
            scroleable
        End Enum
        Public Enum modosRejilla
            estandar
            grid
        End Enum

        ''' <summary>A vertical ruler: X is the sample index, Y the pixel row where it was placed.</summary>
        Public Class ruler
            Public Enum tipos
                NONE
                TIEMPO_
                X_VALUE
            End Enum
            Public X As Single
            Public Y As Single
        End Class

        ''' <summary>A dimension line between sample indexes X1 and X2 at Y (fraction of the height), with its text.</summary>
        Public Class cota
            Public X1, X2, Y As Single
            Public texto As String
            Public Sub New(x1 As Single, x2 As Single, y As Single, texto As String)
                Me.X1 = x1 : Me.X2 = x2 : Me.Y = y : Me.texto = texto
            End Sub
        End Class

        Public Event navegaCurva(ByVal newStartIndex As UInt32)
        Public Event retornaIndiceCurva(ByVal index As UInt32)
        Public Event rulerAdded(ByRef r As ruler, ByRef add As Boolean)

#Region "propiedades"
        Public AnchoLinea As Byte = 1
        Public cantidadFilas As Byte = 1
        Public cantidadColumnas As Byte = 1
        Public cantidadRejillasHorizontales As Byte = 3
        Public cantidadRejillasVerticales As Byte = 4
        Public cantidadSubrejillasHorizontales As Byte = 5
        Public cantidadSubrejillasVerticales As Byte = 5
        Public tamañoRejillasHorizontales As Short = 5
        Public tamañoRejillasVerticales As Short = 5
        Public colorFondo As Color = Color.White
        Public colorRejillas As Color = Color.FromArgb(240, 140, 140)
        Public colorSubrejillas As Color = Color.FromArgb(250, 215, 215)
        Public colorFondoNavegacion As Color = Color.FromArgb(220, 235, 255)
        Public colorRejillasNavegacion As Color = Color.FromArgb(120, 150, 230)
        Public colorSubrejillasNavegacion As Color = Color.FromArgb(190, 205, 245)
        Public colorDibujoDefault As Color = Color.Black
        Public colorTextos As Color = Color.Black
        Public colorReglas As Color = Color.Blue
        Public colorCotas As Color = Color.Red
        Public modoDibujo As modosDibujo
        Public modoHorizontal As modosHorizontal
        Public modoVertical As modosVertical
        Public modoRejillas As modosRejilla
        Public SmoothingMode As SmoothingMode = SmoothingMode.AntiAlias
        ''' <summary>Screen resolution; 0 takes 96 dpi. ppmmX/ppmmY, when not 0, win over ppiX/ppiY.</summary>
        Public ppiX, ppiY, ppmmX, ppmmY As Single
        ''' <summary>Input samples per millimetre of paper (sample rate / paper speed).</summary>
        Public inputPointsPerMm As Single
        Public leftMargin_mm As Single
        Public navegar As Boolean
        Public usaNavegacion As Boolean
        Public forceIntoRegion As Boolean
        Public obtenerIndice As Boolean
        Public showRuler As ruler.tipos = ruler.tipos.NONE
        Public showAllRulers As Boolean
        Public customRulerDraw As Boolean
        Public muestraValoresCursor As Boolean
        Public singleCurveMode As Boolean
        ''' <summary>Sample index at the centre of the navigation window.</summary>
        Public centroRegionNavegacion As Single
        Public rulers As New List(Of ruler)
        Public cotas As New List(Of cota)
        ''' <summary>Sample index shown at the left edge of the drawing area (set by navigation and the engine).</summary>
        Public indiceInicial As Double
        ''' <summary>Sample rate of the curve drawn, set by the engine; used for the time read-out.</summary>
        Public puntosPorSegundo As Single = 500
        ''' <summary>Samples in the curve drawn, set by the engine; clicks past its end return no index.</summary>
        Public puntosCurva As Double = Double.MaxValue

        Private _anchoNav As Single, _factorNav As Single, _refNav As canvas
        Private _colores As mis_coloresPredefinidos = mis_coloresPredefinidos.NONE
        Private imagen, fondo, fondoNav As Bitmap
        Private cursorX As Integer = -1

        ''' <summary>Width of the navigation window as a fraction of this canvas' drawing width.</summary>
        Public Property anchoRegionNavegacion As Single
            Get
                If _refNav Is Nothing OrElse anchoDibujoMm() <= 0 Then Return _anchoNav
                Return _factorNav * _refNav.anchoDibujoMm() / anchoDibujoMm()
            End Get
            Set(value As Single)
                _anchoNav = value : _refNav = Nothing
            End Set
        End Property

        Public Property coloresPredefinidos As mis_coloresPredefinidos
            Get
                Return _colores
            End Get
            Set(value As mis_coloresPredefinidos)
                _colores = value
                Dim negro As Boolean = True, tinte As Color = Color.Gray
                Select Case value
                    Case mis_coloresPredefinidos.BLACK : tinte = Color.FromArgb(64, 64, 64)
                    Case mis_coloresPredefinidos.RED_ON_BLACK, mis_coloresPredefinidos.estilo_ponly_rojo : tinte = Color.FromArgb(110, 0, 0)
                    Case mis_coloresPredefinidos.GREEN_ON_BLACK, mis_coloresPredefinidos.estilo_ponly_verde : tinte = Color.FromArgb(0, 100, 0)
                    Case mis_coloresPredefinidos.estilo_ponly_amarillo : tinte = Color.FromArgb(100, 100, 0)
                    Case mis_coloresPredefinidos.BLUE : negro = False : paleta(Color.Navy, Color.FromArgb(0, 0, 192), Color.FromArgb(0, 0, 64), Color.White)
                    Case mis_coloresPredefinidos.REALRED, mis_coloresPredefinidos.estilo_rplus_rojo : negro = False : paleta(Color.White, Color.FromArgb(240, 120, 120), Color.FromArgb(250, 210, 210), Color.Black)
                    Case mis_coloresPredefinidos.REALGREEN, mis_coloresPredefinidos.estilo_rplus_verde : negro = False : paleta(Color.FromArgb(245, 255, 245), Color.FromArgb(100, 190, 100), Color.FromArgb(200, 235, 200), Color.Black)
                    Case mis_coloresPredefinidos.estilo_rplus_amarillo : negro = False : paleta(Color.FromArgb(255, 255, 225), Color.FromArgb(190, 170, 60), Color.FromArgb(235, 225, 170), Color.Black)
                    Case Else : Return
                End Select
                If negro Then paleta(Color.Black, tinte, Color.FromArgb(tinte.R \ 3, tinte.G \ 3, tinte.B \ 3), Color.White)
            End Set
        End Property

        Private Sub paleta(f As Color, r As Color, s As Color, trazo As Color)
            colorFondo = f : colorRejillas = r : colorSubrejillas = s : colorDibujoDefault = trazo : colorTextos = trazo
            BackColor = f
            Dim oscuro As Boolean = f.GetBrightness < 0.5
            colorFondoNavegacion = If(oscuro, Color.FromArgb(70, 0, 0), Color.FromArgb(220, 235, 255))
            colorRejillasNavegacion = If(oscuro, Color.FromArgb(170, 0, 0), Color.FromArgb(120, 150, 230))
            colorSubrejillasNavegacion = If(oscuro, Color.FromArgb(110, 0, 0), Color.FromArgb(190, 205, 245))
            colorReglas = If(oscuro, Color.Yellow, Color.Blue)
            colorCotas = If(oscuro, Color.Cyan, Color.Red)
        End Sub
#End Region

#Region "escalas"
        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>Pixels per millimetre actually used.</summary>
        Public ReadOnly Property escalaX As Single
            Get
                Return If(ppmmX > 0, ppmmX, If(ppiX > 0, ppiX, 96) / 25.4!)
            End Get
        End Property
        Public ReadOnly Property escalaY As Single
            Get
                Return If(ppmmY > 0, ppmmY, If(ppiY > 0, ppiY, 96) / 25.4!)
            End Get
        End Property
        ''' <summary>The area right of the left margin where curves are drawn, in pixels.</summary>
        Public ReadOnly Property areaDibujo As RectangleF
            Get
                Dim m As Single = Math.Min(leftMargin_mm * escalaX, Math.Max(0, ClientSize.Width - 1))
                Return New RectangleF(m, 0, ClientSize.Width - m, ClientSize.Height)
            End Get
        End Property
        Private Function anchoDibujoMm() As Single
            Return areaDibujo.Width / escalaX
        End Function
        ''' <summary>How many input samples fit across the drawing area.</summary>
        Public Function anchoRegionInputPoints() As Single
            Return anchoDibujoMm() * inputPointsPerMm
        End Function
        Public Function xDeIndice(indice As Double) As Single
            If inputPointsPerMm <= 0 Then Return areaDibujo.X
            Return CSng(areaDibujo.X + (indice - indiceInicial) / inputPointsPerMm * escalaX)
        End Function
        Public Function indiceDeX(x As Single) As Double
            Return indiceInicial + (x - areaDibujo.X) / escalaX * inputPointsPerMm
        End Function

        ''' <summary>The navigation window shows on this canvas the span the other canvas shows; factor is this
        ''' canvas' paper speed over the other's (12.5 / 25 = 0.5).</summary>
        Public Sub calculaAnchoRegionNavegacion(factor As Single, otro As canvas)
            _factorNav = factor : _refNav = otro
        End Sub

        ''' <summary>Centres the main canvas on a sample index (kept past the unstable zone and inside the record)
        ''' and places the rhythm canvas so the navigation window around it is visible.</summary>
        Public Shared Sub acomodaGraficosNavegacion(principal As canvas, ritmo As canvas, centro As Double, cantidad As Double, zonaInestable As Double)
            Dim w As Double = principal.anchoRegionInputPoints()
            Dim c As Double = Math.Max(Math.Min(centro, cantidad - w / 2), zonaInestable + w / 2)
            principal.indiceInicial = c - w / 2
            ritmo.centroRegionNavegacion = CSng(c)
            Dim wr As Double = ritmo.anchoRegionInputPoints()
            ritmo.indiceInicial = Math.Max(0, Math.Min(c - wr / 2, cantidad - wr))
        End Sub
#End Region

#Region "fondo y dibujo"
        Public Sub Init(modo As Integer)
            crearFondo()
            clear(True)
        End Sub

        ''' <summary>Draws the paper (background, 1 mm and 5 mm lines) on g over area; mmX/mmY are units per mm.</summary>
        Public Sub dibujaRejillas(g As Graphics, area As RectangleF, mmX As Single, mmY As Single, Optional fondoCol As Color = Nothing, Optional rej As Color = Nothing, Optional subr As Color = Nothing)
            If fondoCol.IsEmpty Then fondoCol = colorFondo : rej = colorRejillas : subr = colorSubrejillas
            Using b As New SolidBrush(fondoCol) : g.FillRectangle(b, area) : End Using
            Dim grueso As Single = If(mmX < 2, 0.15!, 1), fino As Single = If(mmX < 2, 0.05!, 1)
            For pasada As Integer = 0 To 1
                Dim col As Color = If(pasada = 0, subr, rej)
                Dim dx As Single = Math.Max(1, tamañoRejillasHorizontales) * mmX, dy As Single = Math.Max(1, tamañoRejillasVerticales) * mmY
                If pasada = 0 Then dx /= Math.Max(1, CInt(cantidadSubrejillasHorizontales)) : dy /= Math.Max(1, CInt(cantidadSubrejillasVerticales))
                If dx < 2 AndAlso mmX >= 2 Then Continue For
                Using p As New Pen(col, If(pasada = 0, fino, grueso))
                    Dim x As Single = area.Left
                    While x <= area.Right : g.DrawLine(p, x, area.Top, x, area.Bottom) : x += dx : End While
                    Dim y As Single = area.Top
                    While y <= area.Bottom : g.DrawLine(p, area.Left, y, area.Right, y) : y += dy : End While
                End Using
            Next
        End Sub

        Public Sub crearFondo()
            Dim w As Integer = Math.Max(1, ClientSize.Width), h As Integer = Math.Max(1, ClientSize.Height)
            fondo = New Bitmap(w, h) : fondoNav = New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(fondo)
                dibujaRejillas(g, New RectangleF(0, 0, w, h), escalaX, escalaY)
            End Using
            Using g As Graphics = Graphics.FromImage(fondoNav)
                dibujaRejillas(g, New RectangleF(0, 0, w, h), escalaX, escalaY, colorFondoNavegacion, colorRejillasNavegacion, colorSubrejillasNavegacion)
            End Using
        End Sub

        ''' <summary>Erases the drawing: the paper (with grid when conRejilla) and, on a navigable strip, the window.</summary>
        Public Sub clear(conRejilla As Boolean)
            If fondo Is Nothing OrElse fondo.Size <> ClientSize Then crearFondo()
            imagen = New Bitmap(fondo.Width, fondo.Height)
            Using g As Graphics = Graphics.FromImage(imagen)
                If conRejilla Then g.DrawImageUnscaled(fondo, 0, 0) Else g.Clear(colorFondo)
                If usaNavegacion AndAlso navegar AndAlso inputPointsPerMm > 0 Then
                    Dim mitad As Double = anchoRegionNavegacion * anchoRegionInputPoints() / 2
                    Dim x1 As Single = xDeIndice(centroRegionNavegacion - mitad), x2 As Single = xDeIndice(centroRegionNavegacion + mitad)
                    Dim r As New RectangleF(x1, 0, x2 - x1, imagen.Height)
                    g.DrawImage(fondoNav, r, r, GraphicsUnit.Pixel)
                End If
            End Using
            Invalidate()
        End Sub

        ''' <summary>Graphics on the drawing bitmap (the caller disposes it and then calls Invalidate).</summary>
        Public Function graficos() As Graphics
            If imagen Is Nothing OrElse imagen.Size <> ClientSize Then clear(True)
            Dim g As Graphics = Graphics.FromImage(imagen)
            g.SmoothingMode = SmoothingMode
            Return g
        End Function

        ''' <summary>Draws a dimension line between x1 and x2 at height y with its text centred above.</summary>
        Public Shared Sub dibujaCota(g As Graphics, x1 As Single, x2 As Single, y As Single, texto As String, p As Pen, f As Font, b As Brush)
            Dim punta As Single = f.Size / 2
            g.DrawLine(p, x1, y, x2, y)
            g.DrawLine(p, x1, y - punta, x1, y + punta) : g.DrawLine(p, x2, y - punta, x2, y + punta)
            Dim t As SizeF = g.MeasureString(texto, f)
            g.DrawString(texto, f, b, (x1 + x2 - t.Width) / 2, y - t.Height)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If imagen Is Nothing Then e.Graphics.Clear(colorFondo) Else e.Graphics.DrawImageUnscaled(imagen, 0, 0)
            Using p As New Pen(colorReglas) With {.DashStyle = DashStyle.Dash}, f As New Font("Arial", 8), b As New SolidBrush(colorReglas)
                If showAllRulers AndAlso Not customRulerDraw Then
                    For Each r As ruler In rulers
                        Dim x As Single = xDeIndice(r.X)
                        e.Graphics.DrawLine(p, x, 0, x, Height)
                    Next
                End If
                Using pc As New Pen(colorCotas), bc As New SolidBrush(colorCotas)
                    For Each c As cota In cotas
                        dibujaCota(e.Graphics, xDeIndice(c.X1), xDeIndice(c.X2), c.Y * Height, c.texto, pc, f, bc)
                    Next
                End Using
                If cursorX >= 0 AndAlso (showRuler <> ruler.tipos.NONE OrElse muestraValoresCursor) Then
                    e.Graphics.DrawLine(p, cursorX, 0, cursorX, Height)
                    Dim i As Double = indiceDeX(cursorX)
                    Dim t As String = If(showRuler = ruler.tipos.X_VALUE, CStr(CLng(i)), Format(i / puntosPorSegundo, "0.000") & " s")
                    e.Graphics.DrawString(t, f, b, cursorX + 2, 2)
                End If
            End Using
        End Sub
#End Region

#Region "raton"
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left OrElse inputPointsPerMm <= 0 Then Return
            Dim i As Double = Math.Max(0, indiceDeX(e.X))
            If usaNavegacion AndAlso navegar Then
                RaiseEvent navegaCurva(CUInt(i))
            ElseIf showRuler = ruler.tipos.X_VALUE Then
                Dim r As New ruler With {.X = CSng(Math.Round(i)), .Y = e.Y}
                Dim agregar As Boolean = True
                RaiseEvent rulerAdded(r, agregar)
                If agregar Then rulers.Add(r)
                Invalidate()
            ElseIf obtenerIndice AndAlso e.X >= areaDibujo.X AndAlso i < puntosCurva Then
                RaiseEvent retornaIndiceCurva(CUInt(i))
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left AndAlso usaNavegacion AndAlso navegar AndAlso inputPointsPerMm > 0 Then
                RaiseEvent navegaCurva(CUInt(Math.Max(0, indiceDeX(e.X))))
            ElseIf showRuler <> ruler.tipos.NONE OrElse muestraValoresCursor Then
                cursorX = e.X : Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            If cursorX >= 0 Then cursorX = -1 : Invalidate()
        End Sub
#End Region
    End Class
End Namespace
