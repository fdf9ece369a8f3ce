Imports System.Reflection

''' <summary>The study list of the main window with its filters, and the rules of its search.</summary>
<TestFixture>
Public Class ListaEstudiosTests

    Private pacA, pacB As paciente
    Private mios As New List(Of estudio)

    Private Shared ReadOnly Property FP As FormPrincipal
        Get
            Return Programa.Forms.FormPrincipal
        End Get
    End Property

    ''' <summary>A study added the way FormNuevoEstudio stores one; with conData it gets a data row.</summary>
    Private Function Agrega(p As paciente, hora As Date, estado As estudio.ESTADOS_ESTUDIO, Optional conData As Boolean = False) As estudio
        Dim e As New estudio(mainDatabase) With {.idPaciente = p.id, .hora = hora, .estadoEstudio = estado,
                                                 .motivos = "TOS" & vbCrLf & "FIEBRE", .resultados = "RITMO SINUSAL"}
        If conData Then e.idData = agregaEstudioData(New estudio_data(dataDatabase) With {.hora = hora, .data = {1, 2, 3}})
        agregaEstudio(e)
        mios.Add(e)
        Return e
    End Function

    ''' <summary>Ids of this fixture's studies in the main list, in the list's order.</summary>
    Private Function Lista() As Long()
        Return FP.ListBase.Items.Cast(Of estudio).Select(Function(e) e.id).Where(Function(i) mios.Any(Function(m) m.id = i)).ToArray
    End Function

    Private Shared Function Ids(ParamArray es() As estudio) As Long()
        Return es.Select(Function(e) e.id).ToArray
    End Function

    Private Sub Selecciona(e As estudio)
        FP.ListBase.SelectedItem = FP.ListBase.Items.Cast(Of estudio).First(Function(x) x.id = e.id)
    End Sub

    ''' <summary>Chooses a state in BotonEstado's list (FormCombo) and accepts.</summary>
    Private Sub EligeEstado(indice As Integer)
        Using New ModalAnswerer(DialogResult.OK, AyudaEstudios.Responde(Of FormCombo)(Sub(f)
                                                                                 f.ComboList.SelectedIndex = indice
                                                                                 f.Boton1.PerformClick()
                                                                             End Sub))
            FP.BotonEstado.PerformClick()
        End Using
    End Sub

    ''' <summary>Answers the calendar of a date button: a date accepts it, Nothing cancels.</summary>
    Private Sub EligeFecha(boton As Button, fecha As Date?)
        Using New ModalAnswerer(DialogResult.OK, AyudaEstudios.Responde(Of FormCalendario)(Sub(f)
                                                                                      If fecha.HasValue Then f.DateTimePicker1.Value = fecha.Value : f.Boton1.PerformClick() Else f.Boton2.PerformClick()
                                                                                  End Sub))
            boton.PerformClick()
        End Using
    End Sub

    <SetUp>
    Public Sub Prepara()
        pacA = AyudaEstudios.NuevoPaciente("ALFA", Today.AddDays(-30))
        pacB = AyudaEstudios.NuevoPaciente("BETA", Today.AddDays(-5))
    End Sub

    <TearDown>
    Public Sub Limpia()
        AyudaEstudios.VuelveAlPrincipal()
        AyudaEstudios.BorraPaciente(pacA) : AyudaEstudios.BorraPaciente(pacB)
        mios.Clear()
    End Sub

    <Test>
    Public Sub ListFiltersShowsDataOpensPatientAndDeletes()
        Dim e1 = Agrega(pacA, Today.AddDays(-1).AddHours(10), estudio.ESTADOS_ESTUDIO.NO_REALIZADO)
        Dim e2 = Agrega(pacA, Today.AddDays(-2).AddHours(10), estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS)
        Dim e3 = Agrega(pacA, Today.AddDays(-3).AddHours(10), estudio.ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS, True)
        Dim e4 = Agrega(pacB, Today.AddDays(-4).AddHours(10), estudio.ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS)
        Agrega(pacB, Today.AddDays(-400), estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS)
        FP.BotonSearch.PerformClick()
        Assert.That(Lista(), [Is].EqualTo(Ids(e1, e2, e3, e4)), "default year, newest first")

        ' patient: the patient screen's Select hands the patient back and the list is searched again
        FP.BotonPaciente.PerformClick()
        IDSeleccionado_set(Programa.Forms.FormBasePacientes.ListBase, pacA.id)
        Programa.Forms.FormBasePacientes.BotonSeleccionar.PerformClick()
        Assert.That(FP.Visible And FP.LabelPaciente.Text = "ALFA")
        Assert.That(Lista(), [Is].EqualTo(Ids(e1, e2, e3)))
        EligeEstado(FormPrincipal.estado_busqueda.REALIZADOS_CON_RESULTADOS)
        Assert.That(Lista(), [Is].EqualTo(Ids(e3)))

        FP.BotonResetSearch.PerformClick()
        Assert.That(FP.LabelPaciente.Text, [Is].EqualTo(mainStrings.GetString("todos").ToUpper))
        EligeFecha(FP.BotonFechaDesde, Today.AddDays(-3))
        FP.BotonSearch.PerformClick()
        Assert.That(Lista(), [Is].EqualTo(Ids(e1, e2, e3)))

        ' a selected study shows its data lines and results; a data line opens in full
        Selecciona(e3)
        Assert.That(FP.TextResultados.Text, [Is].EqualTo("RITMO SINUSAL"))
        Assert.That(FP.ListDatos.Items(1).ToString, Does.EndWith("ALFA"))
        FP.ListDatos.SelectedIndex = 6
        Using m As New ModalAnswerer()
            AyudaEstudios.Invoca(FP.ListDatos, "OnDoubleClick", EventArgs.Empty)
            Assert.That(m.Seen, [Is].EqualTo({"TOS" & vbCrLf & "FIEBRE"}))
        End Using

        ' more studies of this patient: B's studies since B's first visit
        FP.BotonResetSearch.PerformClick()
        Selecciona(e4)
        FP.BotonMasEstudios.PerformClick()
        Assert.That(Lista(), [Is].EqualTo(Ids(e4)))
        Assert.That(FP.LabelFechaDesde.Text, [Is].EqualTo(Format(pacB.fechaAlta, "dd/MM/yyyy")))
        ' again with B already the filter, after an earlier start date: back to B's first visit
        EligeFecha(FP.BotonFechaDesde, Today.AddDays(-500))
        FP.BotonSearch.PerformClick()
        Assert.That(Lista(), Has.Length.EqualTo(2))
        Selecciona(e4)
        FP.BotonMasEstudios.PerformClick()
        Assert.That(Lista(), [Is].EqualTo(Ids(e4)))

        FP.BotonVerPaciente.PerformClick()
        Assert.That(Programa.Forms.FormBasePacientes.Visible)
        Assert.That(CType(Programa.Forms.FormBasePacientes.ListBase.SelectedItem, paciente).id, [Is].EqualTo(pacB.id))
        Programa.Forms.FormBasePacientes.BotonVolver.PerformClick()

        FP.BotonResetSearch.PerformClick()
        Selecciona(e3)
        Using m As New ModalAnswerer(DialogResult.No)
            FP.BotonEliminar.PerformClick()
        End Using
        Assert.That(Lista(), Has.Member(e3.id))
        Using m As New ModalAnswerer(DialogResult.Yes)
            FP.BotonEliminar.PerformClick()
            Assert.That(m.Seen.Single, Does.Contain(mainStrings.GetString("confirma_borrar")))
        End Using
        Assert.That(Lista(), [Is].EqualTo(Ids(e1, e2, e4)))
        Assert.That(leeEstudioData(e3.idData).id, [Is].EqualTo(-1L), "its data row is gone too")
    End Sub

    ''' <summary>Each entry of BotonEstado's list shows the studies stored in that state.</summary>
    <Test>
    Public Sub StateFilterMatchesTheStoredStates()
        Dim pend = Agrega(pacA, Today.AddDays(-1).AddHours(10), estudio.ESTADOS_ESTUDIO.NO_REALIZADO)
        Dim sinRes = Agrega(pacA, Today.AddDays(-2).AddHours(10), estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS)
        Dim conRes = Agrega(pacA, Today.AddDays(-3).AddHours(10), estudio.ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS)
        Dim esperado = {Ids(pend, sinRes, conRes), Ids(pend), Ids(sinRes), Ids(conRes)}
        For Each i In {1, 2, 3, 0}
            EligeEstado(i)
            Assert.That(FP.estadoBusqueda, [Is].EqualTo(CType(i, FormPrincipal.estado_busqueda)))
            Assert.That(Lista(), [Is].EqualTo(esperado(i)), "state " & i)
        Next
    End Sub

    ''' <summary>
    ''' The search joins patient and date range: from the "desde" day up to the end of
    ''' the "hasta" day. Cancelling the calendar collapses "desde" onto "hasta" and sets "hasta" to today.
    ''' </summary>
    <Test>
    Public Sub DateRangeAndPatientBoundTheSearch()
        Dim d As Date = Today.AddDays(-10), h As Date = Today.AddDays(-5)
        Dim enDesde = Agrega(pacA, d.AddSeconds(1), estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS)
        Agrega(pacA, d.AddSeconds(-1), estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS)
        Dim finHasta = Agrega(pacA, h.AddDays(1).AddSeconds(-1), estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS)
        Agrega(pacA, h.AddDays(1), estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS)
        Dim deB = Agrega(pacB, h.AddHours(12), estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS)
        EligeFecha(FP.BotonFechaDesde, d)
        EligeFecha(FP.BotonFechaHasta, h)
        Assert.That({FP.LabelFechaDesde.Text, FP.LabelFechaHasta.Text}, [Is].EqualTo({Format(d, "dd/MM/yyyy"), Format(h, "dd/MM/yyyy")}))
        FP.BotonSearch.PerformClick()
        Assert.That(Lista(), [Is].EqualTo(Ids(finHasta, deB, enDesde)))
        FP.pacienteBusqueda = pacA
        FP.BotonSearch.PerformClick()
        Assert.That(Lista(), [Is].EqualTo(Ids(finHasta, enDesde)))

        EligeFecha(FP.BotonFechaDesde, Nothing)
        Assert.That(FP.fechaBusquedaDesde, [Is].EqualTo(h))
        FP.BotonSearch.PerformClick()
        Assert.That(Lista(), [Is].EqualTo(Ids(finHasta)))
        EligeFecha(FP.BotonFechaHasta, Nothing)
        Assert.That(FP.fechaBusquedaHasta, [Is].EqualTo(Today))
    End Sub

End Class

''' <summary>Viewing a stored study (FormVerEstudio), and reading a study back from its data row.</summary>
<TestFixture>
Public Class VerEstudioTests

    Private pac As paciente
    Private grabado As estudio
    Private puntos As Integer, muestras() As Single

    Private Shared ReadOnly Property FV As FormVerEstudio
        Get
            Return Programa.Forms.FormVerEstudio
        End Get
    End Property

    <OneTimeSetUp>
    Public Sub Graba()
        pac = AyudaEstudios.NuevoPaciente("GAMMA", Today)
        grabado = AyudaEstudios.GrabaEstudio(pac, 5, 1)
        puntos = modComunicaciones.ecg.CantidadPuntos
        muestras = modComunicaciones.ecg.ECGRaw.valores(1).Take(puntos).ToArray
    End Sub

    <OneTimeTearDown>
    Public Sub Borra()
        AyudaEstudios.BorraPaciente(pac)
    End Sub

    <TearDown>
    Public Sub Vuelve()
        AyudaEstudios.VuelveAlPrincipal()
    End Sub

    <Test>
    Public Sub StoredStudyIsBrowsedRedrawnAnnotatedAndSaved()
        Dim vel As String = velocidad, linea As Byte = fil_linea
        Try
            AyudaEstudios.AbreEstudio(pac)
            Assert.That(FV.Visible And modComunicaciones.ecg.CantidadPuntos = puntos)
            ' options: 100 mm/s makes the record wider than the screen; the scroll bar then moves it
            Using New ModalAnswerer(DialogResult.OK, AyudaEstudios.Responde(Of FormOpcionesECG)(Sub(f)
                                                                                          velocidad = "100"
                                                                                          f.Boton1.PerformClick()
                                                                                      End Sub))
                FV.BotonOpciones.PerformClick()
            End Using
            Assert.That(FV.gECG.inputPointsPerMm, [Is].EqualTo(modComunicaciones.equipo.pointsPerSecond / 100.0F))
            Ui.Arrastra(FV.ScrollEstudio, True)
            Assert.That(FV.gECG.indiceInicial + FV.gECG.anchoRegionInputPoints, [Is].EqualTo(puntos).Within(5))
            ' the rhythm strip navigates too
            Dim r = FV.gRitmo
            AyudaEstudios.Invoca(r, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(r.xDeIndice(1500)), 10, 0))
            Assert.That(r.centroRegionNavegacion, [Is].EqualTo(1500.0F).Within(10))

            Dim filtros As Integer = modComunicaciones.ecg.filtros.Count
            Using New ModalAnswerer(DialogResult.OK, AyudaEstudios.Responde(Of FormOpcionesFiltro)(Sub(f)
                                                                                             fil_linea = If(fil_linea = 0, 1, 0)
                                                                                             f.Boton1.PerformClick()
                                                                                         End Sub))
                FV.BotonFiltro.PerformClick()
            End Using
            Assert.That(modComunicaciones.ecg.filtros.Count, [Is].Not.EqualTo(filtros))

            ' a click on the trace adds a marker, described in the markers screen
            Dim g = FV.gECG, indice As Double = g.indiceInicial + 200
            AyudaEstudios.Invoca(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(g.xDeIndice(indice)), 50, 0))
            Using New ModalAnswerer(DialogResult.OK, AyudaEstudios.Responde(Of FormOpcionesMarcas)(Sub(f)
                                                                                             f.TextDescripcion.Text = "EXTRASISTOLE"
                                                                                             f.BotonGuardarDescripcion.PerformClick()
                                                                                             f.Boton1.PerformClick()
                                                                                         End Sub))
                FV.BotonMarcadores.PerformClick()
            End Using
            Using New ModalAnswerer(DialogResult.OK, AyudaEstudios.Responde(Of FormInput)(Sub(f)
                                                                                    f.TextInput.Text = "BLOQUEO AV"
                                                                                    f.Boton1.PerformClick()
                                                                                End Sub))
                FV.BotonResultados.PerformClick()
            End Using
            Assert.That(FV.BotonGuardar.Enabled)
            FV.BotonGuardar.PerformClick()
            Assert.That(IO.Directory.GetFiles(TMP_DIR, "*.tmp").Select(AddressOf IO.Path.GetFileName), Has.All.StartsWith("data_estudio_"), "no temp copy left by the save")
            FV.BotonVolver.PerformClick()
            Assert.That(Programa.Forms.FormPrincipal.Visible And Not FV.Visible)

            ' read back from the database
            AyudaEstudios.AbreEstudio(pac)
            Assert.That(Programa.Forms.FormPrincipal.TextResultados.Text, [Is].EqualTo("BLOQUEO AV"))
            Dim marcas As New List(Of Global.ecg.marca)
            modComunicaciones.ecg.marcasToList(marcas)
            Assert.That(marcas.Select(Function(m) m.descripcion), [Is].EqualTo({"EXTRASISTOLE"}))
            Assert.That(CDbl(marcas(0).indice), [Is].EqualTo(indice).Within(2))
        Finally
            velocidad = vel : fil_linea = linea : writeConfig()
        End Try
    End Sub

    ''' <summary>
    ''' The stored study is read from its data row: the same samples, and the device ids and
    ''' purchase flags stamped into it when it was saved (not the device's present ones).
    ''' </summary>
    <Test>
    Public Sub StudyIsReadBackFromItsDataRow()
        Dim e = AyudaEstudios.AbreEstudio(pac)
        Dim ecg = modComunicaciones.ecg
        Assert.That(ecg.ECGRaw.valores(1).Take(ecg.CantidadPuntos), [Is].EqualTo(muestras))
        Assert.That({ecg.infoEstudio.idProduct, ecg.infoEstudio.idVendor, ecg.infoEstudio.enabledFeatures1}, [Is].EqualTo({3841, 1240, 1}))
        Assert.That(FV.BotonFiltro.Enabled, "filters: the stored device filters on the PC")
        Assert.That(leeEstudioData(e.idData).data, [Is].Not.Null)
    End Sub

    ''' <summary>Only a performed study with data opens: a pending one cannot be viewed, one without data says so.</summary>
    <Test>
    Public Sub StudyWithoutDataSaysSo()
        Dim fp = Programa.Forms.FormPrincipal
        Dim pendiente As New estudio(mainDatabase) With {.idPaciente = pac.id, .hora = Now.AddMinutes(-1)}
        Dim sinData As New estudio(mainDatabase) With {.idPaciente = pac.id, .hora = Now.AddMinutes(-2), .estadoEstudio = estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS}
        agregaEstudio(pendiente) : agregaEstudio(sinData)
        Try
            fp.pacienteBusqueda = pac
            fp.BotonSearch.PerformClick()
            fp.ListBase.SelectedItem = fp.ListBase.Items.Cast(Of estudio).First(Function(x) x.id = pendiente.id)
            Assert.That(fp.BotonVerEstudio.Enabled, [Is].False)
            fp.ListBase.SelectedItem = fp.ListBase.Items.Cast(Of estudio).First(Function(x) x.id = sinData.id)
            Using m As New ModalAnswerer()
                fp.BotonVerEstudio.PerformClick()
                Assert.That(m.Seen, [Is].EqualTo({mainStrings.GetString("sin_datos_estudio")}))
            End Using
            Assert.That(FV.Visible, [Is].False)
        Finally
            eliminaEstudio(pendiente) : eliminaEstudio(sinData)
        End Try
    End Sub

End Class

''' <summary>Measurements (FormMediciones) behind the study's purchase flags, and their arithmetic.</summary>
<TestFixture>
Public Class MedicionesTests

    Private pac, pacSinPago As paciente

    Private Shared ReadOnly Property FV As FormVerEstudio
        Get
            Return Programa.Forms.FormVerEstudio
        End Get
    End Property
    Private Shared ReadOnly Property FM As FormMediciones
        Get
            Return Programa.Forms.FormMediciones
        End Get
    End Property

    <OneTimeSetUp>
    Public Sub Graba()
        pac = AyudaEstudios.NuevoPaciente("DELTA", Today)
        AyudaEstudios.GrabaEstudio(pac, 3, 3)
        pacSinPago = AyudaEstudios.NuevoPaciente("EPSILON", Today)
        AyudaEstudios.GrabaEstudio(pacSinPago, 2, 1)
    End Sub

    <OneTimeTearDown>
    Public Sub Borra()
        AyudaEstudios.BorraPaciente(pac) : AyudaEstudios.BorraPaciente(pacSinPago)
    End Sub

    <TearDown>
    Public Sub Vuelve()
        AyudaEstudios.VuelveAlPrincipal()
    End Sub

    Private Shared Sub Marca(indice As Double)
        Dim g = FV.gECG
        AyudaEstudios.Invoca(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(Math.Round(g.xDeIndice(indice))), 50, 0))
    End Sub

    ''' <summary>
    ''' Opens measurements and marks one complex of lead II around its R peak: the complex, then P
    ''' onset and end, Q, R, J, T onset and end and the next R at the given offsets from R (samples
    ''' at 500 per second). Returns the R index.
    ''' </summary>
    Private Shared Function MideComplejo() As Integer
        FV.BotonMediciones.PerformClick()
        If FM.BotonMedir.Text = mainStrings.GetString("borrar_mediciones") Then FM.BotonMedir.PerformClick()
        FM.BotonMedir.PerformClick()
        Dim v() As Single = modComunicaciones.ecg.ECGData.valores(1), r As Integer = 600
        For i As Integer = 600 To 849
            If v(i) > v(r) Then r = i
        Next
        Marca(r - 100) : Marca(r + 300)
        For Each d In {-70, -25, -13, 0, 18, 35, 135, 250}
            Marca(r + d)
        Next
        Return r
    End Function

    <Test>
    Public Sub MarkingOneComplexGivesItsIntervalsAndRate()
        AyudaEstudios.AbreEstudio(pac)
        MideComplejo()
        Assert.That(FM.TextMediciones.Text, [Is].EqualTo(mainStrings.GetString("fin_mediciones")))
        Assert.That(FV.TableBotonera.Enabled, [Is].False)
        FM.BotonAceptar.PerformClick()
        Assert.That(FM.Visible, [Is].False)
        Assert.That({FV.TableBotonera.Enabled, FV.gECG.rulers.Count = 0, FV.gECG.cantidadFilas = 7, FV.gECG.showRuler = ownControls.canvas.ruler.tipos.TIEMPO_}, [Is].All.True, "chart restored")

        ' kept with the study: saved, then shown again on the next opening
        FV.BotonGuardar.PerformClick()
        FV.BotonVolver.PerformClick()
        AyudaEstudios.AbreEstudio(pac)
        FV.BotonMediciones.PerformClick()
        Assert.That(FM.TextMediciones.Text.Split({vbCrLf}, StringSplitOptions.None),
                    Has.Member("PR: 114 ms").And.Member("QRS: 62 ms").And.Member("QT: 296 ms").And.Member("QTc: 419 ms").And.Member("FC: 120 lpm"))
        FM.BotonMedir.PerformClick()
        Assert.That(FM.TextMediciones.Text, [Is].EqualTo(mainStrings.GetString("sin_mediciones")))
        Assert.That(modComunicaciones.ecg.mediciones_puntoR, [Is].EqualTo(0UI))
        FM.BotonCancelar.PerformClick()
        Assert.That(FV.TableBotonera.Enabled And FV.gECG.cantidadFilas = 7 And Not FM.Visible)
    End Sub

    ''' <summary>Unpaid, the study refuses measuring, whatever the device plugged in now allows.</summary>
    <Test>
    Public Sub StudyWithoutTheMeasureFlagRefusesMeasuring()
        Dim antes As Byte = modComunicaciones.equipo.EnabledFeatures1
        Try
            modComunicaciones.equipo.EnabledFeatures1 = 3
            AyudaEstudios.AbreEstudio(pacSinPago)
            Using m As New ModalAnswerer()
                FV.BotonMediciones.PerformClick()
                Assert.That(m.Seen, [Is].EqualTo({mainStrings.GetString("equipo_no_features")}))
            End Using
            Assert.That(FM.Visible, [Is].False)
        Finally
            modComunicaciones.equipo.EnabledFeatures1 = antes
        End Try
    End Sub

    ''' <summary>
    ''' The reference boxes hold each point as its offset from the complex start; changing one moves
    ''' the point, and the intervals follow (2 ms a sample).
    ''' </summary>
    <Test>
    Public Sub ReferenceBoxesMovePointsFromTheComplexStart()
        AyudaEstudios.AbreEstudio(pac)
        Dim r As Integer = MideComplejo()
        Dim ecg = modComunicaciones.ecg
        Assert.That(FM.NumericPuntoR.Value, [Is].EqualTo(CDec(ecg.mediciones_puntoR - ecg.medicionesComienzo)))
        Assert.That(ecg.mediciones_puntoR, [Is].EqualTo(CUInt(r)))
        FM.NumericInicioOndaQ.Value += 5
        Assert.That(ecg.mediciones_inicioOndaQ, [Is].EqualTo(CUInt(r - 8)))
        Dim t = ecg.mediciones_getStrings(ecg.canalRitmoStr)
        Assert.That(t, Has.Member("PR: 124 ms").And.Member("QRS: 52 ms").And.Member("QT: 286 ms"))
    End Sub

End Class

''' <summary>What the fixtures above share: the program's forms, patients, recorded studies.</summary>
Friend Class AyudaEstudios

    Friend Shared Sub Invoca(o As Object, metodo As String, ParamArray args() As Object)
        o.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, args)
    End Sub

    ''' <summary>A ModalAnswerer handler that answers a window of type T with the action.</summary>
    Friend Shared Function Responde(Of T As Form)(accion As Action(Of T)) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is T Then Return False
                   accion(CType(f, T))
                   Return True
               End Function
    End Function

    ''' <summary>A patient stored as the patients screen stores one; its list is read again.</summary>
    Friend Shared Function NuevoPaciente(nombre As String, alta As Date) As paciente
        Dim p As New paciente(mainDatabase) With {.nombre = nombre, .fechaAlta = alta}
        agregaPaciente(p)
        Programa.Forms.FormBasePacientes.readDatabase = True
        Return p
    End Function

    ''' <summary>Deletes the patient with their studies and data rows, and resets the main list's filters.</summary>
    Friend Shared Sub BorraPaciente(p As paciente)
        Dim fp = Programa.Forms.FormPrincipal
        leeEstudios(False, "*", "idPaciente = @id", "HORA DESC", {New database.parametro("@id", p.id)})
        For Each e In Estudios.ToList
            If e.idData > -1 Then eliminaEstudioData(e.idData)
            eliminaEstudio(e)
        Next
        eliminaPaciente(p)
        fp.pacienteBusqueda = Nothing : fp.estadoBusqueda = FormPrincipal.estado_busqueda.TODOS
        fp.fechaBusquedaHasta = Today : fp.fechaBusquedaDesde = Today.AddDays(-FormPrincipal.DEFAULT_SEARCH_TIMESPAN)
        fp.readDatabase = True
        fp.PreparaForm()
        Programa.Forms.FormBasePacientes.readDatabase = True
    End Sub

    ''' <summary>Leaves whatever screen a failed test left open and shows the main window again.</summary>
    Friend Shared Sub VuelveAlPrincipal()
        Dim fp = Programa.Forms.FormPrincipal, fm = Programa.Forms.FormMediciones
        If fm.Visible Then
            If fm.BotonCancelar.Visible Then fm.BotonCancelar.PerformClick() Else fm.BotonAceptar.PerformClick()
        End If
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f IsNot fp AndAlso f.Visible Then f.Hide()
        Next
        If Not fp.Visible Then fp.Show()
        fp.Opacity = 1
    End Sub

    ''' <summary>
    ''' Records a study of the patient for some seconds as its user does (new study, patient chosen,
    ''' Start, Play, Stop) and saves it with the device's purchase flags set to flags by this call
    ''' (bit 0 save, bit 1 measure), then goes back to the main window.
    ''' </summary>
    Friend Shared Function GrabaEstudio(p As paciente, segundos As Double, flags As Byte) As estudio
        Dim fp = Programa.Forms.FormPrincipal, fe = Programa.Forms.FormEstudio
        fp.ListBase.ClearSelected()
        fp.BotonNuevoEstudio.PerformClick()
        IDSeleccionado_set(Programa.Forms.FormBasePacientes.ListBase, p.id)
        Programa.Forms.FormBasePacientes.BotonSeleccionar.PerformClick()
        Programa.Forms.FormNuevoEstudio.BotonComenzar.PerformClick()
        Assert.That(fe.Visible, "recording screen")
        fe.BotonPlay.PerformClick()
        Assert.That(fe.BotonStop.Visible, "recording")
        ModalAnswerer.WaitFor(Function() False, CInt(segundos * 1000))
        fe.BotonStop.PerformClick()
        Dim antes As Byte = modComunicaciones.equipo.EnabledFeatures1
        Dim e As estudio = nuevoEstudio
        Try
            modComunicaciones.equipo.EnabledFeatures1 = flags
            fe.BotonGuardar.PerformClick()
        Finally
            modComunicaciones.equipo.EnabledFeatures1 = antes
        End Try
        fe.BotonVolver.PerformClick()
        Assert.That(fp.Visible And e.idData > -1, "stored")
        Return e
    End Function

    ''' <summary>Finds the patient's newest study in the main list, selects it and opens it (FormVerEstudio).</summary>
    Friend Shared Function AbreEstudio(p As paciente) As estudio
        Dim fp = Programa.Forms.FormPrincipal
        fp.pacienteBusqueda = p
        fp.BotonSearch.PerformClick()
        fp.ListBase.SelectedIndex = 0
        fp.BotonVerEstudio.PerformClick()
        Assert.That(Programa.Forms.FormVerEstudio.Visible, "study opened")
        Assert.That(Trazo(Programa.Forms.FormVerEstudio.gECG), [Is].GreaterThan(100), "its traces are drawn")
        Return estudioCargado
    End Function

    ''' <summary>Pixels of a canvas as shown that are near white: the traces and titles on the dark paper.</summary>
    Friend Shared Function Trazo(c As Control) As Integer
        Using b As Bitmap = Ui.Foto(c)
            Dim n As Integer = 0
            For x As Integer = 0 To b.Width - 1 Step 2
                For y As Integer = 0 To b.Height - 1 Step 2
                    Dim p As Color = b.GetPixel(x, y)
                    If p.R > 200 AndAlso p.G > 200 AndAlso p.B > 200 Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

End Class
