' Builds printable ECG study reports as a flat list of printer objects and commands, then sends
' the list either to the printer or to a PDF writer. Each report routine first settles the page
' orientation, through the print dialog or directly when making a PDF. It then adds the shared
' header and footer through printHeader and printFooter, lays out shadowed rectangles for patient
' and study data, and appends the ECG trace through ecg.printECG. It ends with clearHeader and
' clearFooter before output. The routines read shared state rather than parameters:
' estudioImpresion, FormEstudio.datosEstudioRapido, opcionImpresion, the imprime_ flags and the
' ecg globals. generarPdf asks for a file, stores its name on the study, sets estudioImpresion and
' dispatches to the routine that matches opcionImpresion.
Imports ownControls
Imports equipos

Module modPrinterPlus

    ''' <summary>
    ''' Four spaces placed in front of each line listed under the study-information headings in
    ''' estudioCompleto_imprimir, which indents those lines below their italic title.
    ''' </summary>
    Const TAB_STRING As String = "    "

    Dim headerFont As New Font("Lucida Console", 12, FontStyle.Bold)
    ''' <summary>
    ''' The footer text cells built in printFooter use this font, which is created once for the
    ''' module and reused on every report.
    ''' </summary>
    Dim footerFont As New Font("Lucida Console", 8, FontStyle.Regular)

    ''' <summary>
    ''' Appends a one-column, borderless header table that holds the bitmap stored in CFG_DIR,
    ''' followed by a bottom border line. If the bitmap file is missing, the routine returns before
    ''' adding anything, so reports then print with no header and no header border.
    ''' </summary>
    Public Sub printHeader(ByRef s As List(Of printer.printableObject))
        Dim columns As New List(Of printer.printerTable.printerTableColumn)
        Dim rows As New List(Of printer.printerTable.printerTableRow)

        If System.IO.File.Exists(CFG_DIR & "imagenEncabezado.bmp") = False Then Exit Sub

        s.Add(New printer.printerHeaderHeight(0, 5))

        columns.Clear()
        columns.Add(New printer.printerTable.printerTableColumn)

        If System.IO.File.Exists(CFG_DIR & "imagenEncabezado.bmp") Then

            ' The bitmap is opened from the file inside Using and cloned into the printer image.
            ' The file is released when the block ends, while the clone stays alive in the queued
            ' list until the job is printed.
            Using bm As New Bitmap(CFG_DIR & "imagenEncabezado.bmp")
                rows.Add(New printer.printerTable.printerTableRow(New printer.printerImage(bm.Clone)))
            End Using

        End If

        ' The header content is a table with one column and the single image row. Borders are off
        ' and the cells get a white background, so only the image and the bottom border line below
        ' are visible.
        s.Add(New printer.printerHeader(New printer.printerTable(columns.ToArray, rows.ToArray) With {.deletePrintedRows = False, .drawBorders = False, .headersBackBrush = Brushes.White}))
        s.Add(New printer.printerHeaderBorders(printer.printerHeaderBorders.borderSides.bottom, Pens.Black, True))

    End Sub


    ''' <summary>
    ''' Appends a footer made of an outer one-column table whose only cell holds a nested
    ''' three-column table, plus a top border. The nested table's first row carries the caller's
    ''' left, center and right texts, all bottom-aligned. Its second row carries the assembly name,
    ''' a bundled resource image and a fixed right-hand text. The callers in this module pass the
    ''' current date on the left and the page-number token on the right.
    ''' </summary>
    Public Sub printFooter(ByRef s As List(Of printer.printableObject), footerLeft As String, footerCenter As String, footerRight As String)
        Dim columns As New List(Of printer.printerTable.printerTableColumn)
        Dim rows As New List(Of printer.printerTable.printerTableRow)

        s.Add(New printer.printerFooterHeight(0, 5))

        columns.Clear()
        columns.Add(New printer.printerTable.printerTableColumn)

        Dim footerColumns As New List(Of printer.printerTable.printerTableColumn)
        Dim footerRows As New List(Of printer.printerTable.printerTableRow)

        footerColumns.Clear()
        footerColumns.Add(New printer.printerTable.printerTableColumn)
        footerColumns.Add(New printer.printerTable.printerTableColumn)
        footerColumns.Add(New printer.printerTable.printerTableColumn)

        footerRows.Add(New printer.printerTable.printerTableRow(
                New printer.printerString(footerLeft, footerFont, Brushes.Black, customControlDrawing.ALIGN_LEFT_DOWN),
                New printer.printerString(footerCenter, footerFont, Brushes.Black, customControlDrawing.ALIGN_CENTER_DOWN),
                New printer.printerString(footerRight, footerFont, Brushes.Black, customControlDrawing.ALIGN_RIGHT_DOWN)))

        ' The resource image is copied into a new Bitmap, and that copy is cloned for the table
        ' cell. The Using block can therefore dispose its own instance as soon as the row is
        ' built.
        Using bm As New Bitmap(My.Resources.Calvario_Header___2500_x_50)

            footerRows.Add(New printer.printerTable.printerTableRow(
                            New printer.printerString(My.Application.Info.AssemblyName, footerFont, Brushes.Black, customControlDrawing.ALIGN_LEFT_DOWN),
                            New printer.printerImage(bm.Clone),
                            New printer.printerString("www.ecg-vendor.example", footerFont, Brushes.Black, customControlDrawing.ALIGN_RIGHT_DOWN)))

        End Using


        ' Nesting the three-column table inside a single outer cell lets the whole footer be
        ' registered as one printable table object.
        rows.Add(New printer.printerTable.printerTableRow(
                 New printer.printerTable(footerColumns.ToArray, footerRows.ToArray) With {
                     .deletePrintedRows = False, .drawBorders = False, .headersBackBrush = Brushes.White}))

        s.Add(New printer.printerFooter(New printer.printerTable(columns.ToArray, rows.ToArray) With {.deletePrintedRows = False, .drawBorders = False, .headersBackBrush = Brushes.White}))
        s.Add(New printer.printerFooterBorders(printer.printerFooterBorders.borderSides.top, Pens.Black, True))


    End Sub


    ''' <summary>
    ''' Queues a header-clear command. Every report routine in this module adds it after all body
    ''' content and just before output.
    ''' </summary>
    Public Sub clearHeader(ByRef s As List(Of printer.printableObject))

        s.Add(New printer.printerCommand_HeaderClear)

    End Sub

    ''' <summary>
    ''' Counterpart of clearHeader for the footer. It is always queued right after clearHeader.
    ''' </summary>
    Public Sub clearFooter(ByRef s As List(Of printer.printableObject))

        s.Add(New printer.printerCommand_FooterClear)

    End Sub


    ''' <summary>
    ''' Prints a test page that carries only the header and the footer. The list is built only after
    ''' the print dialog returns True, so cancelling the dialog queues and prints nothing.
    ''' </summary>
    Public Sub paginaPrueba_imprimir()
        If printer.showDialog() = True Then

            Dim s As New List(Of printer.printableObject)

            printHeader(s)
            printFooter(s, Now.Date.ToShortDateString, "", "<%PAGE_NUMBER%>")

            printer.imprimir(s.ToArray, False)
        End If

    End Sub

    ''' <summary>
    ''' Prints the quick-study report, with patient data from FormEstudio.datosEstudioRapido in a
    ''' left half-width box and study information in a right half-width box. The trace of the first
    ''' mark goes below both boxes. When printToPDF is True, the dialog is skipped and the
    ''' orientation is set directly. Otherwise a cancelled dialog ends the routine before anything
    ''' is built. filename is used only for PDF output.
    ''' </summary>
    Public Sub estudioRapido_imprimir(printToPDF As Boolean, setLandscape As printer.ESTADOS_LANDSCAPE, Optional filename As String = "")

        Dim fontMedicion As New Font("Arial", 7, FontStyle.Bold)
        Dim fontMedicionTituloItalic As New Font("Arial", 7, FontStyle.Bold Or FontStyle.Italic)
        Dim fontMedicionTituloRegular As New Font("Arial", 7, FontStyle.Regular)

        ' The orientation has to be settled here, because the layout below branches on
        ' printer.landscape.
        If printToPDF = False Then
            'me fijo que este seteado para imprimir
            If printer.showDialog(setLandscape) = False Then
                Exit Sub
            End If
        Else
            printer.setLandscape(setLandscape)
        End If

        ' One list is reused for every table line. Each use clears it first, and ToArray copies
        ' its current contents into a new array for the table.
        Dim columns As New List(Of printer.printerTable.printerTableColumn)

        Dim s As New List(Of printer.printableObject)
        Dim tmp As String

        printHeader(s)
        printFooter(s, Now.Date.ToShortDateString, "", "<%PAGE_NUMBER%>")

        ' r1 and r2 are the shadowed boxes for the two side-by-side columns, and r3 is the
        ' unshadowed full-width region that receives the trace. The same instances are passed to
        ' every positioning command below and are then added to the list themselves.
        Dim r1 As New printer.printerRectangle With {.drawShadow = True}
        Dim r2 As New printer.printerRectangle With {.drawShadow = True}

        Dim r3 As New printer.printerRectangle With {.drawShadow = False}

        ' Both branches queue the same commands, so orientation does not change this layout. r1
        ' spans 0 to 50 percent of the width, with its right edge pulled in 6 mm to leave a gap.
        ' r2 spans 50 to 100 percent and is shifted 1 mm left. r3 spans the full width.
        If printer.landscape = True Then 'que obedezca los parametros mandados por el usuario
            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r1, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r1, 50))
            s.Add(New printer.printerCommand_GetP1Y(r1, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_P2X_Move_mm(r1, -6))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r1))

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r2, 50))
            s.Add(New printer.printerCommand_SetP2X_Perc(r2, 100))
            s.Add(New printer.printerCommand_GetP1Y(r2, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_Move_mm(r2, New SizeF(-1, 0)))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r2))

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r3, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r3, 100))
            s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r3, printer.printerCommand_GetP2Y.conditions.pageEnds))
        Else
            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r1, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r1, 50))
            s.Add(New printer.printerCommand_GetP1Y(r1, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_P2X_Move_mm(r1, -6))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r1))

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r2, 50))
            s.Add(New printer.printerCommand_SetP2X_Perc(r2, 100))
            s.Add(New printer.printerCommand_GetP1Y(r2, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_Move_mm(r2, New SizeF(-1, 0)))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r2))

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r3, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r3, 100))
            s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r3, printer.printerCommand_GetP2Y.conditions.pageEnds))
        End If

        ' The patient block starts with a centred italic title, followed by label-value lines.
        ' Each label comes from mainStrings and each value from FormEstudio.datosEstudioRapido.
        s.Add(New printer.printerString(mainStrings.GetString("datos_paciente").ToUpper, fontMedicionTituloItalic, customControlDrawing.ALIGN_CENTER_UP, r1))

        tmp = mainStrings.GetString("nombre") & ": " & FormEstudio.datosEstudioRapido.nombrePaciente
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        ' Species and breed print side by side as the two columns of a borderless table. Their
        ' text lives in the column headers, and the rows argument is Nothing.
        columns.Clear()
        tmp = mainStrings.GetString("especie") & ": " & FormEstudio.datosEstudioRapido.especie
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        tmp = mainStrings.GetString("raza") & ": " & FormEstudio.datosEstudioRapido.raza
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        s.Add(New printer.printerTable(columns.ToArray, Nothing, r1) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        ' Gender and age form the second two-column line, built the same way.
        columns.Clear()
        tmp = mainStrings.GetString("genero") & ": " & FormEstudio.datosEstudioRapido.sexo
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        tmp = mainStrings.GetString("edad") & ": " & FormEstudio.datosEstudioRapido.edad
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        s.Add(New printer.printerTable(columns.ToArray, Nothing, r1) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        ' Weight, owner name and phone each get a one-column table, which keeps the same styling
        ' and spacing as the paired lines above.
        columns.Clear()
        tmp = mainStrings.GetString("peso") & ": " & FormEstudio.datosEstudioRapido.peso
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        s.Add(New printer.printerTable(columns.ToArray, Nothing, r1) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        columns.Clear()
        tmp = mainStrings.GetString("nombre_propietario") & ": " & FormEstudio.datosEstudioRapido.nombrePropietario
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        s.Add(New printer.printerTable(columns.ToArray, Nothing, r1) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        columns.Clear()
        tmp = mainStrings.GetString("telefono") & ": " & FormEstudio.datosEstudioRapido.telefono
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        s.Add(New printer.printerTable(columns.ToArray, Nothing, r1) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        ' A one-space line adds a blank gap at the bottom of the patient block before the heights
        ' are measured.
        s.Add(New printer.printerString(" ", fontMedicionTituloRegular))

        ' Once the left column is filled, the bottoms of both boxes and the top of r3 are
        ' recalculated from item heights. The cursor then moves to r2, so the study information
        ' starts at the top of the right box and not below the patient block.
        s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_SetCursorPosition(r2))

        columns.Clear()
        ' The title row is a three-column table with an empty first column, the centred italic
        ' title in the middle, and the date and time right-aligned in the third column.
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString("", fontMedicionTituloRegular, Brushes.Black)))
        tmp = mainStrings.GetString("informacion_estudio").ToUpper
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloItalic, Brushes.Black, customControlDrawing.ALIGN_CENTER_CENTER)))
        ' This is the moment of printing, not a stored study time.
        tmp = Now.Date.ToShortDateString & ", " & Now.ToLongTimeString
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicion, Brushes.Black, customControlDrawing.ALIGN_RIGHT_CENTER)))
        s.Add(New printer.printerTable(columns.ToArray, Nothing, r2) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        tmp = mainStrings.GetString("nombre_profesional") & ": " & FormEstudio.datosEstudioRapido.nombreProfesional
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))

        tmp = mainStrings.GetString("observaciones_estudio") & ": " & FormEstudio.datosEstudioRapido.observaciones
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))

        ' The same three recalculations are repeated after the right column is filled, so they
        ' also take in the items written into r2.
        s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.itemsHeight))

        ' The boxes are queued only after all their content and the height commands that size
        ' them.
        s.Add(r1)
        s.Add(r2)
        ' r3 is pushed 5 mm down to separate the trace region from the boxes. The cursor is then
        ' placed in it, so the mark, settings and filter lines start there.
        s.Add(New printer.printerCommand_Move_mm(r3, New SizeF(0, 5)))
        s.Add(New printer.printerCommand_SetCursorPosition(r3))
        s.Add(New printer.printerCommand_GetP2Y(r3, printer.printerCommand_GetP2Y.conditions.maxItemsHeight))

        ' The empty list is handed to ecg.marcasToList to be filled with the study's marks.
        Dim marcas As New List(Of ecg.marca)
        ecg.marcasToList(marcas)


        ' If there are no marks, a placeholder mark is added with index "1", an empty description
        ' and ecg.centroImpresion. This keeps marcas(0) below valid, and a trace is still printed.
        If marcas.Count = 0 Then marcas.Add(New ecg.marca("1", "", ecg.centroImpresion))

        tmp = marcas(0).descripcion
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP))
        ' For example, with ecg.Velocidad at 25 and ecg.Amplitud at 1, the line reads as the
        ' translated velocidad label, ": 25 ", the mm_seg unit, " *** ", the amplitud label, ": 1
        ' ", the cm_mv unit, " *** ", and then the rhythm-channel label with canal_ritmo.
        tmp = mainStrings.GetString("velocidad") & ": " & ecg.Velocidad & " " & mainStrings.GetString("mm_seg") & " *** " & mainStrings.GetString("amplitud") & ": " & ecg.Amplitud & " " & mainStrings.GetString("cm_mv") & " *** " & mainStrings.GetString("derivacionRitmo") & ": " & canal_ritmo
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP))

        ' The filter line is printed only when no device matches the study's USB ids, or when the
        ' matched device has manejaFiltrosEnPC set. OrElse keeps a Nothing result from being
        ' dereferenced.
        Dim eq As equipos.equipo = equipo.getEquipoByUsbIds(ecg.infoEstudio)
        If eq Is Nothing OrElse eq.manejaFiltrosEnPC Then
            tmp = mainStrings.GetString("filtros") & ": "
            ' Filter names are joined with ", ". For filters A, B and C, the loop appends B and C
            ' after A, which gives "A, B, C". With no filters, the translated ninguno text follows
            ' the label instead.
            If ecg.filtros.Count > 0 Then
                tmp = tmp & ecg.filtros(0).nombre
                For b As Byte = 1 To ecg.filtros.Count - 1
                    tmp = tmp & ", " & ecg.filtros(b).nombre
                Next
            Else
                tmp = tmp & mainStrings.GetString("ninguno")
            End If
            s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP))
        End If


        s.Add(New printer.printerString(" ", fontMedicionTituloRegular))
        ' After the text lines, r3's top is fetched again, right before the trace is queued into
        ' it.
        s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.pageEnds))

        ' Only the first mark's trace is printed on this report, drawn into r3 with gEcgPrint and
        ' the current ecg.Presentacion.
        ecg.printECG(s, r3, gEcgPrint, ecg.Presentacion, True, True, marcas(0).indice)

        clearHeader(s)
        clearFooter(s)

        ' PDF output uses a fixed page size of 210 by 297, the A4 size in millimetres, and writes
        ' to filename. Otherwise the list goes to the printer chosen in the dialog.
        If printToPDF = True Then
            printer.imprimirPDF(s.ToArray, New SizeF(210, 297), filename)
        Else
            printer.imprimir(s.ToArray, False)
        End If


    End Sub

    ''' <summary>
    ''' Prints a single-sheet report from estudioImpresion. A wide left box, from 0 to 75 percent,
    ''' holds the patient data and study information stacked. A narrow right box, from 75 to 100
    ''' percent, holds the measurements, and the trace of the first mark goes below both. The
    ''' dialog, orientation, marks, filter line and output steps follow the same flow as
    ''' estudioRapido_imprimir.
    ''' </summary>
    Public Sub estudioUnaHoja_imprimir(printToPDF As Boolean, setLandscape As printer.ESTADOS_LANDSCAPE, Optional filename As String = "")

        Dim fontMedicion As New Font("Arial", 7, FontStyle.Bold)
        Dim fontMedicionTituloItalic As New Font("Arial", 7, FontStyle.Bold Or FontStyle.Italic)
        Dim fontMedicionTituloRegular As New Font("Arial", 7, FontStyle.Regular)

        If printToPDF = False Then
            'me fijo que este seteado para imprimir
            If printer.showDialog(setLandscape) = False Then
                Exit Sub
            End If
        Else
            printer.setLandscape(setLandscape)
        End If

        ' The extra patient fields are parsed once from the study's datosPaciente XML, so the
        ' weight can be looked up by its invariant name further down.
        Dim paciente_extras As New List(Of objeto_exclusivo)
        paciente_extras.AddRange(objeto_exclusivo.xmlToArray(estudioImpresion.datosPaciente))

        Dim columns As New List(Of printer.printerTable.printerTableColumn)

        Dim s As New List(Of printer.printableObject)
        Dim tmp As String

        printHeader(s)
        ' The footer centre shows the study's suggested PDF name, which generarPdf updates before
        ' it calls this routine.
        printFooter(s, Now.Date.ToShortDateString, estudioImpresion.nombrePdfSugerido, "<%PAGE_NUMBER%>")

        Dim r1 As New printer.printerRectangle With {.drawShadow = True}
        Dim r2 As New printer.printerRectangle With {.drawShadow = True}

        Dim r3 As New printer.printerRectangle With {.drawShadow = False}

        ' Both orientations get the same layout. r1's right edge is pulled in 6 mm, r2 is shifted
        ' 1 mm left, and r3 spans the full width.
        If printer.landscape = True Then 'que obedezca los parametros mandados por el usuario
            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r1, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r1, 75))
            s.Add(New printer.printerCommand_GetP1Y(r1, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_P2X_Move_mm(r1, -6))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r1))

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r2, 75))
            s.Add(New printer.printerCommand_SetP2X_Perc(r2, 100))
            s.Add(New printer.printerCommand_GetP1Y(r2, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_Move_mm(r2, New SizeF(-1, 0)))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r2))

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r3, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r3, 100))
            s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r3, printer.printerCommand_GetP2Y.conditions.pageEnds))
        Else
            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r1, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r1, 75))
            s.Add(New printer.printerCommand_GetP1Y(r1, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_P2X_Move_mm(r1, -6))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r1))

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r2, 75))
            s.Add(New printer.printerCommand_SetP2X_Perc(r2, 100))
            s.Add(New printer.printerCommand_GetP1Y(r2, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_Move_mm(r2, New SizeF(-1, 0)))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r2))

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r3, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r3, 100))
            s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r3, printer.printerCommand_GetP2Y.conditions.pageEnds))
        End If

        s.Add(New printer.printerString(mainStrings.GetString("datos_paciente").ToUpper, fontMedicionTituloItalic, customControlDrawing.ALIGN_CENTER_UP, r1))

        ' Here the patient values come from estudioImpresion.paciente and not from the quick-study
        ' data.
        tmp = mainStrings.GetString("nombre") & ": " & estudioImpresion.paciente.FullName
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        columns.Clear()
        tmp = mainStrings.GetString("especie") & ": " & estudioImpresion.paciente.especie
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        tmp = mainStrings.GetString("raza") & ": " & estudioImpresion.paciente.raza
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        s.Add(New printer.printerTable(columns.ToArray, Nothing, r1) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        columns.Clear()
        tmp = mainStrings.GetString("genero") & ": " & estudioImpresion.paciente.generoString
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        tmp = mainStrings.GetString("edad") & ": " & estudioImpresion.paciente.edad()
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))
        s.Add(New printer.printerTable(columns.ToArray, Nothing, r1) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        columns.Clear()

        ' The weight is read from the extra fields: it is the first one whose invariantName is
        ' "peso". If no such field exists, it stays empty and the printed line ends right after
        ' the colon.
        Dim val_peso As String = ""
        Dim peso() As objeto_exclusivo = paciente_extras.Where(Function(x) x.invariantName = "peso").ToArray
        If peso.Count > 0 Then val_peso = peso(0).value

        tmp = mainStrings.GetString("peso") & ": " & val_peso
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloRegular, Brushes.Black, customControlDrawing.ALIGN_LEFT_UP)))

        s.Add(New printer.printerTable(columns.ToArray, Nothing, r1) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        ' Propietario is given an empty string here, while estudioCompleto_imprimir passes the
        ' translated no_ingresado text.
        tmp = mainStrings.GetString("nombre_propietario") & ": " & estudioImpresion.paciente.Propietario("")
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))
        tmp = mainStrings.GetString("telefono") & ": " & estudioImpresion.paciente.telefono
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))


        s.Add(New printer.printerString(" ", fontMedicionTituloRegular))

        columns.Clear()
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString("", fontMedicionTituloRegular, Brushes.Black)))
        tmp = mainStrings.GetString("informacion_estudio").ToUpper
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicionTituloItalic, Brushes.Black, customControlDrawing.ALIGN_CENTER_CENTER)))
        tmp = Now.Date.ToShortDateString & ", " & Now.ToLongTimeString
        columns.Add(New printer.printerTable.printerTableColumn(New printer.printerString(tmp, fontMedicion, Brushes.Black, customControlDrawing.ALIGN_RIGHT_CENTER)))
        ' Unlike in the quick report, the study-information title row goes into r1 under the
        ' patient data, which leaves r2 for the measurements.
        s.Add(New printer.printerTable(columns.ToArray, Nothing, r1) With {.drawBorders = False, .headersBackBrush = Brushes.White})

        tmp = mainStrings.GetString("profesional") & ": " & estudioImpresion.profesional.ToString
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        ' The observations line prints estudioImpresion.resultados under the translated
        ' observaciones label.
        tmp = mainStrings.GetString("observaciones") & ": " & estudioImpresion.resultados
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        ' Two blank lines close the left column before its height is measured.
        s.Add(New printer.printerString(" ", fontMedicionTituloRegular))

        s.Add(New printer.printerString(" ", fontMedicionTituloRegular))

        ' The boxes and r3's top are measured after the left column is filled. The cursor then
        ' jumps to the top of r2 for the measurements.
        s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_SetCursorPosition(r2))

        s.Add(New printer.printerString(mainStrings.GetString("mediciones").ToUpper, fontMedicionTituloItalic, customControlDrawing.ALIGN_CENTER_UP, r2))
        ' Without measurements, a single sin_mediciones line is printed. Otherwise each string
        ' that mediciones_getStrings returns for the rhythm channel becomes its own line in r2.
        If ecg.medicionesEstado = ecg.mediciones_estados.sinMediciones Then
            tmp = mainStrings.GetString("sin_mediciones")
            s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))
        Else
            For Each tmp In ecg.mediciones_getStrings(ecg.canalRitmoStr)
                s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))
            Next
        End If

        ' The heights are measured again so that they include the measurement lines written into
        ' r2.
        s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.itemsHeight))
        s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.itemsHeight))

        s.Add(r1)
        s.Add(r2)
        s.Add(New printer.printerCommand_Move_mm(r3, New SizeF(0, 5)))
        s.Add(New printer.printerCommand_SetCursorPosition(r3))
        s.Add(New printer.printerCommand_GetP2Y(r3, printer.printerCommand_GetP2Y.conditions.maxItemsHeight))

        Dim marcas As New List(Of ecg.marca)
        ecg.marcasToList(marcas)

        ' The same placeholder-mark rule as in the quick report keeps marcas(0) valid when the
        ' study has no marks.
        If marcas.Count = 0 Then marcas.Add(New ecg.marca("1", "", ecg.centroImpresion))

        tmp = marcas(0).descripcion
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP))
        tmp = mainStrings.GetString("velocidad") & ": " & ecg.Velocidad & " " & mainStrings.GetString("mm_seg") & " *** " & mainStrings.GetString("amplitud") & ": " & ecg.Amplitud & " " & mainStrings.GetString("cm_mv") & " *** " & mainStrings.GetString("derivacionRitmo") & ": " & canal_ritmo
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP))

        Dim eq As equipos.equipo = equipo.getEquipoByUsbIds(ecg.infoEstudio)
        If eq Is Nothing OrElse eq.manejaFiltrosEnPC Then
            tmp = mainStrings.GetString("filtros") & ": "
            If ecg.filtros.Count > 0 Then
                tmp = tmp & ecg.filtros(0).nombre
                For b As Byte = 1 To ecg.filtros.Count - 1
                    tmp = tmp & ", " & ecg.filtros(b).nombre
                Next
            Else
                tmp = tmp & mainStrings.GetString("ninguno")
            End If
            s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP))
        End If


        s.Add(New printer.printerString(" ", fontMedicionTituloRegular))
        s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.pageEnds))

        ' Only the first mark's trace is printed on this single-sheet report.
        ecg.printECG(s, r3, gEcgPrint, ecg.Presentacion, True, True, marcas(0).indice)

        clearHeader(s)
        clearFooter(s)

        If printToPDF = True Then
            ' PDF output uses the same fixed A4 size in millimetres as the other reports.
            printer.imprimirPDF(s.ToArray, New SizeF(210, 297), filename)
        Else
            printer.imprimir(s.ToArray, False)
        End If


    End Sub


    ''' <summary>
    ''' Prints the full study report. A full-width patient box comes first, then the optional
    ''' sections enabled by the imprime_ flags: patient extras, study information, results and
    ''' measurements, each in its own full-width box. After those comes one page per mark with its
    ''' trace. Each optional box is preceded by a page-break command conditioned on a minimum height
    ''' in millimetres. The text uses 8 point fonts, with a 7 point font for the lines above each
    ''' trace.
    ''' </summary>
    Public Sub estudioCompleto_imprimir(printToPDF As Boolean, setLandscape As printer.ESTADOS_LANDSCAPE, Optional filename As String = "")

        Dim fontMedicionTituloItalic As New Font("Arial", 8, FontStyle.Bold Or FontStyle.Italic)
        Dim fontMedicionTituloRegular As New Font("Arial", 8, FontStyle.Regular)
        Dim fontMedicionTituloRegularY As New Font("Arial", 7, FontStyle.Regular)
        Dim fontMedicionTituloMonospace As New Font("Lucida Console", 8, FontStyle.Regular)


        If printToPDF = False Then
            'me fijo que este seteado para imprimir
            If printer.showDialog(setLandscape) = False Then
                Exit Sub
            End If
        Else
            printer.setLandscape(setLandscape)
        End If

        Dim paciente_extras As New List(Of objeto_exclusivo)
        paciente_extras.AddRange(objeto_exclusivo.xmlToArray(estudioImpresion.datosPaciente))

        Dim columns As New List(Of printer.printerTable.printerTableColumn)
        Dim marcas As New List(Of ecg.marca)
        Dim s As New List(Of printer.printableObject)
        Dim tmp As String

        printHeader(s)
        printFooter(s, Now.Date.ToShortDateString, estudioImpresion.nombrePdfSugerido, "<%PAGE_NUMBER%>")

        ' A work list reused by every multi-line section. Each While loop consumes it from the
        ' front, so it is empty again when the loop ends and ready for the next section.
        Dim items As New List(Of String)

        Dim r1 As New printer.printerRectangle With {.drawShadow = True}


        ' Both branches are the same: one box across the full width with its right edge pulled in
        ' 1 mm.
        If printer.landscape = True Then 'que obedezca los parametros mandados por el usuario
            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r1, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r1, 100))
            s.Add(New printer.printerCommand_GetP1Y(r1, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_P2X_Move_mm(r1, -1))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r1))
        Else
            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r1, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r1, 100))
            s.Add(New printer.printerCommand_GetP1Y(r1, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_P2X_Move_mm(r1, -1))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r1))
        End If

        s.Add(New printer.printerCommand_SetCursorPosition(r1))
        s.Add(New printer.printerString(mainStrings.GetString("datos_paciente").ToUpper, fontMedicionTituloItalic, customControlDrawing.ALIGN_CENTER_UP, r1))

        tmp = mainStrings.GetString("nombre") & ": " & estudioImpresion.paciente.FullName
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        tmp = mainStrings.GetString("especie") & ": " & estudioImpresion.paciente.especie
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        tmp = mainStrings.GetString("raza") & ": " & estudioImpresion.paciente.raza
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        tmp = mainStrings.GetString("genero") & ": " & estudioImpresion.paciente.generoString
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        tmp = mainStrings.GetString("edad") & ": " & estudioImpresion.paciente.edad
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        ' Unlike in the single-sheet report, Propietario is passed the translated no_ingresado
        ' text here.
        tmp = mainStrings.GetString("nombre_propietario") & ": " & estudioImpresion.paciente.Propietario(mainStrings.GetString("no_ingresado"))
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        tmp = mainStrings.GetString("id_unico") & ": " & estudioImpresion.paciente.id
        s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))

        ' The extra patient fields from the datosPaciente XML are listed one per line. If there
        ' are none, a single no_ingresado line is printed instead.
        If imprime_InfoPaciente = True Then

            s.Add(New printer.printerString(" ", fontMedicionTituloMonospace))
            s.Add(New printer.printerString(mainStrings.GetString("informacion_paciente").ToUpper, fontMedicionTituloItalic, customControlDrawing.ALIGN_CENTER_UP, r1))

            items.Clear()
            items.AddRange(objeto_exclusivo.xmlToTexts(estudioImpresion.datosPaciente))

            If items.Count = 0 Then items.Add(mainStrings.GetString("no_ingresado"))

            While (items.Count > 0)

                tmp = items(0)

                s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r1))
                items.RemoveAt(0)

            End While

        End If

        ' r1's bottom is set from its items' height, and the box is queued after its content.
        s.Add(New printer.printerCommand_GetP2Y(r1, printer.printerCommand_GetP2Y.conditions.itemsHeight))

        s.Add(r1)

        ' The study-information section is preceded by a page-break command conditioned on 50 mm
        ' of height, so the box is not started in a nearly exhausted page area.
        If imprime_InfoEstudio = True Then

            s.Add(New printer.printerCommand_NewPageIfHeightLessThanMm(50))
            Dim r2 As New printer.printerRectangle With {.drawShadow = True}

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r2, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r2, 100))
            s.Add(New printer.printerCommand_GetP1Y(r2, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_P2X_Move_mm(r2, -1))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r2))

            ' The box is moved 5 mm down to separate it from the previous box, and the cursor is
            ' then placed inside it for the title.
            s.Add(New printer.printerCommand_Move_mm(r2, New SizeF(0, 5)))
            s.Add(New printer.printerCommand_SetCursorPosition(r2))
            s.Add(New printer.printerString(mainStrings.GetString("informacion_estudio").ToUpper, fontMedicionTituloItalic, customControlDrawing.ALIGN_CENTER_UP, r2))

            tmp = mainStrings.GetString("fecha_hora_estudio") & ": " & estudioImpresion.hora.ToShortDateString.ToUpper & ", " & estudioImpresion.hora.ToLongTimeString.ToUpper
            s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))

            tmp = mainStrings.GetString("nombre_profesional") & ": " & estudioImpresion.profesional.ToString
            s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))

            s.Add(New printer.printerString(" ", fontMedicionTituloMonospace))

            tmp = mainStrings.GetString("motivos_estudio")
            s.Add(New printer.printerString(tmp, fontMedicionTituloItalic, customControlDrawing.ALIGN_LEFT_UP, r2))
            items.Clear()
            ' Split on vbNewLine turns each line of motivos into one item. An empty string still
            ' yields a single empty item, which the ElseIf replaces with the no_ingresado text.
            ' For example, text with "a" and "b" on two lines prints as two lines, each indented
            ' by TAB_STRING.
            items.AddRange(Split(estudioImpresion.motivos, vbNewLine))
            If items.Count <= 0 Then
                items.Add(mainStrings.GetString("no_ingresado"))
            ElseIf items.Count = 1 And items(0) = "" Then
                items(0) = mainStrings.GetString("no_ingresado")
            End If

            While (items.Count > 0)

                tmp = TAB_STRING & items(0)

                s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))
                items.RemoveAt(0)

            End While

            s.Add(New printer.printerString(" ", fontMedicionTituloMonospace))

            tmp = mainStrings.GetString("antecedentes")
            s.Add(New printer.printerString(tmp, fontMedicionTituloItalic, customControlDrawing.ALIGN_LEFT_UP, r2))
            items.Clear()
            ' The background list comes from XML through xmlToTexts and follows the same
            ' empty-input rule and indentation as the reasons.
            items.AddRange(objeto_exclusivo.xmlToTexts(estudioImpresion.antecedentes))
            If items.Count <= 0 Then
                items.Add(mainStrings.GetString("no_ingresado"))
            ElseIf items.Count = 1 And items(0) = "" Then
                items(0) = mainStrings.GetString("no_ingresado")
            End If

            While (items.Count > 0)

                tmp = TAB_STRING & items(0)

                s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))
                items.RemoveAt(0)

            End While

            s.Add(New printer.printerString(" ", fontMedicionTituloMonospace))

            tmp = mainStrings.GetString("tratamiento_actual")
            s.Add(New printer.printerString(tmp, fontMedicionTituloItalic, customControlDrawing.ALIGN_LEFT_UP, r2))
            items.Clear()
            ' The current medication uses the same XML conversion, empty-input rule and
            ' indentation as the background section.
            items.AddRange(objeto_exclusivo.xmlToTexts(estudioImpresion.medicacion))
            If items.Count <= 0 Then
                items.Add(mainStrings.GetString("no_ingresado"))
            ElseIf items.Count = 1 And items(0) = "" Then
                items(0) = mainStrings.GetString("no_ingresado")
            End If

            While (items.Count > 0)

                tmp = TAB_STRING & items(0)

                s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))
                items.RemoveAt(0)

            End While

            ' r2 ends at its items' height and is queued after its content.
            s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.itemsHeight))

            s.Add(r2)

        End If

        ' The results get their own box, guarded by the same 50 mm page-break condition.
        If imprime_Resultados = True Then

            s.Add(New printer.printerCommand_NewPageIfHeightLessThanMm(50))
            Dim r2 As New printer.printerRectangle With {.drawShadow = True}

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r2, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r2, 100))
            s.Add(New printer.printerCommand_GetP1Y(r2, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_P2X_Move_mm(r2, -1))
            s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r2))

            s.Add(New printer.printerCommand_Move_mm(r2, New SizeF(0, 5)))
            s.Add(New printer.printerCommand_SetCursorPosition(r2))

            s.Add(New printer.printerString(mainStrings.GetString("resultados").ToUpper, fontMedicionTituloItalic, customControlDrawing.ALIGN_CENTER_UP, r2))

            items.Clear()
            ' Result lines are printed without indentation. An empty result shows sin_resultados,
            ' while the Count <= 0 branch shows no_ingresado.
            items.AddRange(Split(estudioImpresion.resultados, vbNewLine))
            If items.Count <= 0 Then
                items.Add(mainStrings.GetString("no_ingresado"))
            ElseIf items.Count = 1 And items(0) = "" Then
                items(0) = mainStrings.GetString("sin_resultados")
            End If


            While (items.Count > 0)

                tmp = items(0)

                s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r2))
                items.RemoveAt(0)

            End While

            s.Add(New printer.printerCommand_GetP2Y(r2, printer.printerCommand_GetP2Y.conditions.itemsHeight))

            s.Add(r2)
        End If

        ' Without measurements, only 30 mm is required, and the box holds a title and one line.
        ' With measurements, a drawing area of fixed height is reserved inside the box.
        If imprime_Mediciones Then

            Dim r3 As New printer.printerRectangle With {.drawShadow = True}

            If ecg.medicionesEstado = ecg.mediciones_estados.sinMediciones Then

                s.Add(New printer.printerCommand_NewPageIfHeightLessThanMm(30))

                s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r3, 0))
                s.Add(New printer.printerCommand_SetP2X_Perc(r3, 100))
                s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.pageEnds))
                s.Add(New printer.printerCommand_GetP2Y(r3, printer.printerCommand_GetP2Y.conditions.pageEnds))
                s.Add(New printer.printerCommand_P2X_Move_mm(r3, -1))
                s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r3))

                s.Add(New printer.printerCommand_Move_mm(r3, New SizeF(0, 5)))
                s.Add(New printer.printerCommand_SetCursorPosition(r3))

                s.Add(New printer.printerString(mainStrings.GetString("mediciones").ToUpper, fontMedicionTituloItalic, customControlDrawing.ALIGN_CENTER_UP, r3))

                tmp = mainStrings.GetString("sin_mediciones")
                s.Add(New printer.printerString(tmp, fontMedicionTituloRegular, customControlDrawing.ALIGN_LEFT_UP, r3))

            Else 'hay mediciones

                ' heightRectangle is the drawing height in mm. Landscape requires 40 + 15 = 55 mm
                ' before the page-break condition is met. Portrait doubles the drawing and
                ' requires 40 * 2 + 15 = 95 mm.
                Dim heightRectangle As Single = 40

                If printer.landscape = True Then
                    s.Add(New printer.printerCommand_NewPageIfHeightLessThanMm(heightRectangle + 15))
                Else
                    s.Add(New printer.printerCommand_NewPageIfHeightLessThanMm((heightRectangle * 2) + 15))
                End If

                s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r3, 0))
                s.Add(New printer.printerCommand_SetP2X_Perc(r3, 100))

                s.Add(New printer.printerCommand_GetP1Y(r3, printer.printerCommand_GetP1Y.conditions.pageEnds))
                s.Add(New printer.printerCommand_GetP2Y(r3, printer.printerCommand_GetP2Y.conditions.pageEnds))
                s.Add(New printer.printerCommand_P2X_Move_mm(r3, -1))
                s.Add(New printer.printerCommand_DrawRectangleIfPageEnds(r3))

                s.Add(New printer.printerCommand_Move_mm(r3, New SizeF(0, 5)))
                s.Add(New printer.printerCommand_SetCursorPosition(r3))
                s.Add(New printer.printerString(mainStrings.GetString("mediciones").ToUpper, fontMedicionTituloItalic, customControlDrawing.ALIGN_CENTER_UP, r3))

                ' r4 is an unshadowed inner area inside r3. It is shifted 3 mm right, its right
                ' edge is pulled 7 mm in, and it is moved 5 mm down below the title. Its bottom is
                ' then extended by 40 mm in landscape or 80 mm in portrait.
                Dim r4 As New printer.printerRectangle With {.drawShadow = False}

                s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r4, 0))
                s.Add(New printer.printerCommand_SetP2X_Perc(r4, 100))
                s.Add(New printer.printerCommand_Move_mm(r4, New SizeF(3, 0)))
                s.Add(New printer.printerCommand_P2X_Move_mm(r4, -7))
                s.Add(New printer.printerCommand_GetP1Y(r4, printer.printerCommand_GetP1Y.conditions.pageEnds))
                s.Add(New printer.printerCommand_GetP2Y(r4, printer.printerCommand_GetP2Y.conditions.pageEnds))
                s.Add(New printer.printerCommand_Move_mm(r4, New SizeF(0, 5)))
                If printer.landscape = True Then
                    s.Add(New printer.printerCommand_P2Y_Move_mm(r4, heightRectangle))
                Else
                    s.Add(New printer.printerCommand_P2Y_Move_mm(r4, heightRectangle * 2))
                End If

                s.Add(New printer.printerCommand_SetCursorPosition(r4))

                ' The measurements are drawn into r4. Passing Not printer.landscape means the call
                ' receives True in portrait and False in landscape, the same split that doubled
                ' r4's height.
                ecg.mediciones_print(s, r4, gEcgPrint, ecg.canalRitmoStr, False, Color.Transparent, Color.Transparent, Not printer.landscape, True, False)
                ' After the drawing, r4's bottom gains 3 mm and the cursor is placed below r4
                ' before r3's bottom is fetched.
                s.Add(New printer.printerCommand_P2Y_Move_mm(r4, 3))
                s.Add(New printer.printerCommand_SetCursorPosition(r4, printer.printerCommand_SetCursorPosition.positions.BelowRectangle))

            End If

            s.Add(New printer.printerCommand_GetP2Y(r3, printer.printerCommand_GetP2Y.conditions.pageEnds))

            s.Add(r3)

        End If

        ' Marks are loaded only when imprime_Marcas is set. Otherwise the list stays empty, and
        ' the placeholder added below gives a single trace page.
        If imprime_Marcas Then ecg.marcasToList(marcas)

        If marcas.Count = 0 Then marcas.Add(New ecg.marca("1", "", ecg.centroImpresion))

        ' Each mark starts on a new page with its description, the speed, amplitude and
        ' rhythm-channel line, the optional filter line and a blank line. Its trace then goes into
        ' a full-width region whose bottom is taken with maxItemsHeight.
        For Each marca As ecg.marca In marcas

            s.Add(New printer.printerCommand_NewPage)

            tmp = marca.descripcion
            s.Add(New printer.printerString(tmp, fontMedicionTituloRegularY, customControlDrawing.ALIGN_LEFT_UP))
            tmp = mainStrings.GetString("velocidad") & ": " & ecg.Velocidad & " " & mainStrings.GetString("mm_seg") & " *** " & mainStrings.GetString("amplitud") & ": " & ecg.Amplitud & " " & mainStrings.GetString("cm_mv") & " *** " & mainStrings.GetString("derivacionRitmo") & ": " & canal_ritmo
            s.Add(New printer.printerString(tmp, fontMedicionTituloRegularY, customControlDrawing.ALIGN_LEFT_UP))
            ' The device lookup is repeated for each mark with the same ecg.infoEstudio, so every
            ' trace page makes the same decision about the filter line.
            Dim eq As equipos.equipo = equipo.getEquipoByUsbIds(ecg.infoEstudio)
            If eq Is Nothing OrElse eq.manejaFiltrosEnPC Then
                tmp = mainStrings.GetString("filtros") & ": "
                If ecg.filtros.Count > 0 Then
                    tmp = tmp & ecg.filtros(0).nombre
                    For b As Byte = 1 To ecg.filtros.Count - 1
                        tmp = tmp & ", " & ecg.filtros(b).nombre
                    Next
                Else
                    tmp = tmp & mainStrings.GetString("ninguno")
                End If
                s.Add(New printer.printerString(tmp, fontMedicionTituloRegularY, customControlDrawing.ALIGN_LEFT_UP))
            End If

            s.Add(New printer.printerString(" ", fontMedicionTituloMonospace))

            Dim r4 As New printer.printerRectangle With {.drawShadow = False}

            s.Add(New printer.printerCommand_SetRectangleP1X_Perc(r4, 0))
            s.Add(New printer.printerCommand_SetP2X_Perc(r4, 100))
            s.Add(New printer.printerCommand_GetP1Y(r4, printer.printerCommand_GetP1Y.conditions.pageEnds))
            s.Add(New printer.printerCommand_GetP2Y(r4, printer.printerCommand_GetP2Y.conditions.maxItemsHeight))


            ' marca.indice selects which mark's trace is printed on this page.
            ecg.printECG(s, r4, gEcgPrint, ecg.Presentacion, True, True, marca.indice)

        Next

        clearHeader(s)
        clearFooter(s)

        ' Output goes either to the A4-sized PDF at filename or to the printer chosen in the
        ' dialog.
        If printToPDF = True Then
            printer.imprimirPDF(s.ToArray, New SizeF(210, 297), filename)
        Else
            printer.imprimir(s.ToArray, False)
        End If

    End Sub

    ''' <summary>
    ''' Asks for a PDF path and writes the report selected by opcionImpresion to it. The default
    ''' file name is "estudio.pdf" for the quick study and the study's suggested name otherwise.
    ''' Cancelling the dialog returns without printing. The chosen name, without its folder, is
    ''' stored back on est before printing, so the full and single-sheet reports show it in their
    ''' footer centre.
    ''' </summary>
    Public Sub generarPdf(ByRef est As estudio, setLandscape As printer.ESTADOS_LANDSCAPE, callerForm As Form)

        Using sfd As New SaveFileDialog

            With sfd

                Dim defName As String = "estudio.pdf"
                If opcionImpresion <> opcionesImpresion.ESTUDIO_RAPIDO Then defName = est.nombrePdfSugerido

                .CheckPathExists = True
                .AddExtension = True
                .FileName = defName
                .DefaultExt = "pdf"
                .Filter = mainStrings.GetString("archivos_pdf") & "|*.pdf"

                ' Cancel leaves est unchanged, and no file is written.
                If .ShowDialog() = DialogResult.Cancel Then Exit Sub

                If .FileName <> "" Then

                    ' FileInfo.Name keeps only the file name: for the path C:\out\perro.pdf it
                    ' gives perro.pdf.
                    Dim finfo As New IO.FileInfo(.FileName)

                    If est IsNot Nothing Then
                        est.nombrePdfSugerido = finfo.Name
                    End If

                    'actualizo el listView en el formVerEstudios
                    If callerForm Is FormPrincipal Then FormVerEstudio.PreparaForm()

                    ' The wait cursor covers the whole build and output of the report, and it is
                    ' reset once the selected routine returns.
                    Cursor.Current = Cursors.WaitCursor

                    ' estudioImpresion must be set before dispatch, because the full and
                    ' single-sheet routines read it instead of taking the study as a parameter.
                    ' The quick report reads FormEstudio.datosEstudioRapido instead.
                    estudioImpresion = est
                    ' Only these three options produce output. The confirmation message below is
                    ' shown whatever the option is.
                    Select Case opcionImpresion
                        Case opcionesImpresion.ESTUDIO
                            estudioCompleto_imprimir(True, setLandscape, .FileName)
                        Case opcionesImpresion.ESTUDIO_UNA_HOJA
                            estudioUnaHoja_imprimir(True, setLandscape, .FileName)
                        Case opcionesImpresion.ESTUDIO_RAPIDO
                            estudioRapido_imprimir(True, setLandscape, .FileName)
                    End Select

                    Cursor.Current = Cursors.Default

                    Dim msg_out As MsgBoxResult = MsgBox(mainStrings.GetString("pdf_creado").ToUpper, MsgBoxStyle.Information, mainStrings.GetString("informacion").ToUpper)

                End If

            End With

        End Using

    End Sub

End Module
