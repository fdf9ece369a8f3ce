' Runs the ECG acquisition screen. Play connects to the USB device and switches it to continuous
' mode, and the incoming leads are drawn live on two canvases: gECG for the full layout and gRitmo
' for the rhythm strip. Stop takes the device out of that mode and lets the user browse the
' recording with the scrollbar or rhythm strip, add markers, take guided measurements, enter
' results, save, print or export to PDF. All of this works on the shared ecg object, nuevoEstudio
' and the settings in modConfig, and the options and filter dialogs redraw both canvases after
' changing them. modoEstudio must be set before PreparaForm, because the quick mode hides the
' save, result and measurement paths and changes the button layout.
Imports System.Threading

Public Class FormEstudio

    Public Enum modosEstudio As Byte
        ESTUDIO_NORMAL = 0
        ESTUDIO_RAPIDO = 1
    End Enum

    ''' <summary>
    ''' Read by PreparaForm, Form_KeyDown and most button handlers, so it has to be set before
    ''' PreparaForm runs or the button layout will not match the mode.
    ''' </summary>
    Public modoEstudio As modosEstudio = modosEstudio.ESTUDIO_NORMAL

    ''' <summary>
    ''' Patient data for a study in quick mode; nombrePaciente is the part this form reads back,
    ''' shown on LabelInfo and used as the prefix of the online status text.
    ''' </summary>
    Public Structure _datosEstudioRapido
        Dim nombrePaciente As String             'formEstudioRapido
        Dim especie As String         ' este resto de campos son datos extra
        Dim raza As String            ' que se cargan por codigo. No estan en formEstudioRapido
        Dim sexo As String
        Dim edad As String
        Dim peso As String
        Dim nombrePropietario As String
        Dim telefono As String
        Dim nombreProfesional As String
        Dim observaciones As String   'formEstudioRapido
    End Structure
    Public datosEstudioRapido As _datosEstudioRapido

    ''' <summary>
    ''' Re-entrancy guard shared by gRitmo_navegaCurva and ScrollEstudio_ValueChanged. While it is
    ''' True, scrollbar changes made in code do not start a second navigation.
    ''' </summary>
    Private dontUpdateECG As Boolean = False

    Public Overrides Sub CargaForm()
        Me.Text = My.Application.Info.AssemblyName.ToUpper
        ' Sized and placed to cover the whole primary screen.
        Me.Size = Screen.PrimaryScreen.Bounds.Size
        Me.Location = Screen.PrimaryScreen.Bounds.Location
        TableFondo.BackgroundImage = My.Resources.bitmap_fondo_vet
        modMain.CargaFormulario(Me, 0)
        Me.ShowInTaskbar = True

        ' Both canvases are initialised here, once at load; their margins, scales and colours are
        ' set later by PreparaForm and the configura routines.
        gECG.Init(0)
        gRitmo.Init(0)

    End Sub

    Public Overrides Sub PreparaForm()
        ' Each time the form is shown it starts a new, empty study, not connected to the device,
        ' with the scrollbar disabled until a recording exists.
        MyBase.PreparaForm()

        gECG.leftMargin_mm = 6.0
        gRitmo.leftMargin_mm = 6.0

        ecg.workingOnLine = False

        nuevo_Estudio()
        ScrollEstudio.Enabled = False

        muestraBotonPlay()

        ' Normal and quick mode swap grid rows 4 and 10 between BotonMarcadores and
        ' BotonEditarDatos, so the F5 key always matches the button in row 4.
        Select Case modoEstudio
            Case modosEstudio.ESTUDIO_NORMAL
                BotonMarcadores.Visible = True
                TableBotonera.SetRow(BotonMarcadores, 4)
                TableBotonera.SetRow(BotonEditarDatos, 10)
                BotonMarcadores.Visible = True
                BotonResultados.Visible = True
                BotonGuardar.Visible = True
                BotonMediciones.Visible = True
            Case modosEstudio.ESTUDIO_RAPIDO
                BotonMarcadores.Visible = False
                TableBotonera.SetRow(BotonMarcadores, 10)
                TableBotonera.SetRow(BotonEditarDatos, 4)
                BotonResultados.Visible = False
                BotonGuardar.Visible = False
                BotonMediciones.Visible = False
        End Select

        ' The filter button stays usable when the study's USB ids match no known device model, or
        ' when that model filters on the PC.
        Dim eq As equipos.equipo = equipos.equipo.getEquipoByUsbIds(ecg.infoEstudio)
        BotonFiltro.Enabled = eq Is Nothing OrElse eq.manejaFiltrosEnPC

    End Sub

    Private Sub FormEstudio_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        modPantalla.restaurar(Me)
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' Keys are ignored while the form is fully transparent. Each function key runs its button
        ' only when that button is both enabled and visible, so the keyboard follows the same
        ' rules as the mouse.
        If Not Me.Opacity = 0 Then
            Select Case e.KeyCode

                Case Keys.F1
                    If BotonVolver.Enabled And BotonVolver.Visible Then
                        BotonVolver_Click()
                    End If

                Case Keys.F2
                    ' F2 toggles: it starts acquisition when Play is shown and stops it when Stop
                    ' is shown.
                    If BotonPlay.Enabled And BotonPlay.Visible Then
                        BotonPlayStop_Click()
                    ElseIf BotonStop.Enabled And BotonStop.Visible Then
                        BotonPlayStop_Click()
                    End If

                Case Keys.F3
                    If BotonOpciones.Enabled And BotonOpciones.Visible Then
                        BotonOpciones_Click()
                    End If

                Case Keys.F4
                    If BotonFiltro.Enabled And BotonFiltro.Visible Then
                        BotonFiltro_Click()
                    End If

                Case Keys.F5
                    Select Case modoEstudio
                        Case modosEstudio.ESTUDIO_NORMAL
                            If BotonMarcadores.Enabled And BotonMarcadores.Visible Then
                                BotonMarcadores_Click()
                            End If
                        Case modosEstudio.ESTUDIO_RAPIDO
                            If BotonEditarDatos.Enabled And BotonEditarDatos.Visible Then
                                BotonEditarDatos_Click()
                            End If
                    End Select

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

                ' Space drops a marker on the live signal, but only in normal mode and only while
                ' recording (Stop visible).
                Case Keys.Space
                    Select Case modoEstudio
                        Case modosEstudio.ESTUDIO_NORMAL
                            If BotonStop.Visible Then
                                equipo.setFlag(modMain.mainStrings.GetString("ingrese_descripcion_marcador"), 1)
                            End If
                    End Select
            End Select
        End If
    End Sub

    Private Sub BotonVolver_Click() Handles BotonVolver.Click

        Select Case modoEstudio
            Case modosEstudio.ESTUDIO_NORMAL
                ' An enabled Save button means there is unsaved data. If the user confirms
                ' leaving, the button is disabled so the exit branch below runs; if not, nothing
                ' happens and the form stays open.
                If BotonGuardar.Enabled Then
                    If MsgBox(modMain.mainStrings.GetString("hay_datos_no_guardados"), vbQuestion + vbYesNo, modMain.mainStrings.GetString("atencion")) = vbYes Then
                        BotonGuardar.Enabled = False
                    End If
                End If
                If Not BotonGuardar.Enabled Then
                    desconectar()
                    ' The study is dropped only in normal mode; quick mode leaves nuevoEstudio as
                    ' it is when returning to the main form.
                    nuevoEstudio = Nothing
                    MedicionesClosed()
                    FormPrincipal.PreparaForm()
                    MuestraForm(FormPrincipal, Me)
                End If

            Case modosEstudio.ESTUDIO_RAPIDO
                desconectar()
                MedicionesClosed()
                FormPrincipal.PreparaForm()
                MuestraForm(FormPrincipal, Me)
        End Select

        Me.gECG.Focus()

    End Sub

    Private Sub BotonPlayStop_Click() Handles BotonPlay.Click, BotonStop.Click

        ' One handler serves both buttons, because only one of them is visible at any time.
        If BotonPlay.Visible Then
            BotonPlay_Click()
        Else
            BotonStop_Click()
        End If
        Me.gECG.Focus()

    End Sub

    Public Sub BotonPlay_Click()

        gECG.SmoothingMode = Drawing2D.SmoothingMode.None
        gRitmo.SmoothingMode = Drawing2D.SmoothingMode.None

        ' Every navigation and output button is disabled while recording; Options and, depending
        ' on the device, Filter are enabled again at the end once the connection attempt is over.
        BotonVolver.Enabled = False
        BotonPlay.Enabled = False
        BotonOpciones.Enabled = False
        BotonFiltro.Enabled = False
        BotonMarcadores.Enabled = False
        BotonImprimir.Enabled = False
        BotonPdf.Enabled = False
        BotonResultados.Enabled = False
        BotonGuardar.Enabled = False
        BotonMediciones.Enabled = False

        ' Turns off marker-by-click on gECG while recording; BotonStop_Click turns it back on if
        ' data was captured.
        gECG.obtenerIndice = False

        ecg.workingOnLine = True
        ecg.canalRitmoStr = canal_ritmo

        gRitmo.navegar = False
        ScrollEstudio.Enabled = False

        ' Resets the signal buffers and filters to the current device before any new sample
        ' arrives, so the recording starts from an empty trace.
        clearECG(nuevoEstudio)

        gECG.clear(True)
        ecg.dibujaTitulosECG(gECG, ecg.Presentacion, True)
        gRitmo.clear(True)
        ecg.dibujaTitulosECG(gRitmo, canal_ritmo, True)

        If conectar() Then
            ' A device that connects but reports a zero UID is refused. It is disconnected and the
            ' Play state is restored, so the user can try again or leave.
            If Val(equipo.UID) = 0 Then
                desconectar()
                muestraBotonPlay()
                BotonVolver.Enabled = True
                MsgBox(modMain.mainStrings.GetString("equipo_no_features"), MsgBoxStyle.Information, modMain.mainStrings.GetString("informacion").ToUpper)
            Else
                muestraBotonStop()
                ' Only after a valid connection is the device sent continuous mode 1;
                ' BotonStop_Click sends 0 to end it.
                USBWrite(equipo.sendWrModoCont(1))
            End If
        Else
            desconectar()
            muestraBotonPlay()
            BotonVolver.Enabled = True
        End If

        BotonOpciones.Enabled = True

        Dim eq As equipos.equipo = equipos.equipo.getEquipoByUsbIds(ecg.infoEstudio)
        BotonFiltro.Enabled = eq Is Nothing OrElse eq.manejaFiltrosEnPC

    End Sub

    Public Sub BotonStop_Click()

        gECG.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gRitmo.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' The device ids are copied into the study info before disconnecting, so the device model
        ' can still be looked up afterwards (see the filter check at the end).
        ecg.infoEstudio.idProduct = equipo.productID
        ecg.infoEstudio.idVendor = equipo.vendorID

        ' Continuous mode is turned off before the disconnect, and the wait below comes between
        ' the two.
        USBWrite(equipo.sendWrModoCont(0))

        Thread.Sleep(100)      'esperemos que salga el ultimo paquete de datos del ADC

        LabelInfo.Text = datosEstudioRapido.nombrePaciente

        muestraBotonPlay()
        desconectar()

        BotonVolver.Enabled = True

        gRitmo.navegar = True

        ecg.workingOnLine = False

        ScrollEstudio.Enabled = True

        'completamos ultimos datos del estudio
        If nuevoEstudio IsNot Nothing Then
            ' The recording time is stamped at stop; saveEstudio stamps it again when the study is
            ' actually saved.
            nuevoEstudio.hora = Now()
        End If

        Select Case modoEstudio
            Case modosEstudio.ESTUDIO_NORMAL
                ' Output buttons are enabled only if samples were captured. With zero points the
                ' form stays in its idle state with only Play, Back and the options available.
                If ecg.CantidadPuntos > 0 Then
                    gECG.obtenerIndice = True
                    BotonMarcadores.Enabled = True
                    BotonImprimir.Enabled = True
                    BotonPdf.Enabled = True
                    BotonResultados.Enabled = True
                    BotonGuardar.Enabled = True
                    BotonMediciones.Enabled = True
                    gECG.clear(True)
                    gRitmo.clear(True)
                    ' Jumps the view to the last captured point, so after stopping the user sees
                    ' the end of the recording.
                    gRitmo_navegaCurva(CUInt(ecg.CantidadPuntos))
                End If

            Case modosEstudio.ESTUDIO_RAPIDO
                If ecg.CantidadPuntos > 0 Then
                    gECG.obtenerIndice = True
                    BotonMarcadores.Enabled = True
                    BotonImprimir.Enabled = True
                    BotonPdf.Enabled = True
                    BotonResultados.Enabled = True
                    ' Quick mode never enables Save or Measurements, while markers, print, PDF and
                    ' results stay available.
                    BotonGuardar.Enabled = False
                    BotonMediciones.Enabled = False
                    gECG.clear(True)
                    gRitmo.clear(True)
                    gRitmo_navegaCurva(CUInt(ecg.CantidadPuntos))
                End If

        End Select

        Dim eq As equipos.equipo = equipos.equipo.getEquipoByUsbIds(ecg.infoEstudio)
        If eq Is Nothing Then
            BotonFiltro.Enabled = True
        Else
            BotonFiltro.Enabled = eq.manejaFiltrosEnPC
        End If

    End Sub

    Private Sub BotonOpciones_Click() Handles BotonOpciones.Click

        Dim cambiaGraficos As Boolean = False

        ' Snapshot of every setting the options dialog can change. The dialog writes modConfig
        ' directly, so Cancel restores these values in the Else branch below.
        Dim velocidad As String = modConfig.velocidad
        Dim amplitud As String = modConfig.amplitud
        Dim presentacion As String = modConfig.presentacion
        Dim canalRitmo As String = modConfig.canal_ritmo
        Dim sonidoQrs As Byte = modConfig.sonidoQRS
        Dim mostrarLatidos As Byte = modConfig.mostrarLatidos
        Dim colorECG As String = modConfig.colorECG

        FormOpcionesECG.PreparaForm()
        If FormOpcionesECG.showAsDialog() = Windows.Forms.DialogResult.OK Then

            Cursor.Current = Cursors.WaitCursor

            ' Speed, amplitude, layout and colour each rebuild their own part of the setup. A
            ' change of rhythm channel only needs the redraw, and any of these changes sets
            ' cambiaGraficos.
            If Not modConfig.velocidad = velocidad Then
                'velocidad nueva
                configuraVelocidad()
                cambiaGraficos = True
            End If
            If Not modConfig.amplitud = amplitud Then
                'amplitud nueva
                configuraAmplitud()
                cambiaGraficos = True
            End If

            If Not modConfig.presentacion = presentacion Then
                'presentacion de ecg nueva
                configuraPresentacion()
                cambiaGraficos = True
            End If

            If Not modConfig.canal_ritmo = canalRitmo Then
                'se cambio el canal de ritmo. solo chequeamos si cambio asi redibujamos luego
                cambiaGraficos = True
            End If

            If Not modConfig.colorECG = colorECG Then
                'se cambio el color del ECG
                configuraColores()
                cambiaGraficos = True
            End If

            If cambiaGraficos Then
                'redibuja toda la ECG
                ecg.canalRitmoStr = modConfig.canal_ritmo
                gECG.clear(True)
                ecg.dibujaTitulosECG(gECG, ecg.Presentacion, True)
                gRitmo.clear(True)
                ecg.dibujaTitulosECG(gRitmo, modConfig.canal_ritmo, True)

                modConfig.writeConfig()

                ' Play is visible only while not recording (muestraBotonPlay/muestraBotonStop), so
                ' this redraws the stored recording in place. A new rhythm channel first forces
                ' the stored signal to be filtered again.
                If BotonPlay.Visible Then
                    'solo redibujamos ECG si la estamos mostrando durante la grabacion online del estudio
                    If Not modConfig.canal_ritmo = canalRitmo Then
                        ecg.fuerzaFiltrado()
                    End If
                    dibujaECG()
                End If

            End If

            ' The flag is reused for the second group, QRS beep and beat display, which change
            ' behaviour but not the drawing, so the config file is written here only if one of
            ' them changed.
            cambiaGraficos = False      'usamos esta variable para saber si algun parametro operativo cambio
            If Not modConfig.mostrarLatidos = mostrarLatidos Then
                cambiaGraficos = True
            End If
            If sonidoQrs <> modConfig.sonidoQRS Then
                ' Any value of sonidoQRS above zero turns the beep on; zero turns it off.
                If modConfig.sonidoQRS > 0 Then
                    ecg.beepQrsOn = True
                Else
                    ecg.beepQrsOn = False
                End If
                cambiaGraficos = True
            End If

            If cambiaGraficos Then modConfig.writeConfig() 'esto lo hacemos para no hacer un save por cada cambio que suceda en el form de opciones con solo un cambio que sufra ya escribimos el config

        Else
            modConfig.velocidad = velocidad
            modConfig.amplitud = amplitud
            modConfig.presentacion = presentacion
            modConfig.canal_ritmo = canalRitmo
            modConfig.sonidoQRS = sonidoQrs
            modConfig.mostrarLatidos = mostrarLatidos
            modConfig.colorECG = colorECG
        End If
        Cursor.Current = Cursors.Default
        Me.gECG.Focus()

    End Sub

    Private Sub BotonFiltro_Click() Handles BotonFiltro.Click

        Dim cambiaGraficos As Boolean = False

        ' Snapshot of the filter settings before the dialog edits modConfig. Names are kept in
        ' upper case, so the comparisons below ignore case.
        Dim freqLinea As Byte = CByte(modConfig.freq_linea)
        Dim filLinea As Byte = modConfig.fil_linea
        Dim filLinea_name As String = modConfig.fil_linea_name.ToUpper
        Dim filLineaBasal As Byte = modConfig.fil_lineaBasal
        Dim filLineaBasal_name As String = modConfig.fil_lineaBasal_name.ToUpper
        Dim filPasabajos As Byte = modConfig.fil_pasabajos
        Dim filPasabajos_name As String = modConfig.fil_pasabajos_name.ToUpper

        FormOpcionesFiltro.PreparaForm()
        If FormOpcionesFiltro.showAsDialog() = Windows.Forms.DialogResult.OK Then

            If Not modConfig.freq_linea = freqLinea Then
                cambiaGraficos = True
            End If

            If Not modConfig.fil_linea = filLinea Then
                cambiaGraficos = True
            End If

            If Not modConfig.fil_linea_name.ToUpper = filLinea_name.ToUpper Then
                cambiaGraficos = True
            End If

            If Not modConfig.fil_lineaBasal = filLineaBasal Then
                cambiaGraficos = True
            End If

            If Not modConfig.fil_lineaBasal_name.ToUpper = filLineaBasal_name.ToUpper Then
                cambiaGraficos = True
            End If

            If Not modConfig.fil_pasabajos = filPasabajos Then
                cambiaGraficos = True
            End If

            If Not modConfig.fil_pasabajos_name.ToUpper = filPasabajos_name.ToUpper Then
                cambiaGraficos = True
            End If

            ' Any filter change saves the config and rebuilds the filter chain through
            ' configuraFiltros before anything is redrawn.
            If cambiaGraficos Then
                Cursor.Current = Cursors.WaitCursor
                modConfig.writeConfig()

                configuraFiltros()
                gECG.clear(True)
                ecg.dibujaTitulosECG(gECG, ecg.Presentacion, True)
                gRitmo.clear(True)
                ecg.dibujaTitulosECG(gRitmo, modConfig.canal_ritmo, True)

                ' When stopped, the stored recording is filtered again and redrawn. While
                ' recording, the buffer is cleared instead, so the trace restarts with the new
                ' filters rather than mixing samples filtered two ways.
                If BotonPlay.Visible Then
                    ecg.fuerzaFiltrado()
                    dibujaECG()
                Else
                    ecg.Clear()
                End If
            End If
        Else
            ' Cancel restores the snapshot; the line frequency is cast back from Byte to its enum.
            modConfig.freq_linea = CType(freqLinea, modConfig.frecuencias_linea)
            modConfig.fil_linea = filLinea
            modConfig.fil_linea_name = filLinea_name
            modConfig.fil_lineaBasal = filLineaBasal
            modConfig.fil_lineaBasal_name = filLineaBasal_name
            modConfig.fil_pasabajos = filPasabajos
            modConfig.fil_pasabajos_name = filPasabajos_name
        End If

        Cursor.Current = Cursors.Default

        Me.gECG.Focus()

    End Sub

    Private Sub BotonMarcadores_Click() Handles BotonMarcadores.Click
        Dim ret As FormOpcionesMarcas.respuestas
        Dim haceSave As Boolean

        ' The dialog's answer is treated as bit flags and tested with And, so OK and NAVEGAR can
        ' arrive together.
        ret = FormOpcionesMarcas.mostrar(ecg)

        ' OK means the markers were edited, so the study needs saving again.
        If ret And FormOpcionesMarcas.respuestas.OK Then
            BotonGuardar.Enabled = True
            haceSave = True
        End If


        ' Navigating to the chosen marker redraws everything by itself, so the plain redraw below
        ' runs only when there is no navigation.
        If ret And FormOpcionesMarcas.respuestas.NAVEGAR Then
            gRitmo_navegaCurva(CUInt(FormOpcionesMarcas.indiceNavegar))
        Else
            If haceSave Then
                gECG.clear(True)
                ecg.dibujaTitulosECG(gECG, ecg.Presentacion, True)
                gRitmo.clear(True)
                ecg.dibujaTitulosECG(gRitmo, canal_ritmo, True)
                dibujaECG()
            End If
        End If
        Me.gECG.Focus()
    End Sub

    Private Sub BotonGuardar_Click() Handles BotonGuardar.Click

        Select Case modoEstudio
            Case modosEstudio.ESTUDIO_NORMAL
                'guardamos todo lo recolectado del estudio en la base de datos
                saveEstudio(True)
                ' After a save in normal mode the button stays disabled until a marker, result or
                ' click flag changes the study again.
                BotonGuardar.Enabled = False
            Case modosEstudio.ESTUDIO_RAPIDO
                BotonGuardar.Enabled = False
        End Select

        Me.gECG.Focus()

    End Sub

    Public Sub configuraFiltros()

        Dim filtro As ownControls.filtro
        Dim estado As String

        ' The filter chain is rebuilt from scratch: the device filters are initialised for the
        ' ECG's maximum length and the ECG's own filters reset, then up to three filters are added
        ' in the order low-pass, baseline, line.
        equipo.iniciaFiltros(CULng(ecg.maxLen))
        ecg.reseteaFiltros()

        ' Each filter is added only when it is switched on in the settings and the device filters
        ' on the PC. A saved name that is not found falls back to the first filter in that device
        ' list.
        If (modConfig.fil_pasabajos And equipo.manejaFiltrosEnPC) Then
            filtro = equipo.eligeFiltro(modConfig.fil_pasabajos_name, equipo.FiltrosPasabajos)
            If filtro Is Nothing Then
                filtro = equipo.FiltrosPasabajos(0)
            End If
            estado = modMain.mainStrings.GetString("filtro_tremor") + " " + "(" + modMain.filtrosStrings.GetString(filtro.nombre) + ")"
            If Not filtro Is Nothing Then
                ecg.agregaFiltro(filtro.etapas, estado)
            End If
        End If

        ' useAutooffset ends up True on every path, whether or not the baseline filter is used.
        If (modConfig.fil_lineaBasal And equipo.manejaFiltrosEnPC) Then
            filtro = equipo.eligeFiltro(modConfig.fil_lineaBasal_name, equipo.FiltrosLineaBasal)
            If filtro Is Nothing Then
                filtro = equipo.FiltrosLineaBasal(0)
            End If
            estado = modMain.mainStrings.GetString("filtro_linea_basal") + " " + "(" + modMain.filtrosStrings.GetString(filtro.nombre) + ")"
            If Not filtro Is Nothing Then
                ecg.useAutooffset = True
                ecg.agregaFiltro(filtro.etapas, estado)
            Else
                ecg.useAutooffset = True
            End If
        Else
            ecg.useAutooffset = True
        End If

        If (modConfig.fil_linea And equipo.manejaFiltrosEnPC) Then

            ' The status text is built only for 50 Hz and 60 Hz. The filter list is picked
            ' separately: 60 Hz uses the 60 Hz list, and any other value uses the 50 Hz list.
            Select Case modConfig.freq_linea
                Case frecuencias_linea._50HZ
                    estado = modMain.mainStrings.GetString("filtro_linea") + " " + "(50Hz" + ", " + modMain.filtrosStrings.GetString(modConfig.fil_linea_name) + ")"
                Case frecuencias_linea._60HZ
                    estado = modMain.mainStrings.GetString("filtro_linea") + " " + "(60Hz" + ", " + modMain.filtrosStrings.GetString(modConfig.fil_linea_name) + ")"
            End Select
            Select Case modConfig.freq_linea
                Case frecuencias_linea._60HZ
                    filtro = equipo.eligeFiltro(modConfig.fil_linea_name, equipo.Filtros60Hz)
                    If Not filtro Is Nothing Then
                        ecg.agregaFiltro(filtro.etapas, estado)
                    End If
                Case Else
                    filtro = equipo.eligeFiltro(modConfig.fil_linea_name, equipo.Filtros50Hz)
                    If Not filtro Is Nothing Then
                        ecg.agregaFiltro(filtro.etapas, estado)
                    End If
            End Select
        End If

    End Sub

    Public Sub configuraVelocidad()
        ' The speed is taken only if strictly between 10 and 150 mm/s; otherwise the previous
        ' speed is kept. gECG's scale is points per second divided by the speed: at 500 points/s
        ' and 25 mm/s that is 20 points per mm.
        If Val(modConfig.velocidad) > 10 And Val(modConfig.velocidad) < 150 Then
            ecg.Velocidad = CSng(Val(modConfig.velocidad))
            gECG.inputPointsPerMm = CSng(equipo.pointsPerSecond / ecg.Velocidad)
            ' The rhythm strip always runs at a fixed 12.5 mm/s, whatever the speed chosen for
            ' gECG.
            gRitmo.inputPointsPerMm = CSng(equipo.pointsPerSecond / 12.5)      'para que se vean 12.5 cm de ritmo por cada 10 segundos
            ' The navigation window is the ratio of the two speeds: at 25 mm/s on gECG it is 12.5
            ' / 25 = 0.5.
            gRitmo.calculaAnchoRegionNavegacion(CSng(12.5 / ecg.Velocidad), gECG)
        End If
    End Sub

    Public Sub configuraAmplitud()
        ' Amplitudes outside the open range 0.25 to 5 are ignored, and the previous value stays.
        ' Text that Val reads as 0 falls into that case too.
        If Val(modConfig.amplitud) > 0.25 And Val(modConfig.amplitud) < 5 Then
            ecg.Amplitud = CSng(Val(modConfig.amplitud))
        End If
    End Sub

    Public Sub configuraPresentacion()
        Dim s As String = modConfig.presentacion
        ecg.Presentacion = s
        ecg.configuraFilasColumnas(gECG, s)
        ' The speed setup is run again after the layout changes, so the rhythm strip's navigation
        ' width is computed against the new gECG layout.
        configuraVelocidad()
    End Sub

    Public Sub configuraColores()
        ' Any value other than ROJO or VERDE gives the yellow style.
        Select Case modConfig.colorECG
            Case "ROJO"
                gECG.coloresPredefinidos = ownControls.canvas.mis_coloresPredefinidos.estilo_ponly_rojo
                gRitmo.coloresPredefinidos = ownControls.canvas.mis_coloresPredefinidos.estilo_rplus_rojo
            Case "VERDE"
                gECG.coloresPredefinidos = ownControls.canvas.mis_coloresPredefinidos.estilo_ponly_verde
                gRitmo.coloresPredefinidos = ownControls.canvas.mis_coloresPredefinidos.estilo_rplus_verde
            Case Else
                gECG.coloresPredefinidos = ownControls.canvas.mis_coloresPredefinidos.estilo_ponly_amarillo
                gRitmo.coloresPredefinidos = ownControls.canvas.mis_coloresPredefinidos.estilo_rplus_amarillo
        End Select
        ' The backgrounds are rebuilt for the new colours, and the info label is given gECG's
        ' colours so it matches the canvas.
        gECG.crearFondo()
        gRitmo.crearFondo()
        LabelInfo.BackColor = gECG.colorFondo
        LabelInfo.ForeColor = gECG.colorTextos
    End Sub

    Public Function conectar() As Boolean

        ' The selector is the constant "USB", so the connection is built from the device's own
        ' product and vendor ids.
        Select Case "USB".ToUpper
            Case "USB"
                crearUSB_SERIE(equipo.productID, equipo.vendorID)
                Return USBconectar(Me)
            Case "USB-SERIE"
                crearUSB_SERIE(1, 1240)
                Return USBconectar(Me)
            Case Else
                Return False
        End Select

    End Function

    Public Sub desconectar()

        Select Case "USB".ToUpper
            Case "USB"
                USBdesconectar()
            Case "USB-SERIE"
                USBdesconectar()
            Case Else
        End Select
    End Sub

    Public Sub dibujaECGOnline()

        For i As Global.ecg.ecg.derivaciones = Global.ecg.ecg.derivaciones.I To Global.ecg.ecg.derivaciones.V6

            ecg.drawECG(gECG, i, ecg.Presentacion, modConfig.mostrarLatidos <> 0, True)

            ecg.drawECG(gRitmo, i, canal_ritmo, False, True)

            ecg.clearNewData(i)

        Next i

        ecg.clearNewData(Global.ecg.ecg.derivaciones.ST)
        ecg.clearNewData(Global.ecg.ecg.derivaciones.AR)

        Dim s As String = ""

        'reportes en pantalla
        If equipo.insto Then
            s = s + "Insto"
        End If

        If equipo.algunElectrodoDesconectado Then
            If Not s.Trim = "" Then s = s + ", "
            s = s + mainStrings.GetString("electrodosDesconectados") + ": "

            Dim ss As String = ""
            If equipo.RAoff Then
                If Not ss.Trim = "" Then ss = ss + ", "
                ss = ss + mainStrings.GetString("ra")
            End If

            If equipo.LAoff Then
                If Not ss.Trim = "" Then ss = ss + ", "
                ss = ss + mainStrings.GetString("la")
            End If

            If equipo.LLoff Then
                If Not ss.Trim = "" Then ss = ss + ", "
                ss = ss + mainStrings.GetString("ll")
            End If

            If equipo.V1off Then
                If Not ss.Trim = "" Then ss = ss + ", "
                ss = ss + "V1"
            End If

            If equipo.V2off Then
                If Not ss.Trim = "" Then ss = ss + ", "
                ss = ss + "V2"
            End If

            If equipo.V3off Then
                If Not ss.Trim = "" Then ss = ss + ", "
                ss = ss + "V3"
            End If

            If equipo.V4off Then
                If Not ss.Trim = "" Then ss = ss + ", "
                ss = ss + "V4"
            End If

            If equipo.V5off Then
                If Not ss.Trim = "" Then ss = ss + ", "
                ss = ss + "V5"
            End If

            If equipo.V6off Then
                If Not ss.Trim = "" Then ss = ss + ", "
                ss = ss + "V6"
            End If

            s = s + ss

        End If

        ' The label is rewritten only when the text differs, with the patient name put in front
        ' when one was entered.
        If Not LabelInfo.Text.Equals(s) Then
            If datosEstudioRapido.nombrePaciente.Trim = "" Then
                LabelInfo.Text = s
            Else
                LabelInfo.Text = datosEstudioRapido.nombrePaciente & " - " & s
            End If
        End If

    End Sub
    Public Sub dibujaECG()

        ' Draws the whole stored recording on both canvases, then sets the scrollbar range from
        ' how many samples the rhythm window covers.
        ecg.drawECG(gECG, ecg.Presentacion, modConfig.mostrarLatidos <> 0, True)

        ecg.drawECG(gRitmo, modConfig.canal_ritmo, False, True)
        'calculamos el ancho de la pantalla de acuerdo a los puntos que se ven en gRitmo
        Dim anchoPuntos As Single = gRitmo.anchoRegionInputPoints() * gRitmo.anchoRegionNavegacion

        'es importante que este bien porque implica el uso del scroll en el estudio
        ScrollEstudio.Minimum = CInt(ecg.puntosZonaInestable + anchoPuntos / 2 - 1)
        ' The scroll value is the window centre, kept half a window away from the ends and beyond
        ' the unstable start. Example: 1000 unstable points, a 2500-point window and 10000 points
        ' give a range of 2249 to 8751.
        ScrollEstudio.Maximum = CInt(ecg.CantidadPuntos - anchoPuntos / 2 + 1)
        ' A page step moves half of the rhythm strip's width in samples.
        ScrollEstudio.LargeChange = CInt(gRitmo.anchoRegionInputPoints() / 2)
    End Sub

    Public Sub gRitmo_navegaCurva(ByVal newStartIndex As UInt32) Handles gRitmo.navegaCurva

        ' Setting safeScrollValue can raise ValueChanged. The flag makes that nested call return
        ' at once, so one navigation never starts a second one.
        If Not dontUpdateECG Then
            dontUpdateECG = True
            ownControls.canvas.acomodaGraficosNavegacion(gECG, gRitmo, newStartIndex, ecg.CantidadPuntos, CULng(ecg.puntosZonaInestable))
            ' The chosen index also becomes the centre used for printing.
            ecg.centroImpresion = newStartIndex
            gECG.clear(True)
            ecg.dibujaTitulosECG(gECG, ecg.Presentacion, True)
            gRitmo.clear(True)
            ecg.dibujaTitulosECG(gRitmo, modConfig.canal_ritmo, True)
            dibujaECG()
            ScrollEstudio.safeScrollValue = CInt(newStartIndex)
            dontUpdateECG = False
        End If
    End Sub

    Private Sub ScrollEstudio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollEstudio.ValueChanged
        If Not dontUpdateECG Then
            ' A value of 0 is ignored, so clearing or resetting the scrollbar does not move the
            ' view.
            If ScrollEstudio.Value > 0 Then
                'ponemos el 'navegador' de la curva donde nos mandaron
                gRitmo_navegaCurva(CUInt(ScrollEstudio.Value))
            End If
        End If
    End Sub

    Private Sub gECG_retornaIndiceCurva(ByVal index As UInt32) Handles gECG.retornaIndiceCurva

        ' In normal mode only, a click index on gECG becomes a marker with the default description
        ' in both the raw and the filtered data, and the study is marked as unsaved. In quick mode
        ' clicks are ignored.
        Select Case modoEstudio
            Case modosEstudio.ESTUDIO_NORMAL
                ecg.ECGRaw.flags.flagState(index) = 1
                ecg.ECGRaw.flags.flagDescriptor(index) = modMain.mainStrings.GetString("ingrese_descripcion_marcador")
                ecg.ECGData.flags.flagState(index) = 1
                ecg.ECGData.flags.flagDescriptor(index) = modMain.mainStrings.GetString("ingrese_descripcion_marcador")
                gECG.clear(True)
                ecg.dibujaTitulosECG(gECG, ecg.Presentacion, True)
                gRitmo.clear(True)
                ecg.dibujaTitulosECG(gRitmo, modConfig.canal_ritmo, True)
                dibujaECG()
                BotonGuardar.Enabled = True
        End Select

    End Sub

    Public Sub gECG_rulerAdded(ByRef r As ownControls.canvas.ruler, ByRef add As Boolean) Handles gECG.rulerAdded

        ' The measurement is a step-by-step state machine kept in FormMediciones. Each ruler click
        ' stores its X as a sample index and moves to the next point: complex start and end, P
        ' start and end, Q start, R, J, T start and end, next R.
        With FormMediciones
            Select Case .estado_mediciones
                Case FormMediciones.estados.COMIENZO_COMPLEJO
                    ecg.medicionesComienzo = CUInt(r.X)
                    .TextMediciones.Text = modMain.mainStrings.GetString("seleccione_fin_complejo")
                    .estado_mediciones = FormMediciones.estados.FIN_COMPLEJO

                Case FormMediciones.estados.FIN_COMPLEJO
                    ecg.medicionesFin = CUInt(r.X)
                    .TextMediciones.Text = modMain.mainStrings.GetString("seleccione_inicio_p")
                    ecg.mediciones_draw(gECG, ecg.canalRitmoStr, 0.5!, True, True)
                    .BotonSaltear.Visible = True
                    .BotonAceptar.Enabled = False
                    .BotonCancelar.Visible = True
                    .estado_mediciones = FormMediciones.estados.INICIO_ONDA_P
                    ' Once the complex is fixed, the rhythm strip can no longer move the view, so
                    ' the saved sample indexes stay on screen.
                    gRitmo.navegar = False

                Case FormMediciones.estados.INICIO_ONDA_P
                    ' From this step on, add is set to False through ByRef, so the canvas does not
                    ' keep the ruler; the point shows only through mediciones_draw.
                    add = False
                    ecg.mediciones_inicioOndaP = CUInt(r.X)
                    .TextMediciones.Text = modMain.mainStrings.GetString("seleccione_fin_p")
                    ecg.mediciones_draw(gECG, ecg.canalRitmoStr, 0.5!, True, True)
                    .estado_mediciones = FormMediciones.estados.FIN_ONDA_P

                Case FormMediciones.estados.FIN_ONDA_P
                    add = False
                    ecg.mediciones_finOndaP = CUInt(r.X)
                    .TextMediciones.Text = modMain.mainStrings.GetString("seleccione_inicio_q")
                    ecg.mediciones_draw(gECG, ecg.canalRitmoStr, 0.5!, True, True)
                    .estado_mediciones = FormMediciones.estados.INICIO_ONDA_Q

                Case FormMediciones.estados.INICIO_ONDA_Q
                    add = False
                    ecg.mediciones_inicioOndaQ = CUInt(r.X)
                    .TextMediciones.Text = modMain.mainStrings.GetString("seleccione_punto_r")
                    .estado_mediciones = FormMediciones.estados.PUNTO_R
                    ecg.mediciones_draw(gECG, ecg.canalRitmoStr, 0.5!, True, True)

                Case FormMediciones.estados.PUNTO_R
                    add = False
                    ecg.mediciones_puntoR = CUInt(r.X)
                    .TextMediciones.Text = modMain.mainStrings.GetString("seleccione_punto_j")
                    .estado_mediciones = FormMediciones.estados.PUNTO_J
                    ecg.mediciones_draw(gECG, ecg.canalRitmoStr, 0.5!, True, True)

                Case FormMediciones.estados.PUNTO_J
                    add = False
                    ecg.mediciones_puntoJ = CUInt(r.X)
                    .TextMediciones.Text = modMain.mainStrings.GetString("seleccione_inicio_t")
                    .estado_mediciones = FormMediciones.estados.INICIO_ONDA_T
                    ecg.mediciones_draw(gECG, ecg.canalRitmoStr, 0.5!, True, True)

                Case FormMediciones.estados.INICIO_ONDA_T
                    add = False
                    ecg.mediciones_inicioOndaT = CUInt(r.X)
                    .TextMediciones.Text = modMain.mainStrings.GetString("seleccione_fin_t")
                    .estado_mediciones = FormMediciones.estados.FIN_ONDA_T
                    ecg.mediciones_draw(gECG, ecg.canalRitmoStr, 0.5!, True, True)

                Case FormMediciones.estados.FIN_ONDA_T
                    add = False
                    ecg.mediciones_finOndaT = CUInt(r.X)
                    .TextMediciones.Text = modMain.mainStrings.GetString("seleccione_proximo_r")
                    .estado_mediciones = FormMediciones.estados.PROXIMO_R
                    ecg.mediciones_draw(gECG, ecg.canalRitmoStr, 0.5!, True, True)

                Case FormMediciones.estados.PROXIMO_R
                    add = False
                    ecg.mediciones_proximoPuntoR = CUInt(r.X)
                    ' The last point completes the measurement: rulers are turned off, the final
                    ' drawing is made without the pending-point flag, and the measure button
                    ' becomes a clear button.
                    ecg.medicionesEstado = Global.ecg.ecg.mediciones_estados.completa
                    gECG.showRuler = ownControls.canvas.ruler.tipos.none
                    .TextMediciones.Text = modMain.mainStrings.GetString("fin_mediciones")
                    ecg.mediciones_draw(gECG, ecg.canalRitmoStr, 0.5!, True, False)
                    .BotonSaltear.Visible = False
                    .BotonAceptar.Enabled = True
                    .BotonCancelar.Visible = False
                    .BotonMedir.Text = modMain.mainStrings.GetString("borrar_mediciones")
                    .BotonMedir.Enabled = True

                    .habilitaReferencias()

            End Select
        End With

    End Sub

#Region "creacion y carga de estudio"
    Private Sub nuevo_Estudio()

        With datosEstudioRapido
            ' Every patient field is emptied, so LabelInfo and the online status start without a
            ' name prefix.
            .nombrePaciente = ""
            .especie = ""
            .raza = ""
            .sexo = ""
            .edad = ""
            .peso = ""
            .nombrePropietario = ""
            .telefono = ""
            .nombreProfesional = ""
            .observaciones = ""
        End With

        LabelInfo.Text = datosEstudioRapido.nombrePaciente

        BotonVolver.Enabled = True
        BotonPlay.Enabled = True
        BotonGuardar.Enabled = False
        BotonMediciones.Enabled = False
        BotonMarcadores.Enabled = False
        BotonImprimir.Enabled = False
        BotonPdf.Enabled = False
        BotonResultados.Enabled = False
        gECG.obtenerIndice = False

        ' clearECG runs before the configura calls because it resets the ECG and sets the device
        ' resolution, range and sample rate that the filter and scale setup depend on.
        clearECG(nuevoEstudio)

        ecg.canalRitmoStr = modConfig.canal_ritmo
        configuraAmplitud()
        configuraPresentacion()
        configuraFiltros()
        configuraColores()

        ' Same rule as in the options dialog: any value of sonidoQRS above zero turns the QRS beep
        ' on.
        If modConfig.sonidoQRS > 0 Then
            ecg.beepQrsOn = True
        Else
            ecg.beepQrsOn = False
        End If

        ' The rhythm strip's layout is set after configuraPresentacion, and the speed is computed
        ' again so gRitmo's navigation width uses it.
        ecg.configuraFilasColumnas(gRitmo, modConfig.canal_ritmo)
        configuraVelocidad()

        gECG.clear(True)
        ecg.dibujaTitulosECG(gECG, ecg.Presentacion, True)

        ' Rulers left over from an earlier measurement are removed.
        gECG.rulers.Clear()

        gRitmo.navegar = False
        gRitmo.clear(True)
        ecg.dibujaTitulosECG(gRitmo, modConfig.canal_ritmo, True)

    End Sub

    Private Sub saveEstudio(Optional ByVal showMsg As Boolean = True)

        ' Devices without the save feature stop here. showMsg lets print and PDF, which save
        ' first, skip the message.
        If Not equipo.Features_CanSave Then
            If showMsg Then
                Dim s As MsgBoxResult = MsgBox(modMain.mainStrings.GetString("equipo_no_features"), MsgBoxStyle.Information, modMain.mainStrings.GetString("informacion").ToUpper)
            End If
            Exit Sub
        End If

        'todo este grandisimo choyno me permitio poner el estudio completo adentro de la base de datos...
        With nuevoEstudio
            ' The ECG is written to a timestamped temp file in binary format, read back as bytes
            ' into the data record, and the file is deleted; only the bytes reach the database.
            .hora = Now()
            .nombreDataDB = DB_data
            .data = New estudio_data(dataDatabase)
            Dim tempFile As String = TMP_DIR & Format(Now(), "ddMMyyyyHHmmss") & ".tmp"
            ' The device features, unique id and USB ids are stored in the study info before it is
            ' written, so the saved file carries the device it was made with.
            ecg.infoEstudio.enabledFeatures1 = equipo.EnabledFeatures1
            ecg.infoEstudio.enabledFeatures2 = equipo.EnabledFeatures2
            ecg.infoEstudio.enabledFeatures3 = equipo.EnabledFeatures3
            ecg.infoEstudio.enabledFeatures4 = equipo.EnabledFeatures4
            ecg.infoEstudio.uniqueID = equipo.uniqueID
            ecg.infoEstudio.idProduct = equipo.productID
            ecg.infoEstudio.idVendor = equipo.vendorID

            Dim b As Boolean = ecg.saveToFile(tempFile, fileWork.tagging.fileFormat.file_format_binario)

            Dim stream As New System.IO.FileStream(tempFile, IO.FileMode.Open)
            Dim bread As New System.IO.BinaryReader(stream)

            Dim bytes() As Byte = bread.ReadBytes(CInt(stream.Length))
            .data.data = bytes
            bread.Close()
            stream.Close()
            System.IO.File.Delete(tempFile)
            .data.hora = Now()
            ' The data row is inserted first, and its id is linked to the study. A study id of -1
            ' means the study was never stored, so it is inserted; otherwise the existing row is
            ' updated.
            Dim _id As Int64 = modDatabase.agregaEstudioData(.data)
            .idData = _id
            If nuevoEstudio.id = -1 Then
                nuevoEstudio.id = modDatabase.agregaEstudio(nuevoEstudio)
            Else
                modDatabase.editaEstudio(nuevoEstudio)
            End If
            ' Tells the main form to reload from the database when it is shown again.
            FormPrincipal.readDatabase = True
        End With

    End Sub

    Private Sub BotonResultados_Click() Handles BotonResultados.Click
        Dim resultadosAnteriores As String
        Dim nuevosResultados As String

        resultadosAnteriores = nuevoEstudio.resultados
        ' Missing results count as empty text, so the comparison below works on a new study.
        If resultadosAnteriores Is Nothing Then resultadosAnteriores = ""

        nuevosResultados = MiInputBox(modMain.mainStrings.GetString("resultados_estudio"), resultadosAnteriores, True, False, False, False)

        ' Only a non-empty, changed text is accepted. An empty answer keeps the old results and
        ' does not mark the study as having them.
        If Not nuevosResultados = resultadosAnteriores And Not nuevosResultados = "" Then
            nuevoEstudio.resultados = nuevosResultados
            nuevoEstudio.estadoEstudio = ECGPro.estudio.ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS
            BotonGuardar.Enabled = True
        End If

        Me.gECG.Focus()

    End Sub

    ''' <summary>
    ''' Empties the ECG and loads the resolution, input range and sample rate from the current
    ''' device, then rebuilds the filters for those values. A study that was passed in goes back to
    ''' "done without results".
    ''' </summary>
    Public Sub clearECG(ByRef estudio As estudio)

        ecg.Clear()

        ecg.Resolucion = CSng(equipo.resolucion)
        ecg.mVFondoEscala = equipo.rangoEntradaMV
        ecg.pointsPerSecond = equipo.pointsPerSecond

        configuraFiltros()

        If estudio IsNot Nothing Then estudio.estadoEstudio = ECGPro.estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS

        ecg.infoEstudio.idProduct = equipo.productID
        ecg.infoEstudio.idVendor = equipo.vendorID

    End Sub

    Private Sub BotonImprimir_Click() Handles BotonImprimir.Click

        Select Case modoEstudio
            Case modosEstudio.ESTUDIO_NORMAL
                ' In normal mode the study is saved silently first, so the printout uses the
                ' stored data. Quick mode prints the loaded study with the quick layout instead.
                saveEstudio(False)
                estudioImpresion = nuevoEstudio
                opcionImpresion = opcionesImpresion.ESTUDIO
                FormImpresion.showAsDialog()

            Case modosEstudio.ESTUDIO_RAPIDO
                estudioImpresion = estudioCargado
                opcionImpresion = opcionesImpresion.ESTUDIO_RAPIDO
                FormImpresion.showAsDialog()
        End Select

        Me.gECG.Focus()

    End Sub

    Private Sub BotonPdf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BotonPdf.Click
        Dim landScape As ownControls.printer.ESTADOS_LANDSCAPE = ownControls.printer.ESTADOS_LANDSCAPE.none

        Select Case modoEstudio
            Case modosEstudio.ESTUDIO_NORMAL
                saveEstudio(False)
                estudioImpresion = nuevoEstudio
                opcionImpresion = opcionesImpresion.ESTUDIO
                ' This dialog is used only to pick the PDF options, so printing is turned off.
                ' Cancel leaves the method before the PDF is made and before focus goes back to
                ' gECG.
                FormImpresion.alsoPrint = False
                If FormImpresion.showAsDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                If FormImpresion.CheckApaisada.Checked Then
                    landScape = ownControls.printer.ESTADOS_LANDSCAPE.horizontal
                Else
                    landScape = ownControls.printer.ESTADOS_LANDSCAPE.vertical
                End If
                generarPdf(estudioImpresion, landScape, Me)

            Case modosEstudio.ESTUDIO_RAPIDO
                estudioImpresion = nuevoEstudio
                opcionImpresion = opcionesImpresion.ESTUDIO_RAPIDO
                ' Quick mode shows no dialog; the orientation comes from the state FormImpresion's
                ' landscape box already has.
                If FormImpresion.CheckApaisada.Checked Then
                    landScape = ownControls.printer.ESTADOS_LANDSCAPE.horizontal
                Else
                    landScape = ownControls.printer.ESTADOS_LANDSCAPE.vertical
                End If
                generarPdf(estudioImpresion, landScape, Me)

        End Select

        Me.gECG.Focus()

    End Sub

    Private Sub BotonMediciones_Click() Handles BotonMediciones.Click

        ' Devices without the measure feature get a message, and the measurement form is not
        ' opened.
        If Not equipo.Features_CanMeasure Then
            Dim s As MsgBoxResult = MsgBox(modMain.mainStrings.GetString("equipo_no_features"), MsgBoxStyle.Information, modMain.mainStrings.GetString("informacion").ToUpper)
            Exit Sub
        End If

        FormMediciones.callerForm = Me
        FormMediciones.PreparaForm()
        ' The toolbar and click-to-mark are disabled while measuring, so clicks on gECG only feed
        ' the ruler state machine. MedicionesClosed undoes both when the measurement form closes.
        TableBotonera.Enabled = False
        gECG.obtenerIndice = False
        AddHandler FormMediciones.MedicionesClosed, AddressOf MedicionesClosed
        MuestraForm(FormMediciones, Nothing)

        Me.gECG.Select()
        Me.gECG.Focus()

    End Sub
    Private Sub MedicionesClosed()

        ' Also called from BotonVolver_Click, so the toolbar is restored and the handler removed
        ' even when no measurement was open.
        TableBotonera.Enabled = True
        gECG.obtenerIndice = True
        MuestraForm(Nothing, FormMediciones)
        RemoveHandler FormMediciones.MedicionesClosed, AddressOf MedicionesClosed

    End Sub

    Private Sub BotonEditarDatos_Click() Handles BotonEditarDatos.Click

        FormOpcionesEcgRapido.PreparaForm()
        ' The dialog result is not used; the label is refreshed from datosEstudioRapido whether
        ' the dialog was accepted or cancelled.
        Dim ret As Windows.Forms.DialogResult = FormOpcionesEcgRapido.showAsDialog()

        LabelInfo.Text = datosEstudioRapido.nombrePaciente

        Me.gECG.Focus()

    End Sub

    Private Sub muestraBotonPlay()
        LabelInfo.Text = datosEstudioRapido.nombrePaciente
        ' Play and Stop swap grid rows 1 and 9, so the button in use always sits in the top row
        ' and the other is hidden.
        TableBotonera.SetRow(BotonPlay, 1)
        TableBotonera.SetRow(BotonStop, 9)
        BotonPlay.Visible = True
        BotonStop.Visible = False
        BotonPlay.Enabled = True
    End Sub

    Private Sub muestraBotonStop()
        TableBotonera.SetRow(BotonPlay, 9)
        TableBotonera.SetRow(BotonStop, 1)
        BotonPlay.Visible = False
        BotonStop.Visible = True
        BotonStop.Enabled = True
    End Sub

#End Region

End Class
