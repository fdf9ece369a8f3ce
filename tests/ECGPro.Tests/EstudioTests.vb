Imports System.IO
Imports System.Reflection

''' <summary>What the study tests share: keys, dialogs answered step by step, the drawn trace.</summary>
Friend NotInheritable Class Ui

    ''' <summary>Raises a protected On... handler of a control (keys, mouse, double click) as the user would.</summary>
    Friend Shared Sub Evento(c As Control, metodo As String, e As EventArgs)
        ' Looks the handler up by name among non-public instance methods, with a one-parameter
        ' signature taken from the runtime type of e, and calls it on c. KeyEventArgs therefore
        ' selects OnKeyDown(KeyEventArgs), and EventArgs.Empty selects OnDoubleClick(EventArgs).
        c.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        ' Pumps the message queue so that actions posted with BeginInvoke, repaints and dialogs
        ' started by the handler run before the caller checks any state.
        Application.DoEvents()
    End Sub

    ''' <summary>The control as it is drawn.</summary>
    Friend Shared Function Foto(c As Control) As Bitmap
        ' The bitmap matches the control's full size, so pixel coordinates in the bitmap equal the
        ' control's client coordinates used by GetItemRectangle and the mouse events.
        Dim b As New Bitmap(c.Width, c.Height)
        c.DrawToBitmap(b, New Rectangle(0, 0, c.Width, c.Height))
        Return b
    End Function

    ''' <summary>Whether every row of the list shows dark text on a light ground (or light on dark).</summary>
    Friend Shared Function Legible(l As ListBox) As Boolean
        Using b As Bitmap = Foto(l)
            Return Enumerable.Range(0, l.Items.Count).All(
                Function(i)
                    ' Clips the row to the picture. A row scrolled wholly out of view yields an
                    ' empty rectangle, so it has no pixels and makes the whole result False.
                    Dim r As Rectangle = Rectangle.Intersect(l.GetItemRectangle(i), New Rectangle(0, 0, b.Width, b.Height))
                    ' The query is lazy, so each Any below reads the pixels again and stops at its
                    ' first match. GetBrightness runs from 0 (black) to 1 (white).
                    Dim luz = From x In Enumerable.Range(r.X, r.Width) From y In Enumerable.Range(r.Y, r.Height) Select b.GetPixel(x, y).GetBrightness
                    ' The row needs at least one dark pixel and one light pixel, whichever is text
                    ' and whichever is ground. A row in one flat tone fails, and so does a row
                    ' whose tones all fall between 0.35 and 0.55.
                    Return luz.Any(Function(v) v < 0.35) AndAlso luz.Any(Function(v) v > 0.55)
                End Function)
        End Using
    End Function

    ''' <summary>The lines of dark text drawn inside the button's border: bands of rows with dark pixels.</summary>
    Friend Shared Function Renglones(boton As Button) As Integer
        ' n counts bands, and antes records whether the previous scanned row had a dark pixel.
        Dim n As Integer = 0, antes As Boolean = False
        Using b As Bitmap = Foto(boton)
            ' Rows and columns 5 pixels in from each edge are skipped, so the button's border is
            ' never counted. Range(5, Width - 10) covers x = 5 to Width - 6.
            For y As Integer = 5 To b.Height - 6
                Dim oscura As Boolean = Enumerable.Range(5, b.Width - 10).Any(Function(x) b.GetPixel(x, y).GetBrightness < 0.3)
                ' A band is counted only where a dark row follows a row without dark pixels. For
                ' example, dark rows 10–22, then light rows 23–27, then dark rows 28–40 give n =
                ' 2.
                If oscura And Not antes Then n += 1
                antes = oscura
            Next
        End Using
        Return n
    End Function

    ''' <summary>Drags the scroll bar's thumb as far as the mouse goes to the left or right.</summary>
    Friend Shared Sub Arrastra(b As ScrollBar, derecha As Boolean)
        ' Reads the private thumb_pos field of ScrollBar by reflection to get the thumb's
        ' rectangle in the bar's client coordinates.
        Dim t As Rectangle = CType(GetType(ScrollBar).GetField("thumb_pos", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(b), Rectangle)
        ' The target x is the bar's far edge (Width, just past the last pixel) or 0. Moving there
        ' pushes the thumb as far as it can go, wherever it starts.
        Dim y As Integer = b.Height \ 2, x As Integer = If(derecha, b.Width, 0)
        ' Down, move and up must come in this order: the press lands on the thumb's centre so the
        ' bar starts dragging, and only then does the move carry the thumb.
        Evento(b, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, t.X + t.Width \ 2, y, 0))
        Evento(b, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x, y, 0))
        Evento(b, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    ''' <summary>Clicks the scroll bar's right arrow.</summary>
    Friend Shared Sub FlechaDerecha(b As ScrollBar)
        ' Two pixels in from the right end, halfway down, lies on the right arrow of a horizontal
        ' bar. The press followed by the release makes one click.
        Evento(b, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, b.Width - 2, b.Height \ 2, 0))
        Evento(b, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, b.Width - 2, b.Height \ 2, 0))
    End Sub

    Friend Shared Sub Pulsa(c As Control, k As Keys)
        ' Only OnKeyDown is raised, with no KeyPress or KeyUp, so only KeyDown handlers (the F
        ' keys, Space and Enter used by these tests) react.
        Evento(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    Friend Shared Function Paso(f As Form, a As Action) As KeyValuePair(Of Form, Action)
        ' Key is the form whose modal opening lets the step run, and Value is what runs inside it.
        Return New KeyValuePair(Of Form, Action)(f, a)
    End Function

    ''' <summary>Picks item i of the FormCombo list (MiCombo) and accepts it.</summary>
    Friend Shared Function Elige(i As Integer) As KeyValuePair(Of Form, Action)
        Return Paso(Programa.Forms.FormCombo, Sub()
                                                  ' Selecting the index comes first, because Boton1
                                                  ' accepts whatever item is selected when it is
                                                  ' clicked.
                                                  Programa.Forms.FormCombo.ComboList.SelectedIndex = i
                                                  Programa.Forms.FormCombo.Boton1.PerformClick()
                                              End Sub)
    End Function

    ''' <summary>Types t into FormInput (MiInputBox) and accepts it.</summary>
    Friend Shared Function Escribe(t As String) As KeyValuePair(Of Form, Action)
        Return Paso(Programa.Forms.FormInput, Sub()
                                                  Programa.Forms.FormInput.TextInput.Text = t
                                                  Programa.Forms.FormInput.Boton1.PerformClick()
                                              End Sub)
    End Function

    ''' <summary>
    ''' A ModalAnswerer handler taking the steps in turn, each once its dialog is open (a dialog opened from
    ''' another is reached this way too); message boxes close with the answer.
    ''' </summary>
    Friend Shared Function Pasos(ParamArray p As KeyValuePair(Of Form, Action)()) As Func(Of Form, Boolean)
        ' n is captured by the returned closure and counts the steps already posted. It persists
        ' across calls, so one Pasos handler is used up once n reaches p.Length.
        Dim n As Integer = 0
        Return Function(f As Form)
                   ' Steps fire strictly in order. Step n waits until its own form is visible and
                   ' modal, and later steps are not looked at until it has fired.
                   If n < p.Length AndAlso p(n).Key.Visible AndAlso p(n).Key.Modal Then
                       ' BeginInvoke posts the action rather than running it here, so it runs from
                       ' the modal loop after the handler returns. n advances at once so the same
                       ' step is never posted twice.
                       f.BeginInvoke(p(n).Value) : n += 1
                       Return True
                   End If
                   ' While steps remain, a form of type ownControls.formPlus is claimed (True) and
                   ' left open for a later step. Message boxes, and every form once the steps are
                   ' used up, get False and so take the answerer's own answer.
                   Return TypeOf f Is ownControls.formPlus AndAlso n < p.Length
               End Function
    End Function

    ''' <summary>The bands (rows of the layout) of the canvas with trace drawn in them: white pixels (also where
    ''' antialiased) below the band's titles and beat ticks, right of the margin.</summary>
    Friend Shared Function Bandas(c As ownControls.canvas, filas As Integer) As List(Of Integer)
        Dim r As New List(Of Integer)
        Using b As Bitmap = Foto(c)
            ' alto splits the height evenly by integer division. For example, Height 700 and 7
            ' rows give alto = 100, so row 3 spans y = 300 to 399. x0 skips the margin plus 8
            ' units scaled by escalaX.
            Dim alto As Integer = c.Height \ filas, x0 As Integer = CInt(c.areaDibujo.X + 8 * c.escalaX)
            For f As Integer = 0 To filas - 1
                ' Each row is scanned from 4·escalaY below its top, leaving out its titles and
                ' ticks.
                For y As Integer = CInt(f * alto + 4 * c.escalaY) To (f + 1) * alto - 1
                    ' A pixel counts as trace when it is light (brightness above 0.45) and barely
                    ' saturated (saturation below 0.5), so coloured pixels are ignored. Exit For
                    ' stops at the first hit, so each row is added at most once and the list stays
                    ' in ascending order.
                    If Enumerable.Range(x0, c.Width - x0).Any(Function(x) b.GetPixel(x, y).GetBrightness > 0.45 AndAlso b.GetPixel(x, y).GetSaturation < 0.5) Then r.Add(f) : Exit For
                Next
            Next
        End Using
        Return r
    End Function

    ''' <summary>Opens a pending study of a new patient from the main list (F1, Yes, Comenzar) and returns it.</summary>
    Friend Shared Function AbreEstudio(nombre As String) As estudio
        ' The patient and the study are written directly through agregaPaciente and agregaEstudio,
        ' and the ids these return are stored back on the objects. Borra uses those ids to remove
        ' the rows afterwards.
        Dim pac As New paciente(mainDatabase) With {.nombre = nombre}
        pac.id = agregaPaciente(pac)
        Dim e As New estudio(mainDatabase) With {.idPaciente = pac.id, .hora = Now, .motivos = "CONTROL"}
        e.id = agregaEstudio(e)
        Dim fp As FormPrincipal = Programa.Forms.FormPrincipal
        ' readDatabase = True makes PreparaForm reload the list, so the study just inserted is
        ' there to be selected. First throws if it is missing.
        fp.readDatabase = True : fp.PreparaForm()
        fp.ListBase.SelectedItem = fp.ListBase.Items.Cast(Of estudio).First(Function(x) x.id = e.id)
        ' Any dialog raised inside this block is answered Yes.
        Using m As New ModalAnswerer(DialogResult.Yes)
            Pulsa(fp, Keys.F1)
            Programa.Forms.FormNuevoEstudio.BotonComenzar.PerformClick()
        End Using
        ' Returns the program's nuevoEstudio, the study it actually opened, not the local e.
        ' Callers compare ids when they need to know which study it was.
        Return nuevoEstudio
    End Function

    ''' <summary>Play, records about n samples, Space drops a marker halfway, Stop.</summary>
    Friend Shared Sub Graba(n As Integer, Optional durante As Action = Nothing)
        Dim fe As FormEstudio = Programa.Forms.FormEstudio
        Using m As New ModalAnswerer(DialogResult.OK)
            Pulsa(fe, Keys.F2)
            ' The Stop button shows once recording has begun. Joining m.Seen puts the text of any
            ' dialog that came up into the failure message.
            Assert.That(fe.BotonStop.Visible, [Is].True, String.Join("|", m.Seen))
            ' Waits, with a limit of 3·n, for more than half the samples. With n = 2500 the marker
            ' from Space therefore falls after sample 1250, and PlayDraws… checks that it lies
            ' between N\2 and N.
            ModalAnswerer.WaitFor(Function() modComunicaciones.ecg.CantidadPuntos > n \ 2, 3 * n)
            Pulsa(fe, Keys.Space)
            ModalAnswerer.WaitFor(Function() modComunicaciones.ecg.CantidadPuntos > n, 3 * n)
            ' durante runs while the recording is still live, so it sees the trace as it is drawn
            ' during Play.
            If durante IsNot Nothing Then durante()
            ' F2 toggles: pressed again while recording, it stops.
            Pulsa(fe, Keys.F2)
        End Using
    End Sub

    ''' <summary>Drops the patients and studies a fixture made, with their data rows.</summary>
    Friend Shared Sub Borra(ParamArray estudios As estudio())
        ' Null entries and studies with id -1, which were never inserted, are skipped.
        For Each e As estudio In estudios.Where(Function(x) x IsNot Nothing AndAlso x.id > -1)
            ' The data row is removed first, and only when one was stored (idData above -1).
            If e.idData > -1 Then eliminaEstudioData(e.idData)
            eliminaEstudio(e)
            ' The patient is read back by the study's idPaciente so that the patient's row is
            ' removed with its study.
            eliminaPaciente(leePaciente(e.idPaciente))
        Next
        ' Reloads the patient cache and the main list so that later fixtures do not see the rows
        ' just removed.
        leePacientes(False)
        Programa.Forms.FormPrincipal.readDatabase = True
        Programa.Forms.FormPrincipal.PreparaForm()
    End Sub
End Class

''' <summary>A new study (F1, FormNuevoEstudio and the questionnaire of modCuestionario).</summary>
<TestFixture>
Public Class NuevoEstudioTests

    ''' <summary>
    ''' Every study made by NuevoPendiente is recorded here, so the teardown removes it even when a
    ''' test fails after saving.
    ''' </summary>
    Private hechos As New List(Of estudio)

    <OneTimeTearDown>
    Public Sub Termina()
        ' Leaves FormEstudio first if a failed test left it open, so that the main list can be
        ' reloaded.
        If Programa.Forms.FormEstudio.Visible Then Programa.Forms.FormEstudio.BotonVolver.PerformClick()
        Ui.Borra(hechos.ToArray)
        ' ToList takes a snapshot, so removing professionals does not alter the collection being
        ' walked. Every professional with surname PEREZ goes, matching the one the first test
        ' adds.
        For Each p As profesional In Profesionales.Where(Function(x) x.apellido = "PEREZ").ToList
            eliminaProfesional(p)
        Next
        leeProfesionales(False)
    End Sub

    ''' <summary>F1 with no study selected: patient, professional, questionnaire, reasons; Save; Back.</summary>
    Private Function NuevoPendiente(paciente As String, pasos As Action(Of FormNuevoEstudio)) As estudio
        Dim pac As New paciente(mainDatabase) With {.nombre = paciente}
        pac.id = agregaPaciente(pac)
        ' Reloads the patients so that the one just inserted appears in FormBasePacientes.
        leePacientes(False)
        Dim fp As FormPrincipal = Programa.Forms.FormPrincipal
        ' With nothing selected, F1 goes to choosing a patient instead of opening a selected
        ' study.
        fp.ListBase.SelectedIndex = -1
        Ui.Pulsa(fp, Keys.F1)
        Dim bp As FormBasePacientes = Programa.Forms.FormBasePacientes
        Assert.That(bp.Visible)
        bp.ListBase.SelectedItem = bp.ListBase.Items.Cast(Of paciente).First(Function(p) p.id = pac.id)
        bp.BotonSeleccionar.PerformClick()
        Dim fn As FormNuevoEstudio = Programa.Forms.FormNuevoEstudio
        Assert.That(fn.Visible)
        Assert.That(fn.LabelPaciente.Text, Does.Contain(paciente))
        pasos(fn)
        fn.BotonGuardar.PerformClick()
        fn.BotonVolver.PerformClick()
        ' The patient is new, so the study found under its id is the one just saved.
        Dim e As estudio = fp.ListBase.Items.Cast(Of estudio).First(Function(x) x.idPaciente = pac.id)
        hechos.Add(e)
        Return e
    End Function

    <Test>
    Public Sub F1SavesAPendingStudyWithItsAnswersAndStartsIt()
        ' The surname PEREZ is how both the step below and the teardown find this professional.
        Dim prof As New profesional(mainDatabase) With {.nombre = "ANA", .apellido = "PEREZ"}
        agregaProfesional(prof)
        leeProfesionales(False)
        ' otra is filled inside the step so the assertions after NuevoPendiente can check that the
        ' removed answer is absent.
        Dim otra As String = ""
        Dim e As estudio = NuevoPendiente("FIRULAIS",
            Sub(fn)
                fn.BotonProfesional.PerformClick()
                Dim bprof As FormBaseProf = Programa.Forms.FormBaseProf
                bprof.ListBase.SelectedItem = bprof.ListBase.Items.Cast(Of profesional).First(Function(p) p.apellido = "PEREZ")
                bprof.BotonSeleccionar.PerformClick()
                Assert.That(fn.LabelProfesional1.Text, Does.Contain("PEREZ"))
                ' Each button's text must form two separate bands of dark rows, counted by
                ' Renglones.
                Assert.That({Ui.Renglones(fn.BotonGuardar), Ui.Renglones(fn.BotonComenzar)}, [Is].EqualTo({2, 2}), "the buttons' texts show on two lines")
                ' The three inputs are typed in order: CARDIOPATIA for the value OTROS asks, SOPLO
                ' for its edit, and 12 KG for the patient-data answer. The assertions show that
                ' SOPLO replaced CARDIOPATIA.
                Using m As New ModalAnswerer(DialogResult.OK, Ui.Pasos(Ui.Escribe("CARDIOPATIA"), Ui.Escribe("SOPLO"), Ui.Escribe("12 KG")))
                    ' history: OTROS asks a value, which is then edited; another answer is added and removed
                    fn.TabCuestionario.SelectedTab = fn.TabAntecedentes
                    ' Option 1 of the history tab is OTROS, which opens FormInput and takes the
                    ' first typed value.
                    fn.ListOpciones.SelectedIndex = 1
                    fn.BotonAgregaItem.PerformClick()
                    fn.ListAntecedentes.SelectedIndex = 0
                    fn.BotonEditaItem.PerformClick()
                    fn.ListOpciones.SelectedIndex = 2
                    ' The text of option 2 is kept before adding it, because it is removed again
                    ' below and must then be missing from the saved data.
                    otra = fn.ListOpciones.SelectedItem.ToString
                    fn.BotonAgregaItem.PerformClick()
                    ' Legibility is checked while two answers are listed, before one of them is
                    ' removed.
                    Assert.That(Ui.Legible(fn.ListAntecedentes), "every history answer can be read")
                    fn.BotonBorraItem.PerformClick()
                    fn.TabCuestionario.SelectedTab = fn.TabMedicacion
                    ' Medication option 0 asks for no value, so it uses none of the steps.
                    fn.ListOpciones.SelectedIndex = 0
                    fn.BotonAgregaItem.PerformClick()
                    fn.TabCuestionario.SelectedTab = fn.TabPaciente
                    ' Patient option 1 asks for a value and takes 12 KG, which is stored as PESO:
                    ' 12 KG.
                    fn.ListOpciones.SelectedIndex = 1
                    fn.BotonAgregaItem.PerformClick()
                End Using
                fn.TextMotivos.Text = "SOPLO EN CONTROL"
            End Sub)
        Dim fp As FormPrincipal = Programa.Forms.FormPrincipal
        fp.ListBase.SelectedItem = e
        ' Selecting the study fills ListDatos with what it stores. Joining the rows lets one
        ' Contains check each piece.
        Dim datos As String = String.Join("|", fp.ListDatos.Items.Cast(Of Object).Select(Function(o) o.ToString))
        Assert.That(datos, Does.Contain("OTROS: SOPLO").And.Contain("SOPLO EN CONTROL").And.Contain("PESO: 12 KG").And.Contain("PEREZ"))
        Assert.That(datos, Does.Not.Contain("CARDIOPATIA").And.Not.Contain(otra))
        ' Saved without being started, the study stays NO_REALIZADO.
        Assert.That(e.estadoEstudio, [Is].EqualTo(estudio.ESTADOS_ESTUDIO.NO_REALIZADO))
        ' With the pending study selected, F1 opens it after a Yes, and Comenzar starts it.
        Using m As New ModalAnswerer(DialogResult.Yes)
            Ui.Pulsa(fp, Keys.F1)
            Programa.Forms.FormNuevoEstudio.BotonComenzar.PerformClick()
        End Using
        Assert.That(Programa.Forms.FormEstudio.Visible)
        ' The started study has the same id, so the pending row was used rather than a new study
        ' being made.
        Assert.That(nuevoEstudio.id, [Is].EqualTo(e.id))
        Programa.Forms.FormEstudio.BotonVolver.PerformClick()
        Assert.That(fp.Visible)
    End Sub

    ''' <summary>The answers are stored in the study and come back, with their values, when it is opened again;
    ''' "NO" drops the answers it excludes.</summary>
    <Test>
    Public Sub AnswersAreStoredAndReadBackWhenThePendingStudyIsOpenedAgain()
        Dim e As estudio = NuevoPendiente("MICHI",
            Sub(fn)
                ' Two values are typed: ASMA for OTROS and 4 for TALLA.
                Using m As New ModalAnswerer(DialogResult.OK, Ui.Pasos(Ui.Escribe("ASMA"), Ui.Escribe("4")))
                    fn.TabCuestionario.SelectedTab = fn.TabAntecedentes
                    ' NO asks for no value.
                    fn.ListOpciones.SelectedIndex = 0           ' NO
                    fn.BotonAgregaItem.PerformClick()
                    fn.ListOpciones.SelectedIndex = 2           ' an answer excluding NO
                    fn.BotonAgregaItem.PerformClick()
                    fn.ListOpciones.SelectedIndex = 1           ' OTROS: ASMA
                    fn.BotonAgregaItem.PerformClick()
                    fn.TabCuestionario.SelectedTab = fn.TabPaciente
                    fn.ListOpciones.SelectedIndex = 2           ' TALLA: 4
                    fn.BotonAgregaItem.PerformClick()
                End Using
            End Sub)
        ' The same FormNuevoEstudio object is kept after Back, so right now its lists still hold
        ' what was entered. antes captures that list to compare against the reopened study.
        Dim fn2 As FormNuevoEstudio = Programa.Forms.FormNuevoEstudio
        Dim antes As String() = fn2.ListAntecedentes.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray
        Assert.That(antes, Has.Length.EqualTo(2).And.Contains("OTROS: ASMA").And.Not.Contains("NO"))
        Dim fp As FormPrincipal = Programa.Forms.FormPrincipal
        fp.ListBase.SelectedItem = e
        ' The double click reopens the saved study, which refills the lists from what it stored.
        Ui.Evento(fp.ListBase, "OnDoubleClick", EventArgs.Empty)
        Assert.That(fn2.Visible)
        Assert.That(fn2.ListAntecedentes.Items.Cast(Of Object).Select(Function(o) o.ToString), [Is].EqualTo(antes))
        Assert.That(fn2.ListDatosPaciente.Items.Cast(Of Object).Select(Function(o) o.ToString), [Is].EqualTo({"TALLA: 4"}))
        Assert.That(fn2.ListMedicacion.Items, [Is].Empty)
        fn2.TabCuestionario.SelectedTab = fn2.TabAntecedentes
        ' An answer already given is no longer offered among the options.
        Assert.That(fn2.ListOpciones.Items.Cast(Of Object).Select(Function(o) o.ToString), Has.None.EqualTo(antes(0)))
        fn2.BotonVolver.PerformClick()
    End Sub
End Class

''' <summary>Recording (FormEstudio), with the device stand-in playing the test's own samples.</summary>
<TestFixture>
Public Class RegistroTests

    ''' <summary>
    ''' At 500 samples per second, which the sine formulas below use, 2500 samples make the 5 s
    ''' record.
    ''' </summary>
    Private Const N As Integer = 2500
    ''' <summary>
    ''' The fixture's tests share one study and one recording, in the order set by Order. Later
    ''' tests read the record, filters and markers left by earlier ones.
    ''' </summary>
    Private est As estudio
    Private fe As FormEstudio
    Private ini As String

    <OneTimeSetUp>
    Public Sub Prepara()
        ' 0.2 s period: I a 1 mV square wave, II a 0..2 mV ramp, V1 steady 0.25 mV, V2 a 60 Hz and V3 a 50 Hz
        ' sine of 0.5 mV, V4..V6 steady
        Dim archivo As String = Path.Combine(Programa.DataDir, "muestras-registro.txt")
        ' Writes 100 lines of eight space-separated integers around 2048, where 410 counts is 1
        ' mV. The first column is 2458 for k < 50 and 2048 after. The 60 Hz sine repeats 12 times
        ' in 100 samples and the 50 Hz sine 10 times, so the file repeats without a jump.
        File.WriteAllLines(archivo, Enumerable.Range(0, 100).Select(Function(k) String.Join(" ",
            2048 + If(k < 50, 410, 0), 2048 + 8 * k, 2150, CInt(2048 + 205 * Math.Sin(2 * Math.PI * 60 * k / 500)),
            CInt(2048 + 205 * Math.Sin(2 * Math.PI * 50 * k / 500)), 2100, 2100, 2100)))
        ' The file is handed over through ECG_SAMPLES_FILE, which the teardown clears.
        Environment.SetEnvironmentVariable("ECG_SAMPLES_FILE", archivo)
        ' at 100 mm/s the screen shows 3 s: a 5 s record is long enough to move through
        ini = File.ReadAllText(CFG_DIR & "config.ini")
        ' The speed is set before the study opens, so the view is laid out at 100 mm/s.
        velocidad = "100"
        fe = Programa.Forms.FormEstudio
        est = Ui.AbreEstudio("RECORDADO")
        Assert.That(fe.Visible)
    End Sub

    <OneTimeTearDown>
    Public Sub Termina()
        ' Resets the environment variables and the feature flag that tests in this fixture change,
        ' then restores and rereads the saved configuration.
        Environment.SetEnvironmentVariable("ECG_SAMPLES_FILE", Nothing)
        Environment.SetEnvironmentVariable("ECG_DEVICE", Nothing)
        modComunicaciones.equipo.EnabledFeatures1 = 0
        File.WriteAllText(CFG_DIR & "config.ini", ini) : readConfig()
        If fe.Visible Then
            ' Leaving with unsaved data raises a question, as BackAsksAboutUnsavedData shows; Yes
            ' lets the form close.
            Using m As New ModalAnswerer(DialogResult.Yes)
                fe.BotonVolver.PerformClick()
            End Using
        End If
        Ui.Borra(est)
    End Sub

    <Test, Order(1)>
    Public Sub PlayDrawsTheLeadsLiveSpaceMarksAndStopMovesThroughTheRecord()
        Dim vivo As List(Of Integer) = Nothing
        ' The bands are read during recording, through Graba's durante, so they show the live
        ' drawing.
        Ui.Graba(N, Sub() vivo = Ui.Bandas(fe.gECG, 7))
        Assert.That(vivo, [Is].EqualTo(Enumerable.Range(0, 7)), "the seven leads of 7x1 drawn live")
        Assert.That(modComunicaciones.ecg.filtros, Has.Exactly(2).Items, "recorded through the tremor and baseline filters")
        ' And on Booleans requires all three: Play is back, Save is enabled, and the record can be
        ' scrolled.
        Assert.That(fe.BotonPlay.Visible And fe.BotonGuardar.Enabled And fe.ScrollEstudio.Enabled)
        Dim m As New List(Of ecg.marca)
        modComunicaciones.ecg.marcasToList(m)
        ' The marker from Space is placed after the halfway wait, so it lies between N\2 and N.
        Assert.That(m.Select(Function(x) CInt(x.indice)), Has.One.InRange(N \ 2, N))
        ' after Stop the view ends at the record's end, and the right arrow keeps it there
        Dim fin As Func(Of Double) = Function() fe.gECG.indiceInicial + fe.gECG.anchoRegionInputPoints
        Assert.That(fin(), [Is].EqualTo(modComunicaciones.ecg.CantidadPuntos).Within(5))
        Ui.FlechaDerecha(fe.ScrollEstudio)
        Assert.That(fin(), [Is].EqualTo(modComunicaciones.ecg.CantidadPuntos).Within(5))
        ' the thumb and the strip's window move the view through the record, from its start to its end
        Ui.Arrastra(fe.ScrollEstudio, False)
        ' Dragged fully left, the view starts at puntosZonaInestable, not at sample 0.
        Assert.That(fe.gECG.indiceInicial, [Is].EqualTo(modComunicaciones.ecg.puntosZonaInestable).Within(5))
        Ui.Arrastra(fe.ScrollEstudio, True)
        Assert.That(fin(), [Is].EqualTo(modComunicaciones.ecg.CantidadPuntos).Within(5))
        ' The strip's window is centred on ScrollEstudio.Value, so the bar's value is a centre
        ' index.
        Assert.That(fe.gRitmo.centroRegionNavegacion, [Is].EqualTo(fe.ScrollEstudio.Value).Within(1))
        ' a click on the strip centres its window, and the view, there
        Ui.Evento(fe.gRitmo, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(fe.gRitmo.xDeIndice(1500)), 10, 0))
        Assert.That(fe.gECG.indiceInicial + fe.gECG.anchoRegionInputPoints / 2, [Is].EqualTo(1500).Within(5))
        Assert.That(fe.ScrollEstudio.Value, [Is].EqualTo(1500).Within(5))
    End Sub

    <Test, Order(2)>
    Public Sub DerivedLeadsFollowFromIAndII()
        ' ECGRaw holds the values before filtering: one array per lead, each valid up to
        ' CantidadPuntos.
        Dim v()() As Single = modComunicaciones.ecg.ECGRaw.valores, n As Integer = modComunicaciones.ecg.CantidadPuntos
        Dim iMax As Single = v(0).Take(n).Max, iMin As Single = v(0).Take(n).Min
        Assert.That({iMin, iMax}, [Is].EqualTo({0, 1}).Within(0.01), "I as the file has it, in mV")
        Dim err = Function(d As Integer, f As Func(Of Single, Single, Single)) Enumerable.Range(0, n).Max(Function(k) Math.Abs(v(d)(k) - f(v(0)(k), v(1)(k))))
        Assert.That(err(2, Function(i1, i2) i2 - i1), [Is].LessThan(0.0001), "III = II - I")
        Assert.That(err(3, Function(i1, i2) -(i1 + i2) / 2), [Is].LessThan(0.0001), "aVR = -(I + II) / 2")
        Assert.That(err(4, Function(i1, i2) i1 - i2 / 2), [Is].LessThan(0.0001), "aVL = I - II / 2")
        Assert.That(err(5, Function(i1, i2) i2 - i1 / 2), [Is].LessThan(0.0001), "aVF = II - I / 2")
    End Sub

    <Test, Order(3)>
    Public Sub OptionsRedrawTheTraceAndAreKeptInConfig()
        ' The steps alternate between clicking an option's button in FormOpcionesECG and choosing
        ' an item in the FormCombo it opens. The last step accepts the options.
        Using m As New ModalAnswerer(DialogResult.OK, Ui.Pasos(
            Ui.Paso(Programa.Forms.FormOpcionesECG, Sub() Programa.Forms.FormOpcionesECG.BotonVelocidad.PerformClick()), Ui.Elige(2),
            Ui.Paso(Programa.Forms.FormOpcionesECG, Sub() Programa.Forms.FormOpcionesECG.BotonAmplitud.PerformClick()), Ui.Elige(0),
            Ui.Paso(Programa.Forms.FormOpcionesECG, Sub() Programa.Forms.FormOpcionesECG.BotonPresentacion.PerformClick()), Ui.Elige(3),
            Ui.Paso(Programa.Forms.FormOpcionesECG, Sub() Programa.Forms.FormOpcionesECG.BotonRitmo.PerformClick()), Ui.Elige(0),
            Ui.Paso(Programa.Forms.FormOpcionesECG, Sub() Programa.Forms.FormOpcionesECG.BotonLatidos.PerformClick()), Ui.Elige(1),
            Ui.Paso(Programa.Forms.FormOpcionesECG, Sub() Programa.Forms.FormOpcionesECG.BotonColorECG.PerformClick()), Ui.Elige(1),
            Ui.Paso(Programa.Forms.FormOpcionesECG, Sub() Programa.Forms.FormOpcionesECG.Boton1.PerformClick())))
            Ui.Pulsa(fe, Keys.F3)
        End Using
        With modComunicaciones.ecg
            ' At 500 samples per second and 50 mm/s, one millimetre holds 10 samples.
            Assert.That({ .Velocidad, .Amplitud, fe.gECG.inputPointsPerMm}, [Is].EqualTo({50, 0.5, 10}))
            Assert.That({ .Presentacion, .canalRitmoStr}, [Is].EqualTo({"12x1", "I"}))
        End With
        Assert.That(fe.gECG.coloresPredefinidos, [Is].EqualTo(ownControls.canvas.mis_coloresPredefinidos.estilo_ponly_rojo))
        ' The 12x1 layout has twelve rows, and each must show trace.
        Assert.That(Ui.Bandas(fe.gECG, 12), [Is].EqualTo(Enumerable.Range(0, 12)), "twelve leads drawn")
        Dim cfg As String = File.ReadAllText(CFG_DIR & "config.ini")
        Assert.That(cfg, Does.Contain("VELOCIDAD=50").And.Contain("AMPLITUD=0.5").And.Contain("PRESENTACION=12x1").And.Contain("CANAL_RITMO=I").And.Contain("FRECUENCIA_CARDIACA=1").And.Contain("COLOR_ECG=ROJO"))
        ' The globals are cleared first, so the values asserted next can only have come from the
        ' file.
        velocidad = "" : amplitud = "" : presentacion = "" : canal_ritmo = "" : colorECG = "" : mostrarLatidos = 0
        readConfig()
        Assert.That({velocidad, amplitud, presentacion, canal_ritmo, colorECG, CStr(mostrarLatidos)}, [Is].EqualTo({"50", "0.5", "12x1", "I", "ROJO", "1"}))
    End Sub

    ''' <summary>Mean absolute value of a lead in the last second of the record, after the filters.</summary>
    Private Function Media(d As ecg.ecg.derivaciones) As Double
        Dim n As Integer = modComunicaciones.ecg.CantidadPuntos
        ' The last 500 samples are the last second. ECGData holds the filtered values, unlike
        ' ECGRaw.
        Return modComunicaciones.ecg.ECGData.valores(d).Skip(n - 500).Take(500).Average(Function(x) Math.Abs(x))
    End Function

    Private Sub Filtros(ParamArray pasos As KeyValuePair(Of Form, Action)())
        Dim f As FormOpcionesFiltro = Programa.Forms.FormOpcionesFiltro
        ' The filter dialog's own accept step is appended after the caller's steps, so it always
        ' runs last.
        Using m As New ModalAnswerer(DialogResult.OK, Ui.Pasos(pasos.Concat({Ui.Paso(f, Sub() f.Boton1.PerformClick())}).ToArray))
            Ui.Pulsa(fe, Keys.F4)
        End Using
    End Sub

    <Test, Order(4)>
    Public Sub FiltersRefilterTheStoredRecordAndAreKeptInConfig()
        Dim f As FormOpcionesFiltro = Programa.Forms.FormOpcionesFiltro
        ' The line filter starts off, so sin50 measures V3 before any 50 Hz filtering.
        Assert.That(fil_linea, [Is].EqualTo(0))
        Dim sin50 As Double = Media(ecg.ecg.derivaciones.V3)
        ' tremor 100 Hz, baseline 0.5 Hz, line filter on at 50 Hz
        Filtros(Ui.Paso(f, Sub() f.BotonFilTremor.PerformClick()), Ui.Elige(3),
                Ui.Paso(f, Sub() f.BotonFilLineaBasal.PerformClick()), Ui.Elige(2),
                Ui.Paso(f, Sub() f.BotonFilLinea.PerformClick()), Ui.Elige(1))
        ' Turning the line filter on adds a third filter to the two used while recording.
        Assert.That(modComunicaciones.ecg.filtros, Has.Exactly(3).Items)
        Dim v2 As Double = Media(ecg.ecg.derivaciones.V2), v3 As Double = Media(ecg.ecg.derivaciones.V3)
        Assert.That(v3, [Is].LessThan(sin50 / 10), "the 50 Hz sine is taken out")
        Assert.That(v2, [Is].GreaterThan(0.25), "the 60 Hz sine stays")
        ' The baseline filter removes V1's constant 0.25 mV.
        Assert.That(Media(ecg.ecg.derivaciones.V1), [Is].LessThan(0.02), "the steady level is taken out")
        ' line at 60 Hz
        Filtros(Ui.Paso(f, Sub() f.BotonFreqLinea.PerformClick()), Ui.Elige(1))
        Assert.That(Media(ecg.ecg.derivaciones.V2), [Is].LessThan(v2 / 10), "the 60 Hz sine is taken out")
        Assert.That(Media(ecg.ecg.derivaciones.V3), [Is].GreaterThan(0.25), "the 50 Hz sine stays")
        Dim cfg As String = File.ReadAllText(CFG_DIR & "config.ini")
        Assert.That(cfg, Does.Contain("FREQ_LINEA=1").And.Contain("FIL_LINEA=1").And.Contain("FIL_LINEA_NAME=ESTANDAR").And.Contain("FIL_LINEA_BASAL_NAME=0.5HZ").And.Contain("FIL_PASABAJOS_NAME=100HZ"))
        freq_linea = 0 : fil_linea = 0 : fil_lineaBasal_name = "" : fil_pasabajos_name = "" : fil_linea_name = ""
        readConfig()
        Assert.That({CInt(freq_linea), fil_linea, fil_lineaBasal, fil_pasabajos}, [Is].EqualTo({1, 1, 1, 1}))
        Assert.That({fil_linea_name, fil_lineaBasal_name, fil_pasabajos_name}, [Is].EqualTo({"ESTANDAR", "0.5HZ", "100HZ"}))
    End Sub

    <Test, Order(5)>
    Public Sub MarkersAreAddedDescribedGoneToAndDeleted()
        ' The assertions show that only the Space marker exists here, so m(0) is that marker.
        Dim c As ecg.ecg = modComunicaciones.ecg
        Dim m As New List(Of ecg.marca)
        c.marcasToList(m)
        Dim espacio As ULong = m(0).indice
        ' a click on the trace adds one
        Ui.Arrastra(fe.ScrollEstudio, False)
        Dim x As Integer = CInt(fe.gECG.xDeIndice(fe.gECG.indiceInicial + 100))
        Ui.Evento(fe.gECG, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, 20, 0))
        c.marcasToList(m)
        Assert.That(m, Has.Exactly(2).Items)
        ' The clicked marker is whichever index differs from the Space marker.
        Dim clic As ULong = m.First(Function(k) k.indice <> espacio).indice
        Dim fm As FormOpcionesMarcas = Programa.Forms.FormOpcionesMarcas
        Dim lista As New List(Of String), cierre As DialogResult
        Using a As New ModalAnswerer(DialogResult.OK, Ui.Pasos(
            Ui.Paso(fm, Sub()
                            ' The list is copied before anything changes, so it counts both
                            ' markers.
                            lista.AddRange(fm.ListMarcas.Items.Cast(Of Object).Select(Function(o) o.ToString))
                            fm.ListMarcas.SelectedItem = fm.ListMarcas.Items.Cast(Of ecg.marca).First(Function(k) k.indice = espacio)
                            fm.TextDescripcion.Text = "EXTRASISTOLE"
                            fm.BotonGuardarDescripcion.PerformClick()
                            fm.ListMarcas.SelectedItem = fm.ListMarcas.Items.Cast(Of ecg.marca).First(Function(k) k.indice = clic)
                            fm.BotonEliminarMarca.PerformClick()
                            fm.ListMarcas.SelectedIndex = 0
                            Ui.Evento(fm.ListMarcas, "OnDoubleClick", EventArgs.Empty)
                            ' Records how the double click closed the dialog, for the assertion
                            ' after it is gone.
                            cierre = fm.DialogResult
                        End Sub)))
            Ui.Pulsa(fe, Keys.F5)
        End Using
        Assert.That(lista, Has.Exactly(2).Items)
        Assert.That(cierre, [Is].EqualTo(DialogResult.OK), "the double click closes the list")
        c.marcasToList(m)
        Assert.That(m.Select(Function(k) k.indice & " " & k.descripcion), [Is].EqualTo({espacio & " EXTRASISTOLE"}))
        ' Deleting the marker also clears its flag in the raw record at that sample.
        Assert.That(c.ECGRaw.flags.flagState(CInt(clic)), [Is].EqualTo(0))
        ' gone to: the view is centred on the marker
        Dim w As Double = fe.gECG.anchoRegionInputPoints
        ' Going to the marker leaves its index inside the visible window.
        Assert.That(espacio, [Is].InRange(fe.gECG.indiceInicial, fe.gECG.indiceInicial + w))
    End Sub

    <Test, Order(6)>
    Public Sub ResultsAndSaveBehindThePurchaseFlags()
        ' F6 asks for the results through FormInput.
        Using m As New ModalAnswerer(DialogResult.OK, Ui.Pasos(Ui.Escribe("RITMO SINUSAL")))
            Ui.Pulsa(fe, Keys.F6)
        End Using
        Assert.That(nuevoEstudio.resultados, [Is].EqualTo("RITMO SINUSAL"))
        Assert.That(fe.BotonGuardar.Enabled)
        Using m As New ModalAnswerer(DialogResult.OK)
            ' Without the feature flag, F9 only shows the equipo_no_features message and stores
            ' nothing.
            Ui.Pulsa(fe, Keys.F9)
            Assert.That(m.Seen, [Is].EqualTo({mainStrings.GetString("equipo_no_features")}))
        End Using
        Assert.That(nuevoEstudio.idData, [Is].EqualTo(-1L), "unpaid: nothing stored")
        ' paid by the test's own call
        modComunicaciones.equipo.EnabledFeatures1 = 1
        Try
            Using m As New ModalAnswerer(DialogResult.OK, Ui.Pasos(Ui.Escribe("RITMO SINUSAL NORMAL")))
                Ui.Pulsa(fe, Keys.F6)
            End Using
            ' No answerer is set here; the save must finish without a dialog.
            Ui.Pulsa(fe, Keys.F9)
        Finally
            modComunicaciones.equipo.EnabledFeatures1 = 0
        End Try
        Assert.That(nuevoEstudio.idData, [Is].GreaterThan(-1L))
        Assert.That(fe.BotonGuardar.Enabled, [Is].False)
        Dim d As estudio_data = leeEstudioData(nuevoEstudio.idData)
        Assert.That(d.id, [Is].EqualTo(nuevoEstudio.idData))
        ' 4·8·N = 80000 bytes for N = 2500, which is four bytes for each of eight values per
        ' sample. The stored data must be larger.
        Assert.That(d.data, [Is].Not.Null.And.Length.GreaterThan(4 * 8 * N))
        ' Rereads the study's row by id, so the checks below see what was written, not the objects
        ' in memory.
        leeEstudios(False, "*", "(id = " & est.id & ")")
        With Estudios.Single
            Assert.That({ .idData, CLng(.estadoEstudio)}, [Is].EqualTo({nuevoEstudio.idData, CLng(estudio.ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS)}))
            Assert.That(.resultados, [Is].EqualTo("RITMO SINUSAL NORMAL"))
            Assert.That(.nombreDataDB, [Is].EqualTo(DB_data))
        End With
        ' Keeping idData on est lets the teardown's Borra remove the data row too.
        est.idData = nuevoEstudio.idData
    End Sub

    <Test, Order(7)>
    Public Sub BackAsksAboutUnsavedData()
        ' a marker clicked on the trace is not saved yet
        Ui.Evento(fe.gECG, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(fe.gECG.xDeIndice(fe.gECG.indiceInicial + 200)), 20, 0))
        Assert.That(fe.BotonGuardar.Enabled)
        Using m As New ModalAnswerer(DialogResult.No)
            ' No keeps the study open. Seen must hold exactly the unsaved-data question.
            Ui.Pulsa(fe, Keys.F1)
            Assert.That(m.Seen, [Is].EqualTo({mainStrings.GetString("hay_datos_no_guardados")}))
        End Using
        Assert.That(fe.Visible)
        Using m As New ModalAnswerer(DialogResult.Yes)
            Ui.Pulsa(fe, Keys.F1)
        End Using
        Assert.That(fe.Visible, [Is].False)
        Assert.That(Programa.Forms.FormPrincipal.Visible)
        ' Leaving clears nuevoEstudio.
        Assert.That(nuevoEstudio, [Is].Null)
    End Sub

    <Test, Order(8)>
    Public Sub WithoutTheDevicePlayComesBackAndNothingIsRecorded()
        ' The previous test left FormEstudio, so a new pending study is opened to record in.
        Dim pendiente As estudio = Ui.AbreEstudio("SIN EQUIPO")
        Environment.SetEnvironmentVariable("ECG_DEVICE", "absent")
        Try
            Using m As New ModalAnswerer(DialogResult.OK)
                Ui.Pulsa(fe, Keys.F2)
                ' With no device, Play shows no dialog and returns to its idle state.
                Assert.That(m.Seen, [Is].Empty)
            End Using
            Assert.That(fe.BotonPlay.Visible And fe.BotonPlay.Enabled And fe.BotonVolver.Enabled)
            Assert.That(fe.BotonStop.Visible Or fe.BotonGuardar.Enabled, [Is].False)
        Finally
            ' Resetting the variable, leaving and removing the study run even when an assertion
            ' fails.
            Environment.SetEnvironmentVariable("ECG_DEVICE", Nothing)
            fe.BotonVolver.PerformClick()
            Ui.Borra(pendiente)
        End Try
    End Sub
End Class

''' <summary>The quick ECG (F2): patient data typed in FormOpcionesEcgRapido, recorded, nothing saved.</summary>
<TestFixture>
Public Class EcgRapidoTests

    <Test>
    Public Sub F2RecordsWithTheTypedDataAndSavesNothing()
        leeEstudios(False) : leeEstudiosData(False)
        ' Study and data counts are taken before the quick ECG, to show afterwards that nothing
        ' was added.
        Dim antes As Integer() = {Estudios.Count, EstudiosData.Count}
        Dim fp As FormPrincipal = Programa.Forms.FormPrincipal, fe As FormEstudio = Programa.Forms.FormEstudio
        Ui.Pulsa(fp, Keys.F2)
        Assert.That(fe.Visible And fe.BotonEditarDatos.Visible)
        ' Or on Booleans: all three buttons must be hidden.
        Assert.That(fe.BotonGuardar.Visible Or fe.BotonMarcadores.Visible Or fe.BotonResultados.Visible, [Is].False)
        Dim fr As FormOpcionesEcgRapido = Programa.Forms.FormOpcionesEcgRapido
        Using m As New ModalAnswerer(DialogResult.Yes, Ui.Pasos(Ui.Paso(fr, Sub()
                                                                               fr.TextOpciones.Text = "TOBY"
                                                                               ' Enter takes the first typed text as the name; the
                                                                               ' text set after it becomes the species.
                                                                               Ui.Pulsa(fr.TextOpciones, Keys.Enter)
                                                                               fr.TextOpciones.Text = "CANINO"
                                                                               fr.Boton1.PerformClick()
                                                                           End Sub)))
            Ui.Pulsa(fe, Keys.F5)
        End Using
        Assert.That(fr.Visible, [Is].False)
        Assert.That({fe.datosEstudioRapido.nombrePaciente, fe.datosEstudioRapido.especie}, [Is].EqualTo({"TOBY", "CANINO"}))
        Assert.That(fe.LabelInfo.Text, Does.StartWith("TOBY"))
        Ui.Graba(1000)
        Assert.That(modComunicaciones.ecg.CantidadPuntos, [Is].GreaterThan(1000))
        Assert.That(fe.LabelInfo.Text, Does.StartWith("TOBY"))
        Assert.That(fe.BotonGuardar.Enabled, [Is].False)
        ' F1 leaves without a question, because the quick ECG holds nothing to save.
        Ui.Pulsa(fe, Keys.F1)
        Assert.That(fp.Visible)
        leeEstudios(False) : leeEstudiosData(False)
        Assert.That({Estudios.Count, EstudiosData.Count}, [Is].EqualTo(antes))
        ' Reloads the main list for later fixtures.
        fp.readDatabase = True : fp.PreparaForm()
    End Sub
End Class
