' Stand-in for the outside library ownControls (its print engine), written from its callers in
' 002_ECGPro (modPrinterPlus, FormImpresion, FormConfigGeneral): the printer chosen in the print
' dialog, its orientation, and printing the laid-out pages through System.Drawing.Printing.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace ownControls

    Partial Public Class printer

        ''' <summary>The printer every report goes to; printerPlus (modImpresion.impresora) sets it up.</summary>
        Friend Shared settings As New PrinterSettings
        Friend Shared _landscape As Boolean

        Public Shared ReadOnly Property landscape As Boolean
            Get
                Return _landscape
            End Get
        End Property

        Public Shared Sub setLandscape(estado As ESTADOS_LANDSCAPE)
            If estado = ESTADOS_LANDSCAPE.LANDSCAPE Then _landscape = True
            If estado = ESTADOS_LANDSCAPE.PORTRAIT Then _landscape = False
        End Sub

        ''' <summary>Shows the print dialog with the given orientation; True when accepted.</summary>
        Public Shared Function showDialog(Optional estado As ESTADOS_LANDSCAPE = ESTADOS_LANDSCAPE.NO_ASSIGNED) As Boolean
            Return dialogo(estado, False, Nothing)
        End Function

        Friend Shared Function dialogo(estado As ESTADOS_LANDSCAPE, allowPrintToFile As Boolean, owner As IWin32Window) As Boolean
            setLandscape(estado)
            ' The dialog starts from the document's page settings and writes the choice back to them.
            Using doc As New PrintDocument With {.PrinterSettings = settings}, pd As New PrintDialog With {.Document = doc, .UseEXDialog = True, .AllowPrintToFile = allowPrintToFile}
                doc.DefaultPageSettings.Landscape = _landscape
                If pd.ShowDialog(owner) <> DialogResult.OK Then Return False
                ' Without a valid printer .NET cannot read page settings back (it throws).
                If settings.IsValid Then _landscape = doc.DefaultPageSettings.Landscape
            End Using
            Return True
        End Function

        ''' <summary>Lays the report out and prints it on the chosen printer (every caller passes preview False).</summary>
        Public Shared Sub imprimir(objetos As printableObject(), preview As Boolean)
            Dim tamaño As SizeF = tamañoA4()
            If settings.IsValid Then
                Dim ps As PageSettings = CType(settings.DefaultPageSettings.Clone, PageSettings)
                ps.Landscape = _landscape
                tamaño = New SizeF(ps.Bounds.Width * 0.254F, ps.Bounds.Height * 0.254F)
            End If
            Dim paginas As List(Of pagina) = New maquetador(tamaño).maquetar(objetos)
            Dim n As Integer = 0
            Using doc As New PrintDocument With {.PrinterSettings = settings, .DocumentName = Application.ProductName}
                AddHandler doc.BeginPrint, Sub() n = 0
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        enMilimetros(e.Graphics)
                        ' The graphics start at the printable area; the pages are laid out from the paper's corner.
                        e.Graphics.TranslateTransform(-e.PageSettings.HardMarginX * 0.254F, -e.PageSettings.HardMarginY * 0.254F)
                        pintar(e.Graphics, paginas(n))
                        n += 1
                        e.HasMorePages = n < paginas.Count
                    End Sub
                Try
                    doc.DefaultPageSettings.Landscape = _landscape
                    doc.Print()
                Catch ex As InvalidPrinterException
                    ' No printer (none installed or the chosen one is gone): say so and go on.
                    Console.Error.WriteLine("printer: " & ex.Message)
                    MessageBox.Show(ex.Message, doc.DocumentName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End Using
        End Sub

        Private Shared Function tamañoA4() As SizeF
            Return If(_landscape, New SizeF(297, 210), New SizeF(210, 297))
        End Function

        ''' <summary>
        ''' Sets g to draw in millimetres by a transform on device pixels. libgdiplus (Mono) ignores
        ''' PageUnit for the place of a string; a transform it follows, on Windows as well.
        ''' </summary>
        Friend Shared Sub enMilimetros(g As Graphics)
            g.PageUnit = GraphicsUnit.Pixel
            g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)
        End Sub

        ''' <summary>Draws one laid-out page on g, set up by enMilimetros.</summary>
        Friend Shared Sub pintar(g As Graphics, p As pagina)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.TextRenderingHint = Text.TextRenderingHint.AntiAlias
            For Each t As trazo In p.trazos
                Select Case t.tipo
                    Case tipos.texto
                        Dim x As Single = t.area.X
                        If t.align = StringAlignment.Center Then x += (t.area.Width - t.anchoTexto) / 2
                        If t.align = StringAlignment.Far Then x += t.area.Width - t.anchoTexto
                        ' The same font sized in world units, that is in mm.
                        Using b As New SolidBrush(t.color), f As New Font(t.font.FontFamily, t.font.SizeInPoints * 25.4F / 72, t.font.Style, GraphicsUnit.World)
                            g.DrawString(t.texto, f, b, x, t.area.Y, StringFormat.GenericTypographic)
                        End Using
                    Case tipos.borde
                        Using pen As New Pen(t.color, t.ancho)
                            g.DrawRectangle(pen, t.area.X, t.area.Y, t.area.Width, t.area.Height)
                        End Using
                    Case tipos.relleno
                        Using b As New SolidBrush(t.color)
                            g.FillRectangle(b, t.area)
                        End Using
                    Case tipos.linea
                        Using pen As New Pen(t.color, t.ancho)
                            g.DrawLine(pen, t.area.Left, t.area.Top, t.area.Right, t.area.Bottom)
                        End Using
                    Case tipos.imagen
                        g.DrawImage(t.imagen, t.area)
                    Case tipos.dibujo
                        Dim estado As Drawing2D.GraphicsState = g.Save()
                        t.dibujo(g, t.area)
                        g.Restore(estado)
                End Select
            Next
        End Sub

    End Class

End Namespace
