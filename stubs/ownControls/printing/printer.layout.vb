' Stand-in for the outside library ownControls (its print engine), written from its callers in
' 002_ECGPro/src/modPrinterPlus.vb: the layout. It walks the report list once and turns it into
' pages of simple drawings in millimetres, which printer.output.vb sends to paper or to a PDF.
Imports System.Drawing
Imports System.Collections.Generic

Namespace ownControls

    Partial Public Class printer

        Const MARGEN As Single = 10 ' page margins, mm
        Const PAD As Single = 1.5 ' space between a rectangle's border and its contents, mm
        Const SOMBRA As Single = 1 ' rectangle shadow, mm
        Const CELDA As Single = 0.5 ' space at each side of a table cell, mm
        Const PAGE_NUMBER As String = "<%PAGE_NUMBER%>"

        Friend Enum tipos
            texto
            borde
            relleno
            linea
            imagen
            dibujo
        End Enum

        ''' <summary>One drawing on a page, in mm. A text is one line, aligned by align in its area.</summary>
        Friend Class trazo
            Public tipo As tipos
            Public area As RectangleF
            Public color As Color = Color.Black
            Public ancho As Single = 0.2
            Public texto As String
            Public font As Font
            Public align As StringAlignment
            Public anchoTexto As Single ' measured width of the text, mm
            Public imagen As Image
            Public dibujo As Action(Of Graphics, RectangleF)
        End Class

        Friend Class pagina
            Public trazos As New List(Of trazo)
        End Class

        ''' <summary>Header or footer in force: content, height (0: its own), gap to the body and borders.</summary>
        Private Class zona
            Public contenido As printableObject
            Public alto As Single
            Public separacion As Single
            Public bordes As printerHeaderBorders
        End Class

        ''' <summary>Lays a report list out on pages of the given size in mm.</summary>
        Friend Class maquetador
            ReadOnly ancho, alto As Single
            Friend ReadOnly paginas As New List(Of pagina)
            Dim cur As pagina
            Dim inicioCuerpo As Integer ' drawings of the page before the body's (header and footer)
            Dim encabezado As New zona, pie As New zona
            Dim izq, der, arriba, abajo, cursorY, maxY As Single
            ReadOnly rects As New List(Of printerRectangle)

            Sub New(tamañoMm As SizeF)
                ancho = tamañoMm.Width : alto = tamañoMm.Height
                izq = MARGEN : der = ancho - MARGEN
            End Sub

            ''' <summary>Text sizes in mm, from the font files the PDF uses (printer.pdf.vb).</summary>
            Private Function anchoTexto(s As String, f As Font) As Single
                Return CSng(medidor.MeasureString(s, xFuente(f, f.SizeInPoints)).Width * 25.4 / 72)
            End Function

            Private Function altoLinea(f As Font) As Single
                Return CSng(xFuente(f, f.SizeInPoints).GetHeight() * 25.4 / 72)
            End Function

            Function maquetar(objetos As printableObject()) As List(Of pagina)
                For Each o As printableObject In objetos
                    poner(o)
                Next
                If cur Is Nothing Then empezarPagina()
                terminarPagina()
                Return paginas
            End Function

            Private Sub poner(o As printableObject)
                ' Header and footer settings apply from the next page that starts.
                If TypeOf o Is printerFooter Then
                    pie.contenido = CType(o, printerFooter).content : Return
                ElseIf TypeOf o Is printerHeader Then
                    encabezado.contenido = CType(o, printerHeader).content : Return
                ElseIf TypeOf o Is printerHeaderHeight Then
                    Dim h As printerHeaderHeight = CType(o, printerHeaderHeight)
                    Dim z As zona = If(TypeOf o Is printerFooterHeight, pie, encabezado)
                    z.alto = h.height : z.separacion = h.separation : Return
                ElseIf TypeOf o Is printerFooterBorders Then
                    pie.bordes = CType(o, printerHeaderBorders) : Return
                ElseIf TypeOf o Is printerHeaderBorders Then
                    encabezado.bordes = CType(o, printerHeaderBorders) : Return
                ElseIf TypeOf o Is printerCommand_HeaderClear Then
                    encabezado = New zona : Return
                ElseIf TypeOf o Is printerCommand_FooterClear Then
                    pie = New zona : Return
                End If

                If cur Is Nothing Then empezarPagina()

                If TypeOf o Is printerCommand_NewPage Then
                    If conCuerpo() Then nuevaPagina()
                ElseIf TypeOf o Is printerCommand_NewPageIfHeightLessThanMm Then
                    If abajo - cursorY < CType(o, printerCommand_NewPageIfHeightLessThanMm).mm AndAlso conCuerpo() Then nuevaPagina()
                ElseIf TypeOf o Is printerRectangleCommand Then
                    comando(CType(o, printerRectangleCommand))
                ElseIf TypeOf o Is printerRectangle Then
                    Dim r As printerRectangle = CType(o, printerRectangle)
                    dibujarRectangulo(r, r.area)
                    r.drawIfPageEnds = False
                    cursorY = Math.Max(cursorY, r.P2.Y) : maxY = Math.Max(maxY, r.P2.Y)
                ElseIf TypeOf o Is printerDrawing Then
                    Dim d As printerDrawing = CType(o, printerDrawing)
                    Dim b As RectangleF = d.rectangle.area
                    If b.Width > 0 AndAlso b.Height > 0 Then
                        cur.trazos.Add(New trazo With {.tipo = tipos.dibujo, .area = b, .dibujo = d.draw})
                        cursorY = Math.Max(cursorY, b.Bottom) : maxY = Math.Max(maxY, b.Bottom)
                    End If
                ElseIf TypeOf o Is printerTable Then
                    ponerTabla(CType(o, printerTable))
                ElseIf TypeOf o Is printerString Then
                    ' Line by line, so a long text goes on to the next page.
                    Dim s As printerString = CType(o, printerString)
                    Dim x As Single = izq, w As Single = der - izq, lh As Single = altoLinea(s.font)
                    If s.rectangle IsNot Nothing Then x = s.rectangle.P1.X + PAD : w = s.rectangle.P2.X - s.rectangle.P1.X - 2 * PAD
                    For Each l As String In lineas(s, w)
                        reservar(lh, s.rectangle)
                        ponerLinea(s, l, x, cursorY, w, paginas.Count)
                        avanzar(lh)
                    Next
                Else
                    Dim h As Single = medir(o, der - izq)
                    reservar(h, Nothing)
                    dibujar(o, izq, cursorY, der - izq, h, paginas.Count)
                    avanzar(h)
                End If
            End Sub

            ''' <summary>Breaks the page if h mm do not fit below the cursor (and the page holds something).</summary>
            Private Sub reservar(h As Single, r As printerRectangle)
                If r IsNot Nothing Then cursorY = Math.Max(cursorY, r.P1.Y + PAD)
                If cursorY + h > abajo AndAlso conCuerpo() Then
                    nuevaPagina()
                    If r IsNot Nothing Then cursorY = Math.Max(cursorY, r.P1.Y + PAD)
                End If
            End Sub

            Private Function conCuerpo() As Boolean
                Return cur.trazos.Count > inicioCuerpo
            End Function

            Private Sub avanzar(h As Single)
                cursorY += h : maxY = Math.Max(maxY, cursorY)
            End Sub

            Private Sub comando(c As printerRectangleCommand)
                Dim r As printerRectangle = c.rectangle
                If Not rects.Contains(r) Then rects.Add(r)
                If TypeOf c Is printerCommand_SetRectangleP1X_Perc Then
                    r.P1.X = izq + (der - izq) * c.value / 100
                ElseIf TypeOf c Is printerCommand_SetP2X_Perc Then
                    r.P2.X = izq + (der - izq) * c.value / 100
                ElseIf TypeOf c Is printerCommand_P2X_Move_mm Then
                    r.P2.X += c.value
                ElseIf TypeOf c Is printerCommand_P2Y_Move_mm Then
                    r.P2.Y += c.value
                ElseIf TypeOf c Is printerCommand_Move_mm Then
                    Dim m As SizeF = CType(c, printerCommand_Move_mm).offset
                    r.P1 += m : r.P2 += m
                ElseIf TypeOf c Is printerCommand_GetP1Y Then
                    r.condP1Y = CType(c, printerCommand_GetP1Y).condition
                    r.P1.Y = If(r.condP1Y = printerCommand_GetP1Y.conditions.pageEnds, cursorY, maxY)
                ElseIf TypeOf c Is printerCommand_GetP2Y Then
                    r.condP2Y = CType(c, printerCommand_GetP2Y).condition
                    Select Case r.condP2Y
                        Case printerCommand_GetP2Y.conditions.pageEnds : r.P2.Y = cursorY
                        Case printerCommand_GetP2Y.conditions.itemsHeight : r.P2.Y = maxY + PAD
                        Case Else : r.P2.Y = abajo
                    End Select
                ElseIf TypeOf c Is printerCommand_DrawRectangleIfPageEnds Then
                    r.drawIfPageEnds = True
                ElseIf TypeOf c Is printerCommand_SetCursorPosition Then
                    If CType(c, printerCommand_SetCursorPosition).position = printerCommand_SetCursorPosition.positions.BelowRectangle Then
                        cursorY = r.P2.Y
                    Else
                        cursorY = r.P1.Y + PAD
                    End If
                End If
            End Sub

            Private Sub dibujarRectangulo(r As printerRectangle, a As RectangleF)
                If a.Width <= 0 OrElse a.Height <= 0 Then Return
                If r.drawShadow Then
                    cur.trazos.Add(New trazo With {.tipo = tipos.relleno, .color = Color.Gray, .area = New RectangleF(a.Right, a.Top + SOMBRA, SOMBRA, a.Height)})
                    cur.trazos.Add(New trazo With {.tipo = tipos.relleno, .color = Color.Gray, .area = New RectangleF(a.Left + SOMBRA, a.Bottom, a.Width - SOMBRA, SOMBRA)})
                End If
                cur.trazos.Add(New trazo With {.tipo = tipos.borde, .area = a, .ancho = 0.3})
            End Sub

            Private Function altoZona(z As zona) As Single
                If z.contenido Is Nothing Then Return 0
                Return If(z.alto > 0, z.alto, medir(z.contenido, der - izq)) + z.separacion
            End Function

            Private Sub empezarPagina()
                cur = New pagina
                paginas.Add(cur)
                Dim n As Integer = paginas.Count
                arriba = MARGEN + altoZona(encabezado)
                abajo = alto - MARGEN - altoZona(pie)
                cursorY = arriba : maxY = arriba
                ' The header and footer are drawn first so the body is drawn over them.
                zonaDibujar(encabezado, MARGEN, arriba, n, True)
                zonaDibujar(pie, abajo, alto - MARGEN, n, False)
                inicioCuerpo = cur.trazos.Count
                ' Rectangles that go on take their Y from the new page.
                For Each r As printerRectangle In rects
                    If r.condP1Y >= 0 Then r.P1.Y = arriba
                    If r.condP2Y = printerCommand_GetP2Y.conditions.maxItemsHeight Then
                        r.P2.Y = abajo
                    ElseIf r.condP2Y >= 0 Then
                        r.P2.Y = arriba
                    End If
                Next
            End Sub

            Private Sub zonaDibujar(z As zona, y1 As Single, y2 As Single, n As Integer, esEncabezado As Boolean)
                If z.contenido Is Nothing Then Return
                Dim h As Single = y2 - y1 - z.separacion
                dibujar(z.contenido, izq, If(esEncabezado, y1, y1 + z.separacion), der - izq, h, n)
                If z.bordes Is Nothing OrElse Not z.bordes.visible Then Return
                Dim p As Pen = If(z.bordes.pen, Pens.Black)
                Dim ys As New List(Of Single)
                ' The border sits in the middle of the gap on the body's side, at the page edge otherwise.
                Dim lineaCuerpo As Single = If(esEncabezado, y2 - z.separacion / 2, y1 + z.separacion / 2)
                If (z.bordes.sides And printerHeaderBorders.borderSides.top) <> 0 Then ys.Add(If(esEncabezado, y1, lineaCuerpo))
                If (z.bordes.sides And printerHeaderBorders.borderSides.bottom) <> 0 Then ys.Add(If(esEncabezado, lineaCuerpo, y2))
                For Each y As Single In ys
                    cur.trazos.Add(New trazo With {.tipo = tipos.linea, .area = RectangleF.FromLTRB(izq, y, der, y), .color = p.Color, .ancho = Math.Max(0.2F, p.Width * 0.2F)})
                Next
            End Sub

            Private Sub terminarPagina()
                For Each r As printerRectangle In rects
                    If r.drawIfPageEnds Then dibujarRectangulo(r, RectangleF.FromLTRB(r.P1.X, r.P1.Y, r.P2.X, abajo))
                Next
            End Sub

            Private Sub nuevaPagina()
                terminarPagina()
                empezarPagina()
            End Sub

            ' ---- Measuring and drawing strings, images and tables in a box ----

            Private Function lineas(s As printerString, w As Single) As List(Of String)
                Dim res As New List(Of String)
                For Each parrafo As String In If(s.text, "").Replace(vbCrLf, vbLf).Split(CChar(vbLf))
                    Dim linea As String = Nothing
                    For Each palabra As String In parrafo.Split(" "c)
                        If linea Is Nothing Then linea = palabra : Continue For
                        Dim prueba As String = linea & " " & palabra
                        If linea.Trim <> "" AndAlso anchoTexto(prueba, s.font) > w Then
                            res.Add(linea) : linea = palabra
                        Else
                            linea = prueba
                        End If
                    Next
                    res.Add(linea)
                Next
                Return res
            End Function

            Private Function medir(o As printableObject, w As Single) As Single
                If TypeOf o Is printerString Then
                    Dim s As printerString = CType(o, printerString)
                    Return lineas(s, w).Count * altoLinea(s.font)
                ElseIf TypeOf o Is printerImage Then
                    Dim i As Image = CType(o, printerImage).image
                    Return If(i Is Nothing OrElse i.Width = 0, 0, w * i.Height / i.Width)
                ElseIf TypeOf o Is printerTable Then
                    Dim t As printerTable = CType(o, printerTable)
                    Dim h As Single = altoEncabezados(t, w)
                    For Each f As printerTable.printerTableRow In t.rows
                        h += altoFila(f.cells, w / t.columns.Length)
                    Next
                    Return h
                End If
                Return 0
            End Function

            Private Function altoFila(celdas As printableObject(), colW As Single) As Single
                Dim h As Single = 0
                For Each c As printableObject In celdas
                    If c IsNot Nothing Then h = Math.Max(h, medir(c, colW - 2 * CELDA))
                Next
                Return h
            End Function

            Private Function encabezados(t As printerTable) As printableObject()
                Dim res(t.columns.Length - 1) As printableObject
                For i As Integer = 0 To res.Length - 1
                    res(i) = t.columns(i).header
                Next
                Return res
            End Function

            Private Function altoEncabezados(t As printerTable, w As Single) As Single
                If t.columns.Length = 0 Then Return 0
                Return altoFila(encabezados(t), w / t.columns.Length)
            End Function

            ''' <summary>One line of s at (x, y) in the width w, aligned as s says.</summary>
            Private Sub ponerLinea(s As printerString, l As String, x As Single, y As Single, w As Single, n As Integer)
                l = l.Replace(PAGE_NUMBER, n.ToString)
                If l.Trim = "" Then Return
                Dim al As StringAlignment = StringAlignment.Near
                Select Case s.align
                    Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter : al = StringAlignment.Center
                    Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight : al = StringAlignment.Far
                End Select
                Dim color As Color = If(TypeOf s.brush Is SolidBrush, CType(s.brush, SolidBrush).Color, Color.Black)
                cur.trazos.Add(New trazo With {.tipo = tipos.texto, .texto = l, .font = s.font, .color = color, .align = al, .area = New RectangleF(x, y, w, altoLinea(s.font)), .anchoTexto = anchoTexto(l, s.font)})
            End Sub

            ''' <summary>Draws o in the box (x, y, w, h); n is the page number written for PAGE_NUMBER.</summary>
            Private Sub dibujar(o As printableObject, x As Single, y As Single, w As Single, h As Single, n As Integer)
                If TypeOf o Is printerString Then
                    Dim s As printerString = CType(o, printerString)
                    Dim ls As List(Of String) = lineas(s, w)
                    Dim lh As Single = altoLinea(s.font)
                    Dim libre As Single = h - ls.Count * lh
                    Select Case s.align
                        Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight : y += libre / 2
                        Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight : y += libre
                    End Select
                    For Each l As String In ls
                        ponerLinea(s, l, x, y, w, n)
                        y += lh
                    Next
                ElseIf TypeOf o Is printerImage Then
                    Dim i As Image = CType(o, printerImage).image
                    If i IsNot Nothing Then cur.trazos.Add(New trazo With {.tipo = tipos.imagen, .imagen = i, .area = New RectangleF(x, y, w, medir(o, w))})
                ElseIf TypeOf o Is printerTable Then
                    Dim t As printerTable = CType(o, printerTable)
                    y = dibujarFila(t, encabezados(t), x, y, w, True, n)
                    For Each f As printerTable.printerTableRow In t.rows
                        y = dibujarFila(t, f.cells, x, y, w, False, n)
                    Next
                End If
            End Sub

            ''' <summary>Draws one row of t at y and returns the y below it.</summary>
            Private Function dibujarFila(t As printerTable, celdas As printableObject(), x As Single, y As Single, w As Single, esEncabezado As Boolean, n As Integer) As Single
                If t.columns.Length = 0 Then Return y
                Dim colW As Single = w / t.columns.Length
                Dim h As Single = altoFila(celdas, colW)
                If h <= 0 Then Return y
                If esEncabezado AndAlso TypeOf t.headersBackBrush Is SolidBrush Then
                    cur.trazos.Add(New trazo With {.tipo = tipos.relleno, .color = CType(t.headersBackBrush, SolidBrush).Color, .area = New RectangleF(x, y, w, h)})
                End If
                For i As Integer = 0 To Math.Min(celdas.Length, t.columns.Length) - 1
                    If t.drawBorders Then cur.trazos.Add(New trazo With {.tipo = tipos.borde, .area = New RectangleF(x + i * colW, y, colW, h)})
                    If celdas(i) IsNot Nothing Then dibujar(celdas(i), x + i * colW + CELDA, y, colW - 2 * CELDA, h, n)
                Next
                Return y + h
            End Function

            ''' <summary>A table in the body: rows that do not fit go on to the next page, under the headers again.</summary>
            Private Sub ponerTabla(t As printerTable)
                Dim x As Single = izq, w As Single = der - izq
                If t.rectangle IsNot Nothing Then x = t.rectangle.P1.X + PAD : w = t.rectangle.P2.X - t.rectangle.P1.X - 2 * PAD
                If t.columns.Length = 0 Then Return
                Dim colW As Single = w / t.columns.Length
                Dim hh As Single = altoEncabezados(t, w)
                Dim i As Integer = 0
                Do
                    reservar(hh + If(i < t.rows.Count, altoFila(t.rows(i).cells, colW), 0), t.rectangle)
                    avanzar(dibujarFila(t, encabezados(t), x, cursorY, w, True, paginas.Count) - cursorY)
                    Dim primera As Boolean = True
                    While i < t.rows.Count AndAlso (primera OrElse cursorY + altoFila(t.rows(i).cells, colW) <= abajo)
                        avanzar(dibujarFila(t, t.rows(i).cells, x, cursorY, w, False, paginas.Count) - cursorY)
                        i += 1 : primera = False
                    End While
                    If i >= t.rows.Count Then Exit Do
                    nuevaPagina()
                Loop
                If t.deletePrintedRows Then t.rows.Clear()
            End Sub

        End Class

    End Class

End Namespace
