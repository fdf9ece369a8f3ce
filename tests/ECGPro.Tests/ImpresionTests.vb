Imports System.IO
Imports System.Reflection

''' <summary>
''' Helpers of this file's fixtures: the windows a report opens (FormImpresion, the save and open
''' dialogs), a recorded study made through the program's screens, and reading a PDF back with
''' poppler's tools.
''' </summary>
Friend Module Informes

    ''' <summary>The reports' folder, in the program's temporary data folder.</summary>
    Function Archivo(nombre As String) As String
        ' Directory.CreateDirectory makes the informes folder on first use and only returns it
        ' afterwards, so each test gets a full path without creating the folder itself; for
        ' example, Archivo("visor.pdf") gives informes/visor.pdf under Programa.DataDir.
        Return Path.Combine(Directory.CreateDirectory(Path.Combine(Programa.DataDir, "informes")).FullName, nombre)
    End Function

    ''' <summary>The texts of the windows answered by Ventanas' handler, in order.</summary>
    Friend ReadOnly Vistas As New List(Of String)

    ''' <summary>
    ''' Answers the window on top (the answerer offers the first modal one, and a dialog may open
    ''' over another): FormImpresion with every part checked but those named and the one-page choice
    ''' and orientation as given; Mono's file dialogs with archivo; any other with respuesta.
    ''' </summary>
    Function Ventanas(archivo As String, Optional unaHoja As Boolean = False, Optional apaisada As Boolean = False,
                      Optional sinPartes As String() = Nothing, Optional respuesta As DialogResult = DialogResult.OK) As Func(Of Form, Boolean)
        ' The list is emptied when the handler is built, not when it first runs, so Vistas holds
        ' only the windows of the current Using block; the counts checked later (2 and 5) rely on
        ' this.
        Vistas.Clear()
        ' The window handed in is not used: the handler finds the top modal window itself, since
        ' the window it is offered may lie beneath a dialog opened over it.
        Return Function(w As Form)
                   ' The modal, visible form that comes last in Application.OpenForms is taken as
                   ' the one on top. Last throws if no form matches.
                   Dim t As Form = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Modal AndAlso f.Visible)
                   ' The text is recorded before the window is answered, so Vistas keeps the order
                   ' in which windows appeared.
                   Vistas.Add(ModalAnswerer.TextOf(t))
                   If TypeOf t Is FormImpresion Then
                       Dim fi As FormImpresion = CType(t, FormImpresion)
                       For Each c In {fi.CheckInfoPaciente, fi.CheckInfoEstudio, fi.CheckMarcas, fi.CheckMediciones, fi.CheckResultados}
                           ' A box is left unchecked only if its control Name is listed in
                           ' sinPartes. For example, {"CheckResultados"} clears the results box
                           ' and checks the other four; Nothing checks all five.
                           c.Checked = sinPartes Is Nothing OrElse Not sinPartes.Contains(c.Name)
                       Next
                       ' The one-page box and the landscape box are always set, so a choice left
                       ' by an earlier test never carries over.
                       fi.CheckEstudioUnaHoja.Checked = unaHoja
                       fi.CheckApaisada.Checked = apaisada
                       ' Posted, not called: printing opens more dialogs, which the answerer must see.
                       fi.BeginInvoke(New Action(AddressOf fi.Boton1.PerformClick))
                   ElseIf archivo IsNot Nothing AndAlso Controles(t).Any(Function(c) c.GetType.Name = "MWFFileView") Then
                       ' The file name is the file dialog's editable combo box.
                       Controles(t).OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = archivo
                       ' Reached only when archivo is given and the window holds a Mono file view.
                       ' With archivo Nothing, a file dialog falls through to the Else branch
                       ' below and is closed with respuesta instead.
                       t.AcceptButton.PerformClick()
                   Else
                       ' Message boxes, the printer dialogs and the "PDF created" notice all end
                       ' here. For example, passing DialogResult.Cancel with no archivo closes the
                       ' save dialog as cancelled.
                       t.DialogResult = respuesta
                       t.Close()
                   End If
                   ' True tells the answerer the window was dealt with, so it never applies its
                   ' own default here.
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Walks every descendant depth first, yielding each child before that child's own children;
    ''' the form passed in is not itself yielded.
    ''' </summary>
    Iterator Function Controles(c As Control) As IEnumerable(Of Control)
        For Each h As Control In c.Controls
            Yield h
            For Each n In Controles(h)
                Yield n
            Next
        Next
    End Function

    ''' <summary>Presses a key on a screen as the user does: through its KeyDown handler.</summary>
    Sub Tecla(f As Form, k As Keys)
        ' OnKeyDown is protected, so it is reached through reflection; Invoke still dispatches to
        ' any override, and the form's KeyDown handlers run without needing focus or KeyPreview.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(k)})
    End Sub

    Sub Espera(ms As Integer)
        ' The condition is never true, so the wait always runs its full ms, for example 1000 ms of
        ' trace before the marker in Registra.
        ModalAnswerer.WaitFor(Function() False, ms)
    End Sub

    Function Ejecuta(programa As String, args As String) As String
        ' UseShellExecute must be False to redirect standard output. Standard error is not
        ' redirected, and the exit code is never read.
        Dim psi As New ProcessStartInfo(programa, args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            ' All output is read before WaitForExit, so a tool filling the pipe cannot block while
            ' the test waits for it to exit.
            Dim salida As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return salida
        End Using
    End Function

    ''' <summary>Page count and the first page's size in points, as pdfinfo reads them (it fails on a file that is no PDF).</summary>
    Function Paginas(pdf As String, Optional ByRef ancho As Double = 0, Optional ByRef alto As Double = 0) As Integer
        ' The path is quoted so that a data folder containing spaces still reaches pdfinfo as one
        ' argument.
        Dim info As String = Ejecuta("pdfinfo", """" & pdf & """")
        ' For a line such as "Page size: 612 x 792 pts", the groups give 612 and 792. Val always
        ' reads a dot as the decimal point, whatever the culture.
        Dim m = Text.RegularExpressions.Regex.Match(info, "Page size:\s+([\d.]+) x ([\d.]+)")
        ' In a single-line If, both statements joined by the colon are conditional, so on no match
        ' ancho and alto keep the caller's values.
        If m.Success Then ancho = Val(m.Groups(1).Value) : alto = Val(m.Groups(2).Value)
        Dim n = Text.RegularExpressions.Regex.Match(info, "Pages:\s+(\d+)")
        ' Output with no Pages line, such as the empty output for a non-PDF, yields 0 rather than
        ' an exception.
        Return If(n.Success, CInt(n.Groups(1).Value), 0)
    End Function

    Function Texto(pdf As String, Optional pagina As Integer = 0) As String
        ' For pagina 2 the arguments are -f 2 -l 2 "file" -, so only that page is read; the
        ' trailing dash sends the text to stdout. With pagina 0, the whole document is read.
        Return Ejecuta("pdftotext", If(pagina > 0, "-f " & pagina & " -l " & pagina & " ", "") & """" & pdf & """ -")
    End Function

    ''' <summary>The images of a PDF as "page width height" lines (pdfimages -list), masks left out.</summary>
    Function Imagenes(pdf As String) As List(Of String)
        ' The first two lines are the pdfimages header. Rows of fewer than five fields, such as
        ' the final empty line, are dropped, and type "image" excludes smask and stencil rows. For
        ' example, "1 0 image 320 40 rgb …" becomes "1 320 40".
        Return Ejecuta("pdfimages", "-list """ & pdf & """").Split(CChar(vbLf)).Skip(2).
            Select(Function(l) l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)).
            Where(Function(c) c.Length > 4 AndAlso c(2) = "image").Select(Function(c) c(0) & " " & c(3) & " " & c(4)).ToList
    End Function

    ''' <summary>
    ''' Records a study of the patient the way the user does (F1, the patient list, Start, Play, a
    ''' marker with Space, Stop) and leaves FormEstudio showing it.
    ''' </summary>
    Sub Registra(pac As paciente, Optional motivo As String = "")
        Dim fp = Programa.Forms.FormPrincipal
        ' A selection left by an earlier test (SeleccionaEstudio picks a study in this list) is
        ' cleared before F1 is pressed.
        fp.ListBase.ClearSelected()
        Tecla(fp, Keys.F1)
        Dim fb = Programa.Forms.FormBasePacientes
        ' The patient is matched by id, so another instance of the same patient is found too.
        ' First throws if the patient is not in the list.
        fb.ListBase.SelectedItem = fb.ListBase.Items.Cast(Of paciente).First(Function(x) x.id = pac.id)
        fb.BotonSeleccionar.PerformClick()
        ' The reason is typed before Comenzar so the new study carries it; the tests later find it
        ' on page 1.
        Programa.Forms.FormNuevoEstudio.TextMotivos.Text = motivo
        Programa.Forms.FormNuevoEstudio.BotonComenzar.PerformClick()
        Dim fe = Programa.Forms.FormEstudio
        fe.BotonPlay.PerformClick()
        ' One second of trace comes before the marker and 1.5 s after it, so the recording has
        ' exactly one marker. That marker gives the two-page reports checked later.
        Espera(1000)
        Tecla(fe, Keys.Space)
        Espera(1500)
        fe.BotonStop.PerformClick()
    End Sub

    ''' <summary>Removes the patient and every study of it, and shows the main list again.</summary>
    Sub Borra(pac As paciente)
        ' leeEstudios runs before Estudios is filtered, so the patient's studies are taken from
        ' the list it leaves.
        modDatabase.leeEstudios(False)
        ' The matches are copied with ToList first, so removing a study cannot change the sequence
        ' being walked.
        For Each e As estudio In modDatabase.Estudios.Where(Function(x) x.idPaciente = pac.id).ToList
            ' A study's data is removed through its idData before the study record itself, and the
            ' patient only after all of its studies.
            modDatabase.eliminaEstudioData(e.idData)
            modDatabase.eliminaEstudio(e)
        Next
        modDatabase.eliminaPaciente(pac)
        ' Cleared so that no later test sees the deleted study as the loaded one.
        estudioCargado = Nothing
        ' The flag is set before PreparaForm so the main list is rebuilt, not kept with the
        ' deleted rows.
        Programa.Forms.FormPrincipal.readDatabase = True
        Programa.Forms.FormPrincipal.PreparaForm()
    End Sub
End Module

''' <summary>Print and PDF of every report, through FormImpresion and the PDF buttons.</summary>
<TestFixture>
Public Class ImpresionTests

    ''' <summary>
    ''' Set once in EstudioGuardado and shared by every test of the fixture; SeleccionaEstudio finds
    ''' est by its id.
    ''' </summary>
    Private pac As paciente
    Private est As estudio

    <OneTimeSetUp>
    Public Sub EstudioGuardado()
        pac = New paciente(modDatabase.mainDatabase) With {.nombre = "FIRULAIS", .especie = "CANINO", .raza = "CALLEJERO"}
        ' The id returned by agregaPaciente is stored on pac, and Registra and Borra match on it.
        pac.id = modDatabase.agregaPaciente(pac)
        ' The default OK answers any message the recording or the save raises.
        Using m As New ModalAnswerer(DialogResult.OK)
            Registra(pac, "TOS NOCTURNA")
            modComunicaciones.equipo.EnabledFeatures1 = 1 ' the purchase flag that lets a study be saved
            Programa.Forms.FormEstudio.BotonGuardar.PerformClick()
            ' Reset right after the save, so no other test records with saving enabled.
            modComunicaciones.equipo.EnabledFeatures1 = 0
            ' Read at once after BotonGuardar, before leaving the screen, as the study just saved.
            est = nuevoEstudio
            Programa.Forms.FormEstudio.BotonVolver.PerformClick()
        End Using
    End Sub

    <OneTimeTearDown>
    Public Sub Restaura()
        ' The patient and its studies are removed first; then the print choices return to all
        ' parts, several pages and portrait.
        Borra(pac)
        Dim fi = Programa.Forms.FormImpresion ' its boxes hold the parts chosen while the program runs
        For Each c In {fi.CheckInfoPaciente, fi.CheckInfoEstudio, fi.CheckMarcas, fi.CheckMediciones, fi.CheckResultados}
            c.Checked = True
        Next
        fi.CheckEstudioUnaHoja.Checked = False : fi.CheckApaisada.Checked = False
        ' The module-level flags are reset as well as the boxes, because
        ' FullReportFollowsThePartsAndTheOrientation sets them directly.
        imprime_EstudioUnaHoja = False : imprime_InfoPaciente = True : imprime_InfoEstudio = True
        imprime_Marcas = True : imprime_Mediciones = True : imprime_Resultados = True
        impresoraSiempreGeneraPdf = False
    End Sub

    Private Sub SeleccionaEstudio()
        Dim fp = Programa.Forms.FormPrincipal
        ' The report buttons act on the main list's selection, so each test picks the saved study
        ' first. First throws if it is not listed.
        fp.ListBase.SelectedItem = fp.ListBase.Items.Cast(Of estudio).First(Function(x) x.id = est.id)
    End Sub

    <Test>
    Public Sub StudyPdfFromTheMainWindowHasTheChosenPartsInLandscape()
        Dim pdf As String = Archivo("principal.pdf")
        SeleccionaEstudio()
        ' Landscape, several pages, and every part except the results.
        Using m As New ModalAnswerer(DialogResult.OK, Ventanas(pdf, False, True, {"CheckResultados"}))
            Programa.Forms.FormPrincipal.BotonPDF.PerformClick()
            ' The last window seen must be the notice that the PDF was made.
            Assert.That(Vistas.Last, Does.Contain("PDF"))
        End Using
        Dim ancho, alto As Double
        ' The marker recorded in EstudioGuardado gives the second page.
        Assert.That(Paginas(pdf, ancho, alto), [Is].EqualTo(2), "the data page and one page for the marker")
        Assert.That(ancho, [Is].GreaterThan(alto))
        Dim t As String = Texto(pdf, 1)
        Assert.That(t, Does.Contain("FIRULAIS").And.Contain("TOS NOCTURNA").And.Contain("MEDICIONES").And.Not.Contain("RESULTADOS"))
        ' (?m)^2$ matches a line that is only "2", the page number in the footer.
        Assert.That(Texto(pdf, 2), Does.Contain("principal.pdf").And.Match("(?m)^2$").And.Contain("Velocidad:"), "footer with the file name and page number, trace captions")
        ' Images on page 2 wider than 1000 pixels are taken as the traces; the width is the second
        ' field of each Imagenes line.
        Assert.That(Imagenes(pdf).Where(Function(i) i.StartsWith("2 ") AndAlso Val(i.Split(" "c)(1)) > 1000), [Is].Not.Empty, "the traces")
        Assert.That(Programa.Forms.FormPrincipal.Visible)
    End Sub

    <Test>
    Public Sub StudyPdfFromTheViewerOnOnePage()
        Dim pdf As String = Archivo("visor.pdf")
        SeleccionaEstudio()
        Programa.Forms.FormPrincipal.BotonVerEstudio.PerformClick()
        Dim fv = Programa.Forms.FormVerEstudio
        Assert.That(fv.Visible)
        ' One page, portrait, all parts. The Using block also covers BotonVolver, so any window
        ' raised on leaving is answered too.
        Using m As New ModalAnswerer(DialogResult.OK, Ventanas(pdf, True))
            fv.BotonPdf.PerformClick()
            fv.BotonVolver.PerformClick()
        End Using
        Dim ancho, alto As Double
        ' Even with the marker, the one-page choice gives a single page.
        Assert.That(Paginas(pdf, ancho, alto), [Is].EqualTo(1))
        Assert.That(ancho, [Is].LessThan(alto))
        Assert.That(Texto(pdf), Does.Contain("FIRULAIS").And.Contain("MEDICIONES").And.Contain("visor.pdf"))
        Assert.That(Programa.Forms.FormPrincipal.Visible)
    End Sub

    <Test>
    Public Sub StudyPdfFromTheStudyScreenAfterRecording()
        Dim pdf As String = Archivo("registro.pdf")
        ' Yes is both the default and Ventanas' answer, so the question on leaving an unsaved
        ' recording is answered Yes.
        Using m As New ModalAnswerer(DialogResult.Yes, Ventanas(pdf, respuesta:=DialogResult.Yes))
            Registra(pac, "SINCOPE")
            Dim fe = Programa.Forms.FormEstudio
            fe.BotonPdf.PerformClick()
            fe.BotonVolver.PerformClick() ' the unsaved recording is let go (Yes)
        End Using
        Assert.That(Paginas(pdf), [Is].EqualTo(2))
        ' No part was left out, so results appear along with the new reason.
        Assert.That(Texto(pdf, 1), Does.Contain("SINCOPE").And.Contain("RESULTADOS"))
        Assert.That(Programa.Forms.FormPrincipal.Visible)
    End Sub

    <Test>
    Public Sub QuickEcgReportPdf()
        Dim pdf As String = Archivo("rapido.pdf")
        Dim fp = Programa.Forms.FormPrincipal
        Using m As New ModalAnswerer(DialogResult.OK, Ventanas(pdf))
            ' F2 starts a quick ECG with no patient; with no marker pressed, the report is one
            ' page.
            Tecla(fp, Keys.F2)
            Dim fe = Programa.Forms.FormEstudio
            fe.BotonPlay.PerformClick()
            Espera(1500)
            fe.BotonStop.PerformClick()
            fe.BotonPdf.PerformClick()
            fe.BotonVolver.PerformClick()
        End Using
        Assert.That(Paginas(pdf), [Is].EqualTo(1))
        Assert.That(Texto(pdf), Does.Contain("DATOS DEL PACIENTE").And.Contain("Velocidad:"))
        Assert.That(Imagenes(pdf).Where(Function(i) Val(i.Split(" "c)(1)) > 1000), [Is].Not.Empty, "the traces")
        Assert.That(fp.Visible)
    End Sub

    <Test>
    Public Sub CancellingTheSaveDialogWritesNoPdf()
        SeleccionaEstudio()
        ' The current directory is listed before, to show that no file lands there once the save
        ' is cancelled.
        Dim antes As String() = Directory.GetFiles(Environment.CurrentDirectory)
        ' FormImpresion is still accepted by the handler's first branch; only the save dialog gets
        ' Cancel, because archivo is Nothing.
        Using m As New ModalAnswerer(DialogResult.Cancel, Ventanas(Nothing, respuesta:=DialogResult.Cancel))
            Programa.Forms.FormPrincipal.BotonPDF.PerformClick()
            Assert.That(Vistas, Has.Count.EqualTo(2), "print options and the save dialog, no 'PDF created'")
        End Using
        ' EquivalentTo compares the two lists without regard to order.
        Assert.That(Directory.GetFiles(Environment.CurrentDirectory), [Is].EquivalentTo(antes))
    End Sub

    <Test>
    Public Sub PaperPrintingStopsAtThePrinterAndTheProgramGoesOn()
        Dim pdf As String = Archivo("siempre.pdf")
        SeleccionaEstudio()
        ' Set before printing and restored in Finally, even when an assertion fails.
        impresoraSiempreGeneraPdf = True
        Try
            Using m As New ModalAnswerer(DialogResult.OK, Ventanas(pdf))
                Programa.Forms.FormPrincipal.BotonImprimir.PerformClick()
                ' print options, the printer dialog, .NET's printing with no printer, then the PDF
                Assert.That(Vistas.Count, [Is].EqualTo(5), String.Join(" | ", Vistas))
                ' The third window is the one .NET's printing shows with no printer.
                Assert.That(Vistas(2), Does.Contain("printer"))
            End Using
        Finally
            impresoraSiempreGeneraPdf = False
        End Try
        Assert.That(Paginas(pdf), [Is].EqualTo(2), "always-PDF makes the PDF after printing")
        Assert.That(Programa.Forms.FormPrincipal.Visible)
    End Sub

    ''' <summary>The full report's list: each part only when chosen, one page per marker (or one trace page), the orientation asked.</summary>
    <Test>
    Public Sub FullReportFollowsThePartsAndTheOrientation()
        SeleccionaEstudio()
        Programa.Forms.FormVerEstudio.PreparaForm() ' loads the study's record, as the report buttons do
        ' The report routines are called directly below, so the study they print is set by hand,
        ' as the report buttons would set it.
        estudioImpresion = estudioCargado
        ' The key order must follow c(0) to c(3): patient, study, results, measurements.
        Dim titulos As New Dictionary(Of String, String) From {
            {"INFORMACIÓN DEL PACIENTE", "InfoPaciente"}, {"INFORMACIÓN DEL ESTUDIO", "InfoEstudio"},
            {"RESULTADOS", "Resultados"}, {"MEDICIONES", "Mediciones"}}
        ' Each row holds the patient, study, results, measurements and markers flags: all on, all
        ' off, and the two alternations.
        Dim casos As Boolean()() = {
            New Boolean() {True, True, True, True, True}, New Boolean() {False, False, False, False, False},
            New Boolean() {True, False, True, False, True}, New Boolean() {False, True, False, True, False}}
        Try
            For Each c In casos
                imprime_InfoPaciente = c(0) : imprime_InfoEstudio = c(1) : imprime_Resultados = c(2) : imprime_Mediciones = c(3) : imprime_Marcas = c(4)
                ' The file is named after the flags; for example, {True, False, True, False, True}
                ' gives partes10101.pdf.
                Dim pdf As String = Archivo("partes" & String.Join("", c.Select(Function(b) If(b, 1, 0))) & ".pdf")
                ' Orientation follows c(0), so cases 1 and 3 are landscape and cases 2 and 4
                ' portrait.
                Dim apaisada As Boolean = c(0)
                modPrinterPlus.estudioCompleto_imprimir(True, If(apaisada, ownControls.printer.ESTADOS_LANDSCAPE.LANDSCAPE, ownControls.printer.ESTADOS_LANDSCAPE.PORTRAIT), pdf)
                Dim ancho, alto As Double
                ' Two pages in every case: with markers off, page 2 remains but lacks the marker
                ' text.
                Assert.That(Paginas(pdf, ancho, alto), [Is].EqualTo(2), pdf)
                Assert.That(ancho > alto, [Is].EqualTo(apaisada), pdf)
                Dim t As String = Texto(pdf, 1)
                Dim esperados As Boolean() = {c(0), c(1), c(2), c(3)}
                ' The titles found on page 1 are compared in order; for example, case 3 expects
                ' {True, False, True, False}.
                Assert.That(titulos.Keys.Select(Function(k) t.Contains(k)), [Is].EqualTo(esperados), pdf)
                Assert.That(Texto(pdf, 2), If(c(4), Does.Contain("marcador"), Does.Not.Contain("marcador")), pdf & ": the marker's page")
            Next
        Finally
            ' All five flags are restored even if the loop stopped on a failed assertion.
            imprime_InfoPaciente = True : imprime_InfoEstudio = True : imprime_Resultados = True : imprime_Mediciones = True : imprime_Marcas = True
        End Try
    End Sub

    ''' <summary>The measurements part: the marked complex and its values once measured, a note before.</summary>
    <Test>
    Public Sub MeasurementsArePrintedOnceTaken()
        SeleccionaEstudio()
        Programa.Forms.FormVerEstudio.PreparaForm()
        estudioImpresion = estudioCargado
        Dim e As Global.ecg.ecg = modComunicaciones.ecg
        Dim sinMedir As String = Archivo("sinmedir.pdf"), unaHoja As String = Archivo("medida.pdf"), completo As String = Archivo("medidacompleta.pdf")
        Dim vertical As ownControls.printer.ESTADOS_LANDSCAPE = ownControls.printer.ESTADOS_LANDSCAPE.PORTRAIT
        Try
            ' Cleared first, so sinmedir.pdf is printed with no measurement at all.
            e.mediciones_clear()
            modPrinterPlus.estudioUnaHoja_imprimir(True, vertical, sinMedir)
            ' The points of one complex, as FormMediciones marks them on the trace.
            e.medicionesComienzo = 100 : e.medicionesFin = 520
            ' The points are in trace order within 100–520: P onset 150, P end 190, Q 220, R 235,
            ' J 260, T onset 300, T end 380, next R 500.
            e.mediciones_inicioOndaP = 150 : e.mediciones_finOndaP = 190 : e.mediciones_inicioOndaQ = 220 : e.mediciones_puntoR = 235
            e.mediciones_puntoJ = 260 : e.mediciones_inicioOndaT = 300 : e.mediciones_finOndaT = 380 : e.mediciones_proximoPuntoR = 500
            ' The state is set after all the points, so both prints below see a complete complex.
            e.medicionesEstado = Global.ecg.ecg.mediciones_estados.CON_MEDICIONES
            modPrinterPlus.estudioUnaHoja_imprimir(True, vertical, unaHoja)
            modPrinterPlus.estudioCompleto_imprimir(True, vertical, completo)
        Finally
            ' Cleared in Finally, so no other test prints these measurements.
            e.mediciones_clear()
        End Try
        ' Only the text before the first period is compared; a string with no period is used
        ' whole.
        Dim nota As String = mainStrings.GetString("sin_mediciones").Split("."c)(0) ' "Sin mediciones"
        Assert.That(Texto(sinMedir), Does.Contain(nota).And.Not.Contain("QRS:"))
        Assert.That(Texto(unaHoja), Does.Contain("PR:").And.Contain("QRS:").And.Contain("QT:").And.Not.Contain(nota))
        Assert.That(Texto(completo, 1), Does.Contain("MEDICIONES").And.Not.Contain(nota))
        Assert.That(Imagenes(completo).Where(Function(i) i.StartsWith("1 ") AndAlso Val(i.Split(" "c)(1)) > 1000), [Is].Not.Empty, "the measured complex")
    End Sub

End Class

''' <summary>The general settings (FormConfigGeneral), and the language switch beneath it.</summary>
<TestFixture>
Public Class ConfigGeneralTests

    ''' <summary>Chooses valor in the program's option list (FormCombo); other windows are left to the answerer.</summary>
    Private Shared Function Elige(valor As String) As Func(Of Form, Boolean)
        Return Function(w As Form)
                   ' Returning False leaves every window but the option list to the answerer's
                   ' default.
                   If TypeOf w IsNot FormCombo Then Return False
                   Dim fc As FormCombo = CType(w, FormCombo)
                   fc.ComboList.SelectedItem = valor
                   fc.Boton1.PerformClick()
                   Return True
               End Function
    End Function

    Private Sub CambiaIdioma(valor As String)
        ' The answerer picks valor in the option list that BotonIdioma opens.
        Using m As New ModalAnswerer(DialogResult.OK, Elige(valor))
            Programa.Forms.FormConfigGeneral.BotonIdioma.PerformClick()
        End Using
    End Sub

    Private Function Config() As String
        ' CFG_DIR is joined by plain concatenation, so it must end in a separator.
        Return File.ReadAllText(CFG_DIR & "config.ini")
    End Function

    <Test>
    Public Sub LanguageSwitchChangesTheOpenScreensAndIsReadOnTheNextStart()
        Dim fp = Programa.Forms.FormPrincipal, fc = Programa.Forms.FormConfigGeneral, fe = Programa.Forms.FormEstudio
        ' The Spanish caption is kept so the return to Spanish can be checked after Finally.
        Dim salirEs As String = fp.BotonSalir.Text
        Tecla(fp, Keys.F6)
        ' The bounds are taken before the switch, to show the open screen is not rebuilt at
        ' another place or size.
        Dim lugar As Rectangle = fc.Bounds
        Try
            CambiaIdioma("ENGLISH")
            Assert.That({fc.LabelIdioma.Text, fc.BotonVolver.Text, fp.BotonSalir.Text}, [Is].EqualTo({"ENGLISH", "F1 BACK", "F9 EXIT"}))
            Assert.That(fc.Bounds, [Is].EqualTo(lugar), "the open screen keeps its place and size")
            ' No keeps the program running; m.Seen then shows that the exit question was also
            ' translated.
            Using m As New ModalAnswerer(DialogResult.No)
                fc.BotonSalir.PerformClick()
                Assert.That(m.Seen, [Is].EqualTo({"Do you want to exit the program?"}), "the messages too")
            End Using
            fc.BotonGuardar.PerformClick()
            Assert.That(Config(), Does.Contain("IDIOMA=ENGLISH"))
            ' idioma is emptied, so only readConfig reading the saved file can set it back to
            ' ENGLISH.
            idioma = "" : readConfig()
            Assert.That(idioma, [Is].EqualTo("ENGLISH"))
            ' The recording screen, built in the other language, is still laid out for its mode.
            fc.BotonVolver.PerformClick()
            ' F2 opens the recording screen after the switch, so its layout is checked in English.
            Tecla(fp, Keys.F2)
            Assert.That(fe.BotonPlay.Text, [Is].EqualTo("F2 START"))
            Assert.That(fe.TableBotonera.GetRow(fe.BotonEditarDatos), [Is].EqualTo(4))
            Assert.That(fe.BotonEditarDatos.Visible And fe.BotonPlay.Visible And Not fe.BotonMarcadores.Visible)
            fe.BotonVolver.PerformClick()
            ' F6 reopens the settings, so Finally starts from the same screen whether or not the
            ' test failed.
            Tecla(fp, Keys.F6)
        Finally
            ' The language is set back, saved and closed even after a failed assertion, so the
            ' following tests run in Spanish.
            CambiaIdioma("CASTELLANO")
            fc.BotonGuardar.PerformClick()
            fc.BotonVolver.PerformClick()
        End Try
        Assert.That(fp.BotonSalir.Text, [Is].EqualTo(salirEs))
        Assert.That(Config(), Does.Contain("IDIOMA=CASTELLANO"))
        Assert.That(fp.Visible)
    End Sub

    ''' <summary>A quick ECG recorded and made into a PDF from the main window, as the user does.</summary>
    Private Sub PdfRapido(pdf As String)
        Dim fe = Programa.Forms.FormEstudio
        Tecla(Programa.Forms.FormPrincipal, Keys.F2)
        fe.BotonPlay.PerformClick()
        ' 800 ms of trace and no marker, so the quick report is one page.
        Espera(800)
        fe.BotonStop.PerformClick()
        Using m As New ModalAnswerer(DialogResult.OK, Ventanas(pdf))
            fe.BotonPdf.PerformClick()
            fe.BotonVolver.PerformClick()
        End Using
    End Sub

    <Test>
    Public Sub HeaderImageIsChosenPrintedAndCleared()
        Dim fp = Programa.Forms.FormPrincipal, fc = Programa.Forms.FormConfigGeneral
        Dim logo As String = Archivo("logo.png"), conLogo As String = Archivo("conlogo.pdf"), sinLogo As String = Archivo("sinlogo.pdf")
        ' A 320×40 image, so it can be found in the PDF by its size alone.
        Using b As New Bitmap(320, 40)
            Graphics.FromImage(b).Clear(Color.SteelBlue)
            b.Save(logo, Imaging.ImageFormat.Png)
        End Using
        Tecla(fp, Keys.F6)
        ' Ventanas answers the open dialog with the logo's path.
        Using m As New ModalAnswerer(DialogResult.OK, Ventanas(logo))
            fc.BotonEncabezadoPagina.PerformClick()
            Assert.That(fc.LabelImagenEncabezado.Text, [Is].EqualTo("IMAGEN"))
            ' The chosen image is kept as imagenEncabezado.bmp in the settings folder, and
            ' clearing it becomes possible.
            Assert.That(File.Exists(CFG_DIR & "imagenEncabezado.bmp") And fc.BotonClrEncabezadoPagina.Enabled)
            fc.BotonVolver.PerformClick()
        End Using
        PdfRapido(conLogo)
        Tecla(fp, Keys.F6)
        ' The default OK answers any question the clear raises.
        Using m As New ModalAnswerer(DialogResult.OK)
            fc.BotonClrEncabezadoPagina.PerformClick()
            Assert.That(fc.LabelImagenEncabezado.Text, [Is].EqualTo("NINGUNO SELECCIONADO"))
            Assert.That(File.Exists(CFG_DIR & "imagenEncabezado.bmp"), [Is].False)
            fc.BotonVolver.PerformClick()
        End Using
        PdfRapido(sinLogo)
        ' "1 320 40" is an image on page 1 at the logo's size, in the form Imagenes returns.
        Assert.That(Imagenes(conLogo), Has.Member("1 320 40"), "the header on the page")
        Assert.That(Imagenes(sinLogo), Has.No.Member("1 320 40"))
        Assert.That(fp.Visible)
    End Sub

    <Test>
    Public Sub AlwaysPdfIsSavedAndThePrinterAndTestPageGoToThePrinter()
        Dim fp = Programa.Forms.FormPrincipal, fc = Programa.Forms.FormConfigGeneral
        ' Upper-cased, as the option list and the settings label show them.
        Dim si As String = mainStrings.GetString("si").ToUpper, no As String = mainStrings.GetString("no").ToUpper
        Tecla(fp, Keys.F6)
        Try
            ' Elige answers the option list; the printer dialog and the test page's windows get
            ' OK.
            Using m As New ModalAnswerer(DialogResult.OK, Elige(si))
                fc.BotonImprimirSiemprePdf.PerformClick()
                Assert.That(fc.LabelImprimirSiemprePdf.Text, [Is].EqualTo(si))
                Assert.That(fc.BotonGuardar.Enabled)
                fc.BotonGuardar.PerformClick()
                Assert.That(Config(), Does.Contain("IMPRESORA_GENERA_PDF=1"))
                ' No printer here: the printer dialog changes nothing, the test page stops at .NET's printing.
                fc.BotonImpresora.PerformClick()
                ' With no printer, the printer name stays empty.
                Assert.That(impresoraNombre, [Is].EqualTo(""))
                fc.BotonPaginaPrueba.PerformClick()
                Assert.That(m.Seen, [Is].EqualTo({"SELECCIONE UNA OPCIÓN", "Print", "Print", "No printers are installed."}))
            End Using
            Assert.That(fc.Visible)
        Finally
            ' Set back to no and saved in Finally, so no later test prints to PDF as well.
            Using m As New ModalAnswerer(DialogResult.OK, Elige(no))
                fc.BotonImprimirSiemprePdf.PerformClick()
            End Using
            fc.BotonGuardar.PerformClick()
            fc.BotonVolver.PerformClick()
        End Try
        Assert.That(impresoraSiempreGeneraPdf, [Is].False)
        Assert.That(Config(), Does.Contain("IMPRESORA_GENERA_PDF=0"))
    End Sub

End Class

''' <summary>About.</summary>
<TestFixture>
Public Class AcercaDeTests

    <Test>
    Public Sub AboutShowsVersionSystemProcessorAndMemoryAndHelpKeepsTheProgram()
        Dim fp = Programa.Forms.FormPrincipal, fa = Programa.Forms.FormAcercaDe
        ' F7 opens About from the main window.
        Tecla(fp, Keys.F7)
        Assert.That(fa.Visible)
        Assert.That(fa.LabelVersion.Text, Does.Match("^ECGPro \d+\.\d+\.\d+$"))
        Assert.That(fa.LabelOS.Text, [Is].EqualTo(New Microsoft.VisualBasic.Devices.ComputerInfo().OSFullName.Trim))
        ' The first "model name" line of Linux's /proc/cpuinfo; the part after the first colon is
        ' the model.
        Dim modelo As String = File.ReadAllLines("/proc/cpuinfo").First(Function(l) l.StartsWith("model name")).Split(":"c)(1).Trim
        Assert.That(fa.LabelPC.Text, Does.StartWith(modelo & " (").And.EndsWith("Mhz)"))
        ' For example, "RAM: 7856.00 Mbytes (7.67 Gbytes)".
        Dim ram = Text.RegularExpressions.Regex.Match(fa.LabelPC2.Text, "^RAM: (\d+)\.00 Mbytes \((\d+\.\d\d) Gbytes\)$")
        Assert.That(ram.Success, fa.LabelPC2.Text)
        ' 8,237,613,056 bytes / 1,048,576 gives 7856, within the 1 MB allowed.
        Assert.That(CDbl(ram.Groups(1).Value), [Is].EqualTo(New Microsoft.VisualBasic.Devices.ComputerInfo().TotalPhysicalMemory / 1048576).Within(1))
        Using m As New ModalAnswerer(DialogResult.OK)
            fa.BotonAyuda.PerformClick()
            ' Half a second lets help open under the answerer before the program is checked.
            Espera(500)
        End Using
        Assert.That(fa.Visible And Not fa.IsDisposed And Not fp.IsDisposed, "help leaves the program running")
        ' F1 on About returns to the main window.
        Tecla(fa, Keys.F1)
        Assert.That(fp.Visible And Not fa.Visible)
    End Sub

End Class

''' <summary>Exit, and the confirmation beneath it.</summary>
<TestFixture>
Public Class SalirTests

    <Test>
    Public Sub NoKeepsTheProgramRunningFromEveryMainScreen()
        Dim fp = Programa.Forms.FormPrincipal, fc = Programa.Forms.FormConfigGeneral
        ' Each screen, with the keys that open it from the main window and from the settings.
        Dim pantallas As New List(Of (Form, Keys, Keys)) From {
            (fp, Keys.None, Keys.None), (fc, Keys.F6, Keys.None), (Programa.Forms.FormConfigDB, Keys.F6, Keys.F4),
            (Programa.Forms.FormAcercaDe, Keys.F7, Keys.None), (Programa.Forms.FormBasePacientes, Keys.F5, Keys.None)}
        For Each p In pantallas
            Dim f As Form = p.Item1
            ' Both keys are pressed for every screen, the main key first, so the settings are open
            ' when the second key arrives.
            Tecla(fp, p.Item2)
            Tecla(fc, p.Item3)
            Using m As New ModalAnswerer(DialogResult.No)
                ' Find searches nested controls; (0) throws if the screen has no BotonSalir.
                CType(f.Controls.Find("BotonSalir", True)(0), Button).PerformClick()
                Tecla(f, Keys.F9)
                f.Close()
                ' Each of the three ways asks once, and No answers every time.
                Assert.That(m.Seen, [Is].EqualTo(Enumerable.Repeat("¿Desea salir del programa?", 3)), f.Name & ": button, F9, closing")
            End Using
            Assert.That(f.Visible And Not f.IsDisposed, f.Name)
            ' Each screen but the main one is left with BotonVolver, so the next pair of keys
            ' starts from the main window.
            If f IsNot fp Then CType(f.Controls.Find("BotonVolver", True)(0), Button).PerformClick()
        Next
        Assert.That(fp.Visible)
    End Sub

    ''' <summary>
    ''' Yes runs EndProgram, which ends with Application.Exit; here every window's closing refuses
    ''' that call, so the test process goes on, and shows what Exit was asked.
    ''' </summary>
    <Test>
    Public Sub YesEndsTheProgramWithItsSettingsWritten()
        Dim fp = Programa.Forms.FormPrincipal
        ' The windows are listed before F9, and only these receive the handler.
        Dim ventanas As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
        Dim pedidos As New List(Of String)
        Dim retiene As FormClosingEventHandler = Sub(o, e)
                                                     ' Only closings from Application.Exit are refused
                                                     ' and recorded; any other close goes through.
                                                     If e.CloseReason <> CloseReason.ApplicationExitCall Then Return
                                                     pedidos.Add(CType(o, Form).Name)
                                                     e.Cancel = True
                                                 End Sub
        ' The private static field saliendo of ECGPro.modMain is reached by reflection, so Finally
        ' can set it back to False.
        Dim saliendo As FieldInfo = GetType(FormPrincipal).Assembly.GetType("ECGPro.modMain").GetField("saliendo", BindingFlags.NonPublic Or BindingFlags.Static)
        ' An empty temporary file is made, to be checked for deletion on exit.
        Dim temporal As String = TMP_DIR & "resto.tmp"
        File.WriteAllText(temporal, "")
        ' The settings text is kept, so any change the exit writes can be detected.
        Dim settings As String = File.ReadAllText(CFG_DIR & "config.ini")
        ventanas.ForEach(Sub(f) AddHandler f.FormClosing, retiene)
        Try
            Using m As New ModalAnswerer(DialogResult.Yes)
                Tecla(fp, Keys.F9)
                Assert.That(m.Seen, [Is].EqualTo({"¿Desea salir del programa?"}))
            End Using
            Assert.That(pedidos, [Is].Not.Empty, "the program asked to close its windows and end")
            Assert.That(File.Exists(temporal), [Is].False, "temporary files deleted")
            ' The file must equal the saved text and already hold the current language.
            Assert.That(File.ReadAllText(CFG_DIR & "config.ini"), [Is].EqualTo(settings).And.Contain("IDIOMA=" & idioma))
        Finally
            ' The handlers are removed and saliendo reset even on failure, so the program goes on
            ' normally for later tests.
            ventanas.ForEach(Sub(f) RemoveHandler f.FormClosing, retiene)
            saliendo.SetValue(Nothing, False)
        End Try
        Assert.That(fp.Visible)
    End Sub

End Class
