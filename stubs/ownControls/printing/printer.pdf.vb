' Stand-in for the outside library ownControls (its print engine), written from its callers in
' 002_ECGPro/src/modPrinterPlus.vb: imprimirPDF writes the same laid-out pages to a PDF file through
' PDFsharp (text as PDF text; the free drawings, the ECG traces, as 300 dpi images).
Imports System.Drawing
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace ownControls

    Partial Public Class printer

        Const DPI_DIBUJOS As Integer = 300

        ''' <summary>Writes the report to a PDF file; pages of tamañoMm, turned when landscape is set.</summary>
        Public Shared Sub imprimirPDF(objetos As printableObject(), tamañoMm As SizeF, archivo As String)
            Dim w As Single = tamañoMm.Width, h As Single = tamañoMm.Height
            If _landscape = (w < h) Then w = tamañoMm.Height : h = tamañoMm.Width
            Dim paginas As List(Of pagina) = New maquetador(New SizeF(w, h)).maquetar(objetos)
            Dim imagenes As New Dictionary(Of Image, XImage)
            Using doc As New PdfDocument
                For Each p As pagina In paginas
                    Dim pg As PdfPage = doc.AddPage()
                    pg.Width = XUnit.FromMillimeter(w) : pg.Height = XUnit.FromMillimeter(h)
                    Using xg As XGraphics = XGraphics.FromPdfPage(pg)
                        xg.ScaleTransform(72 / 25.4) ' draw in mm
                        pintarPdf(xg, p, imagenes)
                    End Using
                Next
                doc.Save(archivo)
            End Using
        End Sub

        Private Shared ReadOnly xFuentes As New Dictionary(Of String, XFont)
        Private Shared _medidor As XGraphics

        ''' <summary>The font of f, in the given size, as PDFsharp has it (it measures the text for the layout too).</summary>
        Friend Shared Function xFuente(f As Font, tamaño As Double) As XFont
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New resolvedorFuentes
            Dim nombre As String = If(f.OriginalFontName, f.Name)
            Dim clave As String = nombre & "|" & tamaño & "|" & CInt(f.Style)
            If Not xFuentes.ContainsKey(clave) Then xFuentes(clave) = New XFont(nombre, tamaño, CType(CInt(f.Style) And 3, XFontStyleEx))
            Return xFuentes(clave)
        End Function

        ''' <summary>Measures in points.</summary>
        Friend Shared ReadOnly Property medidor As XGraphics
            Get
                If _medidor Is Nothing Then _medidor = XGraphics.CreateMeasureContext(New XSize(1000, 1000), XGraphicsUnit.Point, XPageDirection.Downwards, New PdfSharp.Events.RenderEvents)
                Return _medidor
            End Get
        End Property

        Private Shared Function xImagen(i As Image) As XImage
            Dim ms As New MemoryStream
            i.Save(ms, Imaging.ImageFormat.Png)
            ms.Position = 0
            Return XImage.FromStream(ms)
        End Function

        Private Shared Sub pintarPdf(xg As XGraphics, p As pagina, imagenes As Dictionary(Of Image, XImage))
            For Each t As trazo In p.trazos
                Dim a As RectangleF = t.area
                Dim c As XColor = XColor.FromArgb(t.color.ToArgb)
                Select Case t.tipo
                    Case tipos.texto
                        Dim f As XFont = xFuente(t.font, t.font.SizeInPoints * 25.4 / 72) ' the page is in mm
                        Dim fmt As XStringFormat = If(t.align = StringAlignment.Center, XStringFormats.TopCenter, If(t.align = StringAlignment.Far, XStringFormats.TopRight, XStringFormats.TopLeft))
                        xg.DrawString(t.texto, f, New XSolidBrush(c), New XRect(a.X, a.Y, a.Width, a.Height), fmt)
                    Case tipos.borde
                        xg.DrawRectangle(New XPen(c, t.ancho), a.X, a.Y, a.Width, a.Height)
                    Case tipos.relleno
                        xg.DrawRectangle(New XSolidBrush(c), a.X, a.Y, a.Width, a.Height)
                    Case tipos.linea
                        xg.DrawLine(New XPen(c, t.ancho), a.Left, a.Top, a.Right, a.Bottom)
                    Case tipos.imagen
                        If Not imagenes.ContainsKey(t.imagen) Then imagenes(t.imagen) = xImagen(t.imagen)
                        xg.DrawImage(imagenes(t.imagen), a.X, a.Y, a.Width, a.Height)
                    Case tipos.dibujo
                        ' Drawn on a transparent bitmap 3 mm larger on each side, for labels just outside.
                        Dim b As RectangleF = RectangleF.Inflate(a, 3, 3)
                        Using bmp As New Bitmap(CInt(b.Width / 25.4 * DPI_DIBUJOS), CInt(b.Height / 25.4 * DPI_DIBUJOS))
                            bmp.SetResolution(DPI_DIBUJOS, DPI_DIBUJOS)
                            Using g As Graphics = Graphics.FromImage(bmp)
                                enMilimetros(g)
                                g.TranslateTransform(-b.X, -b.Y)
                                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                                g.TextRenderingHint = Text.TextRenderingHint.AntiAlias
                                t.dibujo(g, a)
                            End Using
                            xg.DrawImage(xImagen(bmp), b.X, b.Y, b.Width, b.Height)
                        End Using
                End Select
            Next
        End Sub

        ''' <summary>
        ''' PDFsharp finds no fonts by itself on Linux: any family is mapped to a TrueType file of the
        ''' system (Liberation or DejaVu on Debian; Arial, Lucida Console, Times on Windows), monospace
        ''' and serif families to such files, everything else to a sans-serif one.
        ''' </summary>
        Private Class resolvedorFuentes
            Implements IFontResolver

            ReadOnly archivos As New List(Of String)

            Sub New()
                For Each d As String In {"/usr/share/fonts", "/usr/local/share/fonts", Environment.GetFolderPath(Environment.SpecialFolder.Fonts)}
                    If d <> "" AndAlso Directory.Exists(d) Then archivos.AddRange(Directory.GetFiles(d, "*.ttf", SearchOption.AllDirectories))
                Next
                archivos.Sort()
            End Sub

            Private Function buscar(bases As String(), sufijos As String()) As String
                For Each b As String In bases
                    For Each s As String In sufijos
                        Dim a As String = archivos.Find(Function(x) Path.GetFileNameWithoutExtension(x).Equals(b & s, StringComparison.OrdinalIgnoreCase))
                        If a IsNot Nothing Then Return a
                    Next
                Next
                Return Nothing
            End Function

            Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
                Dim f As String = familyName.ToLowerInvariant
                Dim bases As String() = {"LiberationSans", "DejaVuSans", "arial"}
                If f.Contains("mono") OrElse f.Contains("console") OrElse f.Contains("courier") Then
                    bases = {"LiberationMono", "DejaVuSansMono", "lucon", "cour"}
                ElseIf f.Contains("times") OrElse (f.Contains("serif") AndAlso Not f.Contains("sans")) Then
                    bases = {"LiberationSerif", "DejaVuSerif", "times"}
                End If
                Dim sufijos As String() = {"-Regular", ""}
                If bold AndAlso italic Then
                    sufijos = {"-BoldItalic", "-BoldOblique", "bi"}
                ElseIf bold Then
                    sufijos = {"-Bold", "bd"}
                ElseIf italic Then
                    sufijos = {"-Italic", "-Oblique", "i"}
                End If
                Dim a As String = buscar(bases, sufijos)
                If a IsNot Nothing Then Return New FontResolverInfo(a)
                ' No file of that style: PDFsharp makes the regular face bold or italic.
                a = If(buscar(bases, {"-Regular", ""}), buscar({"LiberationSans", "DejaVuSans", "arial"}, {"-Regular", ""}))
                If a Is Nothing AndAlso archivos.Count > 0 Then a = archivos(0)
                If a Is Nothing Then Return Nothing
                Return New FontResolverInfo(a, bold, italic)
            End Function

            Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
                Return File.ReadAllBytes(faceName)
            End Function
        End Class

    End Class

End Namespace
