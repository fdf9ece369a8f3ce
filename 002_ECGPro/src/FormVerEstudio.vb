' Shows a stored ECG study for review, playing it back rather than acquiring it. PreparaForm
' empties the study, loads its binary data from the database through a temporary file into the
' shared modComunicaciones.ecg object, and then draws two canvases: gECG with the full lead layout
' and gRitmo with the rhythm strip. Navigating on gRitmo and moving ScrollEstudio both lead to
' gRitmo_navegaCurva, which moves both canvases and redraws through dibujaECG. The option, filter,
' marker and results dialogs change global settings or study state, and BotonGuardar.Enabled
' serves as the unsaved-changes flag. Measurement mode is a state machine driven by rulers placed
' on gECG while FormMediciones is open.
Imports ownControls

Public Class FormVerEstudio


#Region "form vars"

    ''' <summary>
    ''' Re-entrancy guard that gRitmo_navegaCurva sets while it runs. Writing
    ''' ScrollEstudio.safeScrollValue inside that method can raise ValueChanged, and the guard keeps
    ''' that event from starting a second, nested navigation.
    ''' </summary>
    Private dontUpdateECG As Boolean = False

#End Region

#Region "Administracion de formularios"
    ''' <summary>
    ''' One-time setup of the window. It takes its title from the assembly name, sets the background
    ''' image, registers the form with modMain and initialises both canvases.
    ''' </summary>
    Public Overrides Sub CargaForm()
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++''
        'OPERACIONES PRELIMINARES
        Me.Text = My.Application.Info.AssemblyName.ToUpper
        ' Uses the full bounds of the primary screen, not its working area, so the form covers the
        ' whole screen.
        Me.Size = Screen.PrimaryScreen.Bounds.Size
        Me.Location = Screen.PrimaryScreen.Bounds.Location

        TableFondo.BackgroundImage = My.Resources.bitmap_fondo_vet

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++''
        'CARGA FORMULARIO
        modMain.CargaFormulario(Me, 0)

        Me.ShowInTaskbar = True

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++''
        'INIT de todos los canvas
        gECG.Init(0)
        gRitmo.Init(0)

    End Sub
    ''' <summary>
    ''' Runs each time before the form is shown. Steps in order: set margins, mark the ecg object as
    ''' offline, reset to an empty study, load the stored data, then navigate to it. Every later
    ''' drawing depends on the ecg object that this method fills.
    ''' </summary>
    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()

        'genera condiciones propicias
        gECG.leftMargin_mm = 6
        gRitmo.leftMargin_mm = 6
        ' This form only replays stored data, so the shared ecg object is marked as not working
        ' online.
        modComunicaciones.ecg.workingOnLine = False

        'crea un estudio vacio
        nuevoEstudio()
        gECG.clear(True)
        gRitmo.clear(True)

        Cursor.Current = Cursors.WaitCursor
        ' The study blob is fetched by idData and written to a temporary file named after the
        ' study id. readFromFile then parses that file, so the ecg object is always loaded from
        ' disk.
        estudioCargado.data = leeEstudioData(estudioCargado.idData)
        estudioCargado.data.saveToFile(TMP_DIR & "data_estudio_" & estudioCargado.id & ".tmp")
        Cursor.Current = Cursors.Default

        'carga el estudio
        If estudioCargado.data IsNot Nothing Then
            ' If the read fails, the method shows an error and returns early. Navigation stays
            ' off, as nuevoEstudio left it, and BotonFiltro keeps its previous state.
            If Not modComunicaciones.ecg.readFromFile(TMP_DIR & "data_estudio_" & estudioCargado.id & ".tmp") Then
                Dim ret_ As MsgBoxResult
                ret_ = MsgBox(mainStrings.GetString("error_study_data_file"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, mainStrings.GetString("_error").ToUpper)
                Cursor.Current = Cursors.Default
                Exit Sub
            End If

            gRitmo.navegar = True
            ' Passing CantidadPuntos (the total sample count) as the index opens the view at the
            ' end of the recording.
            gRitmo_navegaCurva(modComunicaciones.ecg.CantidadPuntos)
        Else
            gRitmo.navegar = False
        End If

        Cursor.Current = Cursors.Default
        ' Filtering stays available when no known device matches the study's USB ids (eq is
        ' Nothing) or when the matched device filters on the PC.
        Dim eq As equipos.equipo = equipos.equipo.getEquipoByUsbIds(modComunicaciones.ecg.infoEstudio)
        BotonFiltro.Enabled = eq Is Nothing OrElse eq.manejaFiltrosEnPC
    End Sub
    Private Sub FormEstudio_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        restaurar(Me)
    End Sub

#End Region

#Region "botones y teclas"

    ''' <summary>
    ''' Function-key shortcuts for the buttons. Each key fires only when its button is both enabled
    ''' and visible, so a key can never run an action its button blocks. F2 does nothing, and no key
    ''' works while the form is fully transparent.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Me.Opacity = 0 Then Exit Sub

        Select Case e.KeyCode
            Case Keys.F1
                If BotonVolver.Enabled And BotonVolver.Visible Then
                    BotonVolver_Click()
                End If
            Case Keys.F2

            Case Keys.F3
                If BotonOpciones.Enabled And BotonOpciones.Visible Then
                    BotonOpciones_Click()
                End If
            Case Keys.F4
                If BotonFiltro.Enabled And BotonFiltro.Visible Then
                    BotonFiltro_Click()
                End If
            Case Keys.F5
                If BotonMarcadores.Enabled And BotonMarcadores.Visible Then
                    BotonMarcadores_Click()
                End If
            Case Keys.F6
                If BotonResultados.Enabled And BotonResultados.Visible Then
                    BotonResultados_Click()
                End If
            Case Keys.F7
                If BotonMediciones.Enabled And BotonMediciones.Visible Then
                    BotonMediciones_Click()
                End If
            Case Keys.F8
                If BotonImprimir.Enabled And BotonImprimir.Visible Then
                    BotonImprimir_Click()
                End If
            Case Keys.F9
                If BotonGuardar.Enabled And BotonGuardar.Visible Then
                    BotonGuardar_Click()
                End If
        End Select
    End Sub

#End Region

#Region "manejo de botones y opciones"
    ''' <summary>
    ''' An enabled BotonGuardar means there are unsaved changes. Answering Yes discards them by
    ''' disabling the button, so the second check passes. Answering No keeps the user on this form.
    ''' MedicionesClosed runs first to restore the button bar and detach the measurement handler.
    ''' </summary>
    Private Sub BotonVolver_Click() Handles BotonVolver.Click
        If BotonGuardar.Enabled Then
            If MsgBox(mainStrings.GetString("hay_datos_no_guardados"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, mainStrings.GetString("atencion")) = MsgBoxResult.Yes Then
                BotonGuardar.Enabled = False
            End If
        End If

        If Not BotonGuardar.Enabled Then
            MedicionesClosed()

            FormPrincipal.PreparaForm()
            MuestraForm(FormPrincipal, Me)
        End If
    End Sub
    ''' <summary>
    ''' FormOpcionesECG edits the global settings directly, so they are copied first. Cancel
    ''' restores the copies. OK applies every setting and then compares against the copies, so the
    ''' canvases are redrawn only when something actually changed.
    ''' </summary>
    Private Sub BotonOpciones_Click() Handles BotonOpciones.Click
        Dim dataChanged As Boolean = False
        Dim velocidadAnterior As String = velocidad
        Dim amplitudAnterior As String = amplitud
        Dim presentacionAnterior As String = presentacion
        Dim canalRitmoAnterior As String = canal_ritmo
        Dim mostrarLatidosAnterior As Byte = mostrarLatidos
        Dim colorAnterior As String = colorECG

        FormOpcionesECG.PreparaForm()
        If FormOpcionesECG.showAsDialog() = DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor

            configuraVelocidad()
            configuraAmplitud()
            configuraPresentacion()
            configuraColores()
            ' Filters are set up through FormEstudio, so both forms share one filter
            ' configuration.
            FormEstudio.configuraFiltros()

            If velocidad <> velocidadAnterior Then dataChanged = True
            If amplitud <> amplitudAnterior Then dataChanged = True
            If presentacion <> presentacionAnterior Then dataChanged = True
            If canal_ritmo <> canalRitmoAnterior Then dataChanged = True
            If mostrarLatidos <> mostrarLatidosAnterior Then dataChanged = True
            If colorECG <> colorAnterior Then dataChanged = True

            If dataChanged Then
                modComunicaciones.ecg.canalRitmoStr = canal_ritmo

                gECG.clear(True)
                modComunicaciones.ecg.dibujaTitulosECG(gECG, modComunicaciones.ecg.Presentacion, True)
                gRitmo.clear(True)
                modComunicaciones.ecg.dibujaTitulosECG(gRitmo, canal_ritmo, True)

                writeConfig()
                ' Only a change of rhythm channel forces the data to be filtered again. Speed,
                ' amplitude, layout, beat display and colour changes need only a redraw.
                If canal_ritmo <> canalRitmoAnterior Then modComunicaciones.ecg.fuerzaFiltrado()
                dibujaECG()
            End If
        Else
            'recupera valores anteriores
            velocidad = velocidadAnterior
            amplitud = amplitudAnterior
            presentacion = presentacionAnterior
            canal_ritmo = canalRitmoAnterior
            mostrarLatidos = mostrarLatidosAnterior
            colorECG = colorAnterior
        End If

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Disabling the button clears the unsaved-changes flag that BotonVolver_Click checks.
    ''' </summary>
    Private Sub BotonGuardar_Click() Handles BotonGuardar.Click
        saveEstudio()
        BotonGuardar.Enabled = False
    End Sub

    'nuevo estudio
    Private Sub nuevoEstudio()
        ' Resets to an empty study: clears estudioCargado, applies the current display settings
        ' again, removes rulers and dimension marks from gECG, and turns off navigation. Note that
        ' configuraPresentacion also calls configuraVelocidad, so speed is applied twice here.
        BotonVolver.Enabled = True
        BotonGuardar.Enabled = False

        FormEstudio.clearECG(estudioCargado)

        modComunicaciones.ecg.canalRitmoStr = canal_ritmo

        FormEstudio.configuraFiltros()
        configuraAmplitud()
        configuraPresentacion()
        configuraColores()

        ' The rhythm canvas gets its row and column layout for the single rhythm channel before
        ' configuraVelocidad sizes its navigation region.
        modComunicaciones.ecg.configuraFilasColumnas(gRitmo, canal_ritmo)
        configuraVelocidad()

        gECG.clear(True)
        gECG.rulers.Clear()
        gECG.cotas.Clear()
        modComunicaciones.ecg.dibujaTitulosECG(gECG, modComunicaciones.ecg.Presentacion, True)

        gRitmo.navegar = False

        gRitmo.clear(True)
        modComunicaciones.ecg.dibujaTitulosECG(gRitmo, canal_ritmo, True)

    End Sub
    ''' <summary>
    ''' Speed is accepted only strictly between 10 and 150. Val returns 0 for text that is not
    ''' numeric, so bad input keeps the previous speed. Example: with speed 25 and a device at 500
    ''' points per second, gECG gets 20 input points per mm. gRitmo is fixed at 12.5 mm/s and gets
    ''' 40 points per mm, and its navigation region factor is 12.5/25 = 0.5.
    ''' </summary>
    Public Sub configuraVelocidad()
        If Val(velocidad) > 10 And Val(velocidad) < 150 Then
            modComunicaciones.ecg.Velocidad = Val(velocidad)
            gECG.inputPointsPerMm = equipo.pointsPerSecond / modComunicaciones.ecg.Velocidad
            gRitmo.inputPointsPerMm = equipo.pointsPerSecond / 12.5

            gRitmo.calculaAnchoRegionNavegacion(12.5 / modComunicaciones.ecg.Velocidad, gECG)
        End If
    End Sub
    ''' <summary>
    ''' Amplitude is accepted only strictly between 0.25 and 5. Values of exactly 0.25 or 5, and
    ''' text that is not numeric, leave the previous amplitude in place.
    ''' </summary>
    Public Sub configuraAmplitud()
        If Val(amplitud) > 0.25 And Val(amplitud) < 5 Then
            modComunicaciones.ecg.Amplitud = Val(amplitud)
        End If
    End Sub
    ''' <summary>
    ''' Presentation is copied to the ecg object without any check, then used to lay out gECG's rows
    ''' and columns.
    ''' </summary>
    Public Sub configuraPresentacion()
        Dim tmp As String

        tmp = presentacion
        modComunicaciones.ecg.Presentacion = tmp

        modComunicaciones.ecg.configuraFilasColumnas(gECG, tmp)
        configuraVelocidad() 'si la cantidad de puntos por milimetro --que depende de la velocidad y del equipo-- es menor que un valor muy bajo no se pueden dibujar las rejillas... como lo detecta el canvas esto se resuelve acomodando la velocidad tambien
    End Sub
    ''' <summary>
    ''' "ROJO" and "VERDE" each choose a matching colour pair for the two canvases. Any other value
    ''' falls back to black for gECG and blue for gRitmo. crearFondo rebuilds the grid backgrounds
    ''' so the new colours appear.
    ''' </summary>
    Public Sub configuraColores()
        Select Case colorECG
            Case "ROJO"
                gECG.coloresPredefinidos = canvas.mis_coloresPredefinidos.RED_ON_BLACK
                gRitmo.coloresPredefinidos = canvas.mis_coloresPredefinidos.REALRED
            Case "VERDE"
                gECG.coloresPredefinidos = canvas.mis_coloresPredefinidos.GREEN_ON_BLACK
                gRitmo.coloresPredefinidos = canvas.mis_coloresPredefinidos.REALGREEN
            Case Else
                gECG.coloresPredefinidos = canvas.mis_coloresPredefinidos.BLACK
                gRitmo.coloresPredefinidos = canvas.mis_coloresPredefinidos.BLUE
        End Select
        gECG.crearFondo()
        gRitmo.crearFondo()
    End Sub
    ''' <summary>
    ''' Shared entry point for rhythm-strip navigation, marker jumps and the scrollbar. It moves
    ''' both canvases around newStartIndex, keeping the unstable zone at the start of the data in
    ''' view. It stores the index as centroImpresion so printing uses the current position, then
    ''' clears, titles and redraws both canvases.
    ''' </summary>
    Public Sub gRitmo_navegaCurva(ByVal newStartIndex As UInteger) Handles gRitmo.navegaCurva
        If dontUpdateECG Then Exit Sub
        dontUpdateECG = True

        canvas.acomodaGraficosNavegacion(gECG, gRitmo, newStartIndex, modComunicaciones.ecg.CantidadPuntos, modComunicaciones.ecg.puntosZonaInestable)
        modComunicaciones.ecg.centroImpresion = newStartIndex

        gECG.clear(True)
        modComunicaciones.ecg.dibujaTitulosECG(gECG, modComunicaciones.ecg.Presentacion, True)
        gRitmo.clear(True)
        modComunicaciones.ecg.dibujaTitulosECG(gRitmo, canal_ritmo, True)

        dibujaECG()

        ' The scrollbar is synced while the guard is still set, so its ValueChanged event returns
        ' without navigating again.
        ScrollEstudio.safeScrollValue = newStartIndex

        dontUpdateECG = False
    End Sub
    Private Sub ScrollEstudio_ValueChanged(sender As Object, e As EventArgs) Handles ScrollEstudio.ValueChanged
        ' Only a scroll made by the user navigates. A change made by gRitmo_navegaCurva itself is
        ' ignored by the guard.
        If Not dontUpdateECG Then gRitmo_navegaCurva(ScrollEstudio.Value)
    End Sub

    ''' <summary>
    ''' gECG reports the sample index the user clicked. A marker with a placeholder description is
    ''' set at that index in both the raw and the processed data, so they stay in step. The study is
    ''' then redrawn and marked as unsaved.
    ''' </summary>
    Private Sub gECG_retornaIndiceCurva(ByVal index As UInteger) Handles gECG.retornaIndiceCurva
        modComunicaciones.ecg.ECGRaw.flags.flagState.item(index) = 1
        modComunicaciones.ecg.ECGRaw.flags.flagDescriptor.item(index) = mainStrings.GetString("ingrese_descripcion_marcador")
        modComunicaciones.ecg.ECGData.flags.flagState.item(index) = 1
        modComunicaciones.ecg.ECGData.flags.flagDescriptor.item(index) = mainStrings.GetString("ingrese_descripcion_marcador")

        gECG.clear(True)
        modComunicaciones.ecg.dibujaTitulosECG(gECG, modComunicaciones.ecg.Presentacion, True)
        gRitmo.clear(True)
        modComunicaciones.ecg.dibujaTitulosECG(gRitmo, canal_ritmo, True)
        dibujaECG()

        BotonGuardar.Enabled = True
    End Sub
    ''' <summary>
    ''' Measurement state machine: each ruler placed on gECG fills in one point and moves to the
    ''' next state. Order: complex start, complex end, P start, P end, Q start, R, J, T start, T
    ''' end, next R. Rulers for the two complex bounds are kept. From the P start on, add is set to
    ''' False so the canvas drops the ruler, and mediciones_draw shows the points instead.
    ''' </summary>
    Public Sub gECG_rulerAdded(ByRef r As ownControls.canvas.ruler, ByRef add As Boolean) Handles gECG.rulerAdded
        With FormMediciones
            Select Case .estado_mediciones
                Case FormMediciones.estados.COMIENZO_COMPLEJO
                    modComunicaciones.ecg.medicionesComienzo = r.X
                    .TextMediciones.Text = mainStrings.GetString("seleccione_fin_complejo")
                    .estado_mediciones = FormMediciones.estados.FIN_COMPLEJO
                Case FormMediciones.estados.FIN_COMPLEJO
                    modComunicaciones.ecg.medicionesFin = r.X
                    .TextMediciones.Text = mainStrings.GetString("seleccione_inicio_p")
                    modComunicaciones.ecg.mediciones_draw(gECG, modComunicaciones.ecg.canalRitmoStr, 0.5F, True, True)
                    .BotonSaltear.Visible = True
                    .BotonAceptar.Enabled = False
                    .BotonCancelar.Visible = True
                    .estado_mediciones = FormMediciones.estados.INICIO_ONDA_P
                    ' Navigation stops once the complex is bounded, so the measured window cannot
                    ' scroll away while its points are being picked.
                    gRitmo.navegar = False
                Case FormMediciones.estados.INICIO_ONDA_P
                    ' add is passed ByRef, and False tells gECG not to keep this ruler.
                    add = False
                    modComunicaciones.ecg.mediciones_inicioOndaP = r.X
                    .TextMediciones.Text = mainStrings.GetString("seleccione_fin_p")
                    modComunicaciones.ecg.mediciones_draw(gECG, modComunicaciones.ecg.canalRitmoStr, 0.5F, True, True)
                    .estado_mediciones = FormMediciones.estados.FIN_ONDA_P
                Case FormMediciones.estados.FIN_ONDA_P
                    add = False
                    modComunicaciones.ecg.mediciones_finOndaP = r.X
                    .TextMediciones.Text = mainStrings.GetString("seleccione_inicio_q")
                    modComunicaciones.ecg.mediciones_draw(gECG, modComunicaciones.ecg.canalRitmoStr, 0.5F, True, True)
                    .estado_mediciones = FormMediciones.estados.INICIO_ONDA_Q
                Case FormMediciones.estados.INICIO_ONDA_Q
                    add = False
                    modComunicaciones.ecg.mediciones_inicioOndaQ = r.X
                    .TextMediciones.Text = mainStrings.GetString("seleccione_punto_r")
                    .estado_mediciones = FormMediciones.estados.PUNTO_R
                    modComunicaciones.ecg.mediciones_draw(gECG, modComunicaciones.ecg.canalRitmoStr, 0.5F, True, True)
                Case FormMediciones.estados.PUNTO_R
                    add = False
                    modComunicaciones.ecg.mediciones_puntoR = r.X
                    .TextMediciones.Text = mainStrings.GetString("seleccione_punto_j")
                    .estado_mediciones = FormMediciones.estados.PUNTO_J
                    modComunicaciones.ecg.mediciones_draw(gECG, modComunicaciones.ecg.canalRitmoStr, 0.5F, True, True)
                Case FormMediciones.estados.PUNTO_J
                    add = False
                    modComunicaciones.ecg.mediciones_puntoJ = r.X
                    .TextMediciones.Text = mainStrings.GetString("seleccione_inicio_t")
                    .estado_mediciones = FormMediciones.estados.INICIO_ONDA_T
                    modComunicaciones.ecg.mediciones_draw(gECG, modComunicaciones.ecg.canalRitmoStr, 0.5F, True, True)
                Case FormMediciones.estados.INICIO_ONDA_T
                    add = False
                    modComunicaciones.ecg.mediciones_inicioOndaT = r.X
                    .TextMediciones.Text = mainStrings.GetString("seleccione_fin_t")
                    .estado_mediciones = FormMediciones.estados.FIN_ONDA_T
                    modComunicaciones.ecg.mediciones_draw(gECG, modComunicaciones.ecg.canalRitmoStr, 0.5F, True, True)
                Case FormMediciones.estados.FIN_ONDA_T
                    add = False
                    modComunicaciones.ecg.mediciones_finOndaT = r.X
                    .TextMediciones.Text = mainStrings.GetString("seleccione_proximo_r")
                    .estado_mediciones = FormMediciones.estados.PROXIMO_R
                    modComunicaciones.ecg.mediciones_draw(gECG, modComunicaciones.ecg.canalRitmoStr, 0.5F, True, True)
                Case FormMediciones.estados.PROXIMO_R
                    add = False
                    modComunicaciones.ecg.mediciones_proximoPuntoR = r.X

                    ' Last point: the measurement is marked finished, ruler placement is turned
                    ' off, and a final draw runs with its last flag False. The buttons then switch
                    ' to accept, or to clearing the measurements.
                    modComunicaciones.ecg.medicionesEstado = Global.ecg.ecg.mediciones_estados.FIN
                    gECG.showRuler = ownControls.canvas.ruler.tipos.NONE
                    .TextMediciones.Text = mainStrings.GetString("fin_mediciones")

                    modComunicaciones.ecg.mediciones_draw(gECG, modComunicaciones.ecg.canalRitmoStr, 0.5F, True, False)
                    .BotonSaltear.Visible = False
                    .BotonAceptar.Enabled = True
                    .BotonCancelar.Visible = False
                    .BotonMedir.Text = mainStrings.GetString("borrar_mediciones")
                    .BotonMedir.Enabled = True
                    .habilitaReferencias()
            End Select
        End With
    End Sub
#End Region

#Region "guarda los datos"

    ''' <summary>
    ''' Saves the study as binary. The ecg object is written to a temporary file named with a
    ''' timestamp to the second, then read back into a byte array and stored in estudioCargado.data,
    ''' created if missing. The temporary file is then deleted. The binary record is saved first,
    ''' then the main study record.
    ''' </summary>
    Private Sub saveEstudio()
        With estudioCargado
            'crea un archivo temporal con los datos del ECG
            Dim tmp As String = TMP_DIR & Format(Now, "ddMMyyyyHHmmss") & ".tmp"
            modComunicaciones.ecg.saveToFile(tmp, fileWork.tagging.fileFormat.binary)
            Dim fs As New System.IO.FileStream(tmp, IO.FileMode.Open)
            Dim br As New System.IO.BinaryReader(fs)

            'lee todos los datos al array "data"
            Dim data() As Byte = br.ReadBytes(fs.Length)

            'lo pasa al item data del estudio
            If .data Is Nothing Then .data = New estudio_data(dataDatabase)
            ' Replaces the whole stored blob with the current serialised ECG, markers and
            ' measurements included.
            .data.data = data
            br.Close()
            fs.Close()
            System.IO.File.Delete(tmp)

            'guarda los datos binarios por un lado (hay que hacerlo porque es mas lento)
            editaEstudioData(.data)
        End With

        'estudio normal
        editaEstudio(estudioCargado)

        ' Tells FormPrincipal to reload from the database so that its list shows the saved
        ' changes.
        FormPrincipal.readDatabase = True
    End Sub

#End Region

#Region "dibujo"
    ''' <summary>
    ''' Draws both canvases; beat marks appear only on gECG, and only when mostrarLatidos is
    ''' nonzero. It then sizes the scrollbar to keep half a visible window from each end. Example:
    ''' with a region of 5000 input points, a factor of 0.5, 1000 unstable points and 30000 total
    ''' points, wtmp is 2500. Minimum is 1000+1250-1 = 2249, Maximum is 30000-1250+1 = 28751, and
    ''' LargeChange is 2500.
    ''' </summary>
    Public Sub dibujaECG()
        modComunicaciones.ecg.drawECG(gECG, modComunicaciones.ecg.Presentacion, (mostrarLatidos <> 0), True)
        modComunicaciones.ecg.drawECG(gRitmo, canal_ritmo, False, True)

        'actualizo el scroll
        Dim wtmp As Single = gRitmo.anchoRegionInputPoints * gRitmo.anchoRegionNavegacion
        ScrollEstudio.Minimum = modComunicaciones.ecg.puntosZonaInestable + (wtmp / 2) - 1
        ScrollEstudio.Maximum = modComunicaciones.ecg.CantidadPuntos - (wtmp / 2) + 1
        ScrollEstudio.LargeChange = gRitmo.anchoRegionInputPoints / 2
    End Sub
#End Region

#Region "manejo boton filtro"
    ''' <summary>
    ''' Same copy, compare and restore pattern as the options dialog, applied to the line, baseline
    ''' and low-pass filter settings. Filter names are compared without regard to case. Cancel
    ''' restores the names upper-cased. A real change saves the configuration, sets up the filters,
    ''' filters the data again and redraws.
    ''' </summary>
    Private Sub BotonFiltro_Click() Handles BotonFiltro.Click
        Dim data_changed As Boolean = False
        Dim lineFreq As Byte = freq_linea
        Dim filtroLinea As Byte = fil_linea
        Dim filtroLineaName As String = fil_linea_name.ToUpper
        Dim fil_lineaBasal_bk As Byte = fil_lineaBasal
        Dim fil_lineaBasal_name_bk As String = fil_lineaBasal_name.ToUpper
        Dim fil_pasabajos_bk As Byte = fil_pasabajos
        Dim fil_pasabajos_name_bk As String = fil_pasabajos_name.ToUpper

        FormOpcionesFiltro.PreparaForm()
        If FormOpcionesFiltro.showAsDialog() = DialogResult.OK Then
            'fija todo y ve si cambio algo
            If freq_linea <> lineFreq Then data_changed = True
            If fil_linea <> filtroLinea Then data_changed = True
            If fil_linea_name.ToUpper <> filtroLineaName.ToUpper Then data_changed = True
            If fil_lineaBasal <> fil_lineaBasal_bk Then data_changed = True
            If fil_lineaBasal_name.ToUpper <> fil_lineaBasal_name_bk.ToUpper Then data_changed = True
            If fil_pasabajos <> fil_pasabajos_bk Then data_changed = True
            If fil_pasabajos_name.ToUpper <> fil_pasabajos_name_bk.ToUpper Then data_changed = True

            If data_changed Then
                Cursor.Current = Cursors.WaitCursor

                'guarda cambios en el archivo de configuracion
                writeConfig()

                'configura filtros de la ecg
                FormEstudio.configuraFiltros()

                'fija informacion en las curvas
                gECG.clear(True)
                modComunicaciones.ecg.dibujaTitulosECG(gECG, modComunicaciones.ecg.Presentacion, True)
                gRitmo.clear(True)
                modComunicaciones.ecg.dibujaTitulosECG(gRitmo, canal_ritmo, True)
                modComunicaciones.ecg.fuerzaFiltrado()
                dibujaECG()
            End If
        Else
            'recupera valores anteriores
            freq_linea = lineFreq
            fil_linea = filtroLinea
            fil_linea_name = filtroLineaName
            fil_lineaBasal = fil_lineaBasal_bk
            fil_lineaBasal_name = fil_lineaBasal_name_bk
            fil_pasabajos = fil_pasabajos_bk
            fil_pasabajos_name = fil_pasabajos_name_bk
        End If
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "manejo boton marcadores"
    Private Sub BotonMarcadores_Click() Handles BotonMarcadores.Click
        ' The markers dialog edits the ecg object directly. Its result is a set of flags tested
        ' bit by bit with And.
        Dim res As FormOpcionesMarcas.respuestas = FormOpcionesMarcas.mostrar(modComunicaciones.ecg)
        Dim redibuja As Boolean = False

        If (res And FormOpcionesMarcas.respuestas.OK) Then
            BotonGuardar.Enabled = True
        End If

        ' Save is enabled and the view redrawn whatever the dialog returned.
        BotonGuardar.Enabled = True
        redibuja = True

        ' When NAVEGAR is set, the view jumps to the index the dialog chose, before the redraw
        ' below.
        If (res And FormOpcionesMarcas.respuestas.NAVEGAR) Then gRitmo_navegaCurva(FormOpcionesMarcas.indiceNavegar)

        If redibuja Then
            gECG.clear(True)
            modComunicaciones.ecg.dibujaTitulosECG(gECG, modComunicaciones.ecg.Presentacion, True)
            gRitmo.clear(True)
            modComunicaciones.ecg.dibujaTitulosECG(gRitmo, canal_ritmo, True)
            dibujaECG()
        End If
    End Sub
#End Region

#Region "manejo boton resultados"
    ''' <summary>
    ''' An empty or unchanged answer is ignored, so results cannot be cleared from here. New text
    ''' sets the study state to done-with-results and marks the study as unsaved.
    ''' </summary>
    Private Sub BotonResultados_Click() Handles BotonResultados.Click
        Dim sTmp As String
        Dim resultadosAnteriores As String = estudioCargado.resultados

        sTmp = MiInputBox(mainStrings.GetString("resultados_estudio"), resultadosAnteriores, True, False, False, False)
        If sTmp <> resultadosAnteriores And sTmp <> "" Then
            estudioCargado.resultados = sTmp
            estudioCargado.estadoEstudio = estudio.ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS
            BotonGuardar.Enabled = True
        End If
    End Sub
#End Region

#Region "manejo boton imprimir"
    Private Sub BotonImprimir_Click() Handles BotonImprimir.Click
        ' FormImpresion reads what to print from these globals, so they are set before it opens.
        estudioImpresion = estudioCargado
        opcionImpresion = opcionesImpresion.ESTUDIO

        Dim res As DialogResult = FormImpresion.showAsDialog
    End Sub
#End Region

#Region "manejo de archivos PDF"
    ''' <summary>
    ''' Builds a PDF of the study through FormImpresion with alsoPrint turned off. Any result other
    ''' than Cancel goes ahead. Page orientation comes from the dialog's landscape checkbox.
    ''' </summary>
    Private Sub BotonPdf_Click(sender As Object, e As EventArgs) Handles BotonPdf.Click
        Dim landscapeAPDF As ownControls.printer.ESTADOS_LANDSCAPE = ownControls.printer.ESTADOS_LANDSCAPE.NO_ASSIGNED

        estudioImpresion = estudioCargado
        opcionImpresion = opcionesImpresion.ESTUDIO
        FormImpresion.alsoPrint = False
        If FormImpresion.showAsDialog <> DialogResult.Cancel Then
            If FormImpresion.CheckApaisada.Checked Then
                landscapeAPDF = ownControls.printer.ESTADOS_LANDSCAPE.LANDSCAPE
            Else
                landscapeAPDF = ownControls.printer.ESTADOS_LANDSCAPE.PORTRAIT
            End If
            modPrinterPlus.generarPdf(estudioCargado, landscapeAPDF, Me)
        End If
    End Sub
#End Region

#Region "manejo boton mediciones"

    Private Sub BotonMediciones_Click() Handles BotonMediciones.Click
        ' Measuring needs the feature bit in the study's device info. Without it, an information
        ' message is shown and nothing else happens.
        If Not equipo.Features_CanMeasure(modComunicaciones.ecg.infoEstudio.enabledFeatures1) Then
            Dim iTmp As MsgBoxResult
            iTmp = MsgBox(mainStrings.GetString("equipo_no_features"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, mainStrings.GetString("informacion").ToUpper)
            Exit Sub
        End If


        ' FormMediciones is shown without blocking. The button bar and gECG's index picking are
        ' turned off while measuring. The handler added here is removed in MedicionesClosed, so
        ' each session has a single subscription.
        FormMediciones.callerForm = Me
        FormMediciones.PreparaForm()
        TableBotonera.Enabled = False
        gECG.obtenerIndice = False
        AddHandler FormMediciones.MedicionesClosed, AddressOf MedicionesClosed
        MuestraForm(FormMediciones, Nothing)
        gECG.Select()
    End Sub
    ''' <summary>
    ''' Undoes what BotonMediciones_Click set up: enables the button bar again, restores index
    ''' picking on gECG, hides FormMediciones and detaches the handler. BotonVolver_Click also calls
    ''' it when no session is open.
    ''' </summary>
    Private Sub MedicionesClosed()
        TableBotonera.Enabled = True
        gECG.obtenerIndice = True
        MuestraForm(Nothing, FormMediciones)
        RemoveHandler FormMediciones.MedicionesClosed, AddressOf MedicionesClosed
    End Sub
#End Region

End Class
