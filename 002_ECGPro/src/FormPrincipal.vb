' Main window of the program: lists stored studies filtered by patient, state and a date range,
' shows the selected study's details and results, and opens the other forms (new study, quick ECG,
' patient database, configuration, about, print and PDF). The search filters are public fields.
' PreparaForm re-reads them, takes in a patient chosen in FormBasePacientes, and runs
' BotonSearch_Click when readDatabase is set, so a caller changes the fields and then calls
' PreparaForm. Selecting a row in ListBase loads it into estudioCargado, reads its patient and
' professional, and refreshes the detail list, the result text and which buttons are enabled.
' Shared values such as nuevoEstudio, estudioCargado and estudioImpresion are assigned here before
' the target form is prepared and shown.
Imports Dotnetrix.Controls
Imports ecg
Imports ownControls.controlDrawingFunctions
Imports database

Public Class FormPrincipal
    Inherits ownControls.formPlus

#Region "configuracion"

    Public pacienteBusqueda As paciente = Nothing          'paciente para filtrar busquedas
    Public Const DEFAULT_SEARCH_TIMESPAN As Integer = 365 'busqueda por defecto un año hacia atras
    ''' <summary>
    ''' Start of the search range, at midnight DEFAULT_SEARCH_TIMESPAN days before today;
    ''' BotonResetSearch_Click compares against the same expression to detect a non-default range.
    ''' </summary>
    Public fechaBusquedaDesde As Date = Today.Subtract(New TimeSpan(DEFAULT_SEARCH_TIMESPAN, 0, 0, 0)).Date
    Public fechaBusquedaHasta As Date = Today.Date
    Public estadoBusqueda As estado_busqueda = estado_busqueda.TODOS
    ''' <summary>
    ''' Request flag: when True, the next PreparaForm runs a search. Both PreparaForm and
    ''' BotonSearch_Click clear it.
    ''' </summary>
    Public readDatabase As Boolean = False

    ''' <summary>
    ''' These values are used as list indexes in BotonEstado_Click and, one less (the stored
    ''' estudio.ESTADOS_ESTUDIO), as filter values in BotonSearch_Click. Reordering or renumbering
    ''' them changes both.
    ''' </summary>
    Public Enum estado_busqueda As Byte
        TODOS = 0
        NO_REALIZADOS = 1
        REALIZADOS_SIN_RESULTADOS = 2
        REALIZADOS_CON_RESULTADOS = 3
    End Enum

    ''' <summary>
    ''' Sets the title to the upper-cased assembly name, applies the selected colour skin, sizes the
    ''' form to the screen and loads its controls.
    ''' </summary>
    Public Overrides Sub CargaForm()
        Me.Text = My.Application.Info.AssemblyName.ToUpper
        skin = modColores.selectedColorSkin
        fitScreen()
        CargaFormulario(Me, 0)
        ShowInTaskbar = True
    End Sub

    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()    'nos aseguramos que el focus pasa a ser el formulario padre y no se queda con el actual...
        showFechaHora()         'mostramos la fecha y hora actual...
        Me.Timer30.Enabled = True
        ' Patient hand-off: FormBasePacientes.pacienteSeleccionado holds the patient picked there.
        ' A negative id is discarded as no choice. A patient different from the current filter
        ' replaces it and requests a search, while the same id keeps the filter without a search.
        ' Any non-negative choice is cleared once taken in, so a later PreparaForm does not apply
        ' it again.
        If Not (FormBasePacientes.pacienteSeleccionado Is Nothing) Then
            If FormBasePacientes.pacienteSeleccionado.id < 0 Then
                FormBasePacientes.pacienteSeleccionado = Nothing
            Else
                If Not (pacienteBusqueda Is Nothing) Then
                    If FormBasePacientes.pacienteSeleccionado.id <> pacienteBusqueda.id Then
                        pacienteBusqueda = Nothing
                        pacienteBusqueda = FormBasePacientes.pacienteSeleccionado
                        readDatabase = True
                    End If
                Else
                    pacienteBusqueda = FormBasePacientes.pacienteSeleccionado
                    readDatabase = True
                End If
                FormBasePacientes.pacienteSeleccionado = Nothing
            End If
        End If
        ' The search runs before the labels are rewritten. readDatabase is also cleared inside
        ' BotonSearch_Click, so it is False after this block either way.
        If readDatabase = True Then
            BotonSearch_Click()
            readDatabase = False
        End If
        ' The state label follows estadoBusqueda one to one; a value outside the four enum members
        ' leaves the label unchanged.
        Select Case estadoBusqueda
            Case estado_busqueda.TODOS : updateText(LabelEstado, mainStrings.GetString("todos").ToUpper)
            Case estado_busqueda.NO_REALIZADOS : updateText(LabelEstado, mainStrings.GetString("no_realizados").ToUpper)
            Case estado_busqueda.REALIZADOS_SIN_RESULTADOS : updateText(LabelEstado, mainStrings.GetString("sin_resultados").ToUpper)
            Case estado_busqueda.REALIZADOS_CON_RESULTADOS : updateText(LabelEstado, mainStrings.GetString("con_resultados").ToUpper)
        End Select
        If pacienteBusqueda Is Nothing Then
            updateText(LabelPaciente, mainStrings.GetString("todos").ToUpper)
        Else
            updateText(LabelPaciente, pacienteBusqueda.FullName)
        End If
        updateText(LabelFechaDesde, Format(fechaBusquedaDesde, "dd/MM/yyyy"))
        updateText(LabelFechaHasta, Format(fechaBusquedaHasta, "dd/MM/yyyy"))
        updateText(TabDatos, mainStrings.GetString("informacion").ToUpper)
        updateText(TabResultados, mainStrings.GetString("resultados").ToUpper)
        ' Each time the form is prepared, the first tab is shown again and the focus goes back to
        ' the study list.
        TabFast.SelectedIndex = 0
        ListBase.Select()
        Me.BringToFront()
    End Sub
#End Region

#Region "keydown"
    ''' <summary>
    ''' Function keys mirror the main buttons. Each key acts only when its button is both enabled
    ''' and visible, so disabling a button also disables its key. F3, F4 and F8 do nothing. Keys are
    ''' ignored while the form's Opacity is zero.
    ''' </summary>
    Private Sub Form_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Me.Opacity = 0.00 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.F1
                If BotonNuevoEstudio.Enabled And BotonNuevoEstudio.Visible Then
                    BotonNuevoEstudio_Click()
                End If
            Case Keys.F2
                If BotonECGRapido.Enabled And BotonECGRapido.Visible Then
                    BotonECGRapido_Click()
                End If
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
                If BotonBaseDeDatos.Enabled And BotonBaseDeDatos.Visible Then
                    BotonBaseDeDatos_Click()
                End If
            Case Keys.F6
                If BotonConfigurar.Enabled And BotonConfigurar.Visible Then
                    BotonConfigurar_Click()
                End If
            Case Keys.F7
                If BotonAcercaDe.Enabled And BotonAcercaDe.Visible Then
                    BotonAcercaDe_Click()
                End If
            Case Keys.F8
            Case Keys.F9
                If BotonSalir.Enabled And BotonSalir.Visible Then
                    BotonSalir_Click()
                End If
        End Select
    End Sub

#End Region

#Region "boton nuevo estudio"
    ''' <summary>
    ''' Decides between continuing a pending study and starting a new one. If the selected row is
    ''' NO_REALIZADO and the user confirms, that study becomes nuevoEstudio and FormNuevoEstudio
    ''' opens directly. In every other case, including any already-performed state,
    ''' resetearNuevoEstudio builds a blank study and the user picks a patient first.
    ''' </summary>
    Private Sub BotonNuevoEstudio_Click() Handles BotonNuevoEstudio.Click
        Dim resetear As Boolean = False
        With FormNuevoEstudio
            If Not (nuevoEstudio Is Nothing) Then
                nuevoEstudio = Nothing
            End If
            If Not (ListBase.SelectedItem Is Nothing) Then
                Select Case CType(ListBase.SelectedItem, estudio).estadoEstudio
                    Case estudio.ESTADOS_ESTUDIO.NO_REALIZADO   'esta seleccionado el estudio de uno de los pacientes...
                        If MsgBox(mainStrings.GetString("desea_realizar_estudio"), MsgBoxStyle.YesNo, mainStrings.GetString("atencion").ToUpper) = MsgBoxResult.Yes Then
                            nuevoEstudio = CType(ListBase.SelectedItem, estudio)
                        Else
                            resetear = True
                            resetearNuevoEstudio()
                        End If
                    Case Else
                        ' resultados cargados. No se permite generar
                        resetear = True
                        resetearNuevoEstudio()
                End Select
            Else 'ningun estudio seleccionado
                resetear = True
                resetearNuevoEstudio()
            End If
            If resetear = True Then         '(PRIMERO SELECCIONAMOS EL PACIENTE)
                ' An empty DB_principal is treated as no connection to the main database. Only the
                ' error is shown, and nuevoEstudio stays as the blank study just built.
                If DB_principal = "" Then
                    MsgBox(mainStrings.GetString("cant_connect_main_db"), MsgBoxStyle.Exclamation, mainStrings.GetString("_error").ToUpper)
                Else
                    'definimos que va a formbasepacientes va a hacer de lista de pacientes..., para que de formbasepaciente vuelva a aqui...
                    FormBasePacientes.backform = FormNuevoEstudio
                    ' backform is FormNuevoEstudio, so accepting a patient continues to the new
                    ' study, while cancelling returns here.
                    FormBasePacientes.cancelform = Me
                    ' Pre-selects the new study's patient, which resetearNuevoEstudio has just set
                    ' to a blank paciente. If the list has rows and nothing ends up selected, the
                    ' first row is taken.
                    FormBasePacientes.pacienteSeleccionado = nuevoEstudio.paciente
                    FormBasePacientes.PreparaForm(True)
                    If FormBasePacientes.ListBase.Items.Count > 0 Then
                        If FormBasePacientes.ListBase.SelectedIndex < 0 Then FormBasePacientes.ListBase.SelectedIndex = 0 'seleccionamos el paciente del estudio...
                    End If
                    MuestraForm(FormBasePacientes, Me)
                End If
            Else                            '(si ya estan seleccionados pasamos directamente a nuevoestudio...)
                .PreparaForm()
                .ListPaciente.Select()
                MuestraForm(FormNuevoEstudio, Me)
            End If
        End With
    End Sub
#End Region

#Region "boton ver estudio"

    ''' <summary>
    ''' Needs a selected row; otherwise the study buttons are disabled and a notice is shown. The
    ''' viewer opens only when estudioCargado has stored data (idData above -1) and is in one of the
    ''' two performed states. Anything else only shows the "sin_datos_estudio" message.
    ''' </summary>
    Private Sub BotonVerEstudio_Click() Handles BotonVerEstudio.Click
        Dim res As MsgBoxResult
        If ListBase.SelectedIndex < 0 Then
            sinEstudioSeleccionado()
            res = MsgBox(mainStrings.GetString("debe_seleccionar_estudio"), MsgBoxStyle.Information, mainStrings.GetString("informacion").ToUpper)
            Exit Sub
        End If
        If (estudioCargado.idData > -1) And ((estudioCargado.estadoEstudio = estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS) Or (estudioCargado.estadoEstudio = estudio.ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS)) Then
            FormVerEstudio.PreparaForm()
            MuestraForm(FormVerEstudio, Me)
        Else
            res = MsgBox(mainStrings.GetString("sin_datos_estudio"), MsgBoxStyle.Information, mainStrings.GetString("informacion").ToUpper)
        End If
    End Sub

#End Region

#Region "boton base de datos"
    ''' <summary>
    ''' Opens the patient database in browse mode. Both the patient and professional forms return to
    ''' this form on accept and on cancel, and the first patient is selected when the list is not
    ''' empty.
    ''' </summary>
    Private Sub BotonBaseDeDatos_Click() Handles BotonBaseDeDatos.Click
        If DB_principal = "" Then
            Dim res As MsgBoxResult = MsgBox(mainStrings.GetString("cant_connect_main_db"), MsgBoxStyle.Exclamation, mainStrings.GetString("_error").ToUpper)
        Else
            FormBasePacientes.backform = Me
            FormBasePacientes.cancelform = Me
            FormBaseProf.backform = Me
            FormBaseProf.cancelform = Me
            FormBasePacientes.PreparaForm(False)
            If FormBasePacientes.ListBase.Items.Count > 0 Then FormBasePacientes.ListBase.SelectedIndex = 0
            MuestraForm(FormBasePacientes, Me)
        End If
    End Sub
#End Region

#Region "boton configurar"
    Private Sub BotonConfigurar_Click() Handles BotonConfigurar.Click
        FormConfigGeneral.PreparaForm()
        MuestraForm(FormConfigGeneral, Me)
    End Sub
#End Region

#Region "boton acerca de"
    Private Sub BotonAcercaDe_Click() Handles BotonAcercaDe.Click
        FormAcercaDe.PreparaForm()
        MuestraForm(FormAcercaDe, Me)
    End Sub
#End Region

#Region "boton salir"
    ''' <summary>
    ''' Closing is cancelled when salirDelPrograma returns False, so the window's close box goes
    ''' through the same exit routine as BotonSalir.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = Not salirDelPrograma()
    End Sub

    Private Sub BotonSalir_Click() Handles BotonSalir.Click
        salirDelPrograma()
    End Sub
#End Region

#Region "listboxbase"
    ''' <summary>
    ''' Double-click shortcut. A NO_REALIZADO study opens FormNuevoEstudio at once, without the
    ''' confirmation asked in BotonNuevoEstudio_Click. Performed studies go through
    ''' BotonVerEstudio_Click, which applies its own data checks. Other states do nothing.
    ''' </summary>
    Private Sub ListBase_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBase.DoubleClick
        If ListBase.SelectedItem Is Nothing Then Exit Sub
        Select Case CType(ListBase.SelectedItem, estudio).estadoEstudio
            Case estudio.ESTADOS_ESTUDIO.NO_REALIZADO   'para realizar el estudio
                With FormNuevoEstudio
                    nuevoEstudio = CType(ListBase.SelectedItem, estudio)
                    .PreparaForm()
                    MuestraForm(FormNuevoEstudio, Me)
                End With
            Case estudio.ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS, estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS 'resultados cargados
                'mostramos resultados...
                BotonVerEstudio_Click()
        End Select
    End Sub

    ''' <summary>
    ''' Enter on the list does exactly what a double-click does; all other keys are passed over.
    ''' </summary>
    Private Sub ListBase_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListBase.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If ListBase.SelectedItem Is Nothing Then Exit Sub
        Select Case CType(ListBase.SelectedItem, estudio).estadoEstudio
            Case estudio.ESTADOS_ESTUDIO.NO_REALIZADO   'esta seleccionado el estudio de uno de los pacientes, para realizar el estudio
                nuevoEstudio = CType(ListBase.SelectedItem, estudio)
                With FormNuevoEstudio
                    .PreparaForm()
                    MuestraForm(FormNuevoEstudio, Me)
                End With
            Case estudio.ESTADOS_ESTUDIO.REALIZADO_CON_RESULTADOS, estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS 'resultados cargados
                'mostramos resultados...
                BotonVerEstudio_Click()
        End Select
    End Sub

    ''' <summary>
    ''' On each new selection, the previously loaded study's data is dropped before the new row
    ''' becomes estudioCargado. Its patient and professional are then read from the database by id
    ''' on every selection change. The detail panels rely on both being filled first. With no
    ''' selection, the panels are emptied and estudioCargado becomes Nothing.
    ''' </summary>
    Private Sub ListBase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBase.SelectedIndexChanged
        If ListBase.SelectedIndex > -1 Then
            If Not (estudioCargado Is Nothing) Then
                'liberamos el estudio que teniamos cargado...
                estudioCargado.data = Nothing
                estudioCargado = Nothing
            End If
            'cargamos el nuevo estudio
            estudioCargado = CType(ListBase.SelectedItem, estudio)
            estudioCargado.paciente = leePaciente(estudioCargado.idPaciente)
            estudioCargado.profesional = leeProfesional(estudioCargado.idProfesional)
            actualizaListDatos()
            actualizaResultados()
        Else
            estudioCargado = Nothing
            ListDatos.Items.Clear()
            TextResultados.Clear()
        End If
        actualizaBotonesEstudio()
    End Sub

    ''' <summary>
    ''' Each item is one string of three CRLF-separated parts: an internal key, the upper-cased
    ''' caption and the value. ListDatos_ShowFull depends on this layout. It requires estudioCargado
    ''' with a non-null paciente and profesional. LockWindowUpdate freezes repainting of this window
    ''' until it is called with 0.
    ''' </summary>
    Private Sub actualizaListDatos()
        LockWindowUpdate(Me.Handle.ToInt32)
        With ListDatos
            .BeginUpdate()
            With .Items
                .Clear()
                .Add("hora" + vbCrLf + mainStrings.GetString("fecha_hora_estudio").ToUpper + vbCrLf + estudioCargado.hora)
                .Add("paciente" + vbCrLf + mainStrings.GetString("paciente").ToUpper + vbCrLf + estudioCargado.paciente.FullName)
                .Add("descripcion" + vbCrLf + mainStrings.GetString("especie_raza_genero").ToUpper + vbCrLf + estudioCargado.paciente.FullDescription)
                .Add("edad" + vbCrLf + mainStrings.GetString("edad").ToUpper + vbCrLf + estudioCargado.edadPaciente)
                ' The XML-stored fields (patient data, antecedents, medication) are turned into
                ' text by xmlToText, with the localised "no_ingresado" or "ninguno" text passed as
                ' the second argument.
                .Add("datos_paciente" + vbCrLf + mainStrings.GetString("datos_paciente").ToUpper + vbCrLf + ownControls.objeto_exclusivo.xmlToText(estudioCargado.datosPaciente, mainStrings.GetString("no_ingresado").ToUpper))
                .Add("profesional" + vbCrLf + mainStrings.GetString("profesional").ToUpper + vbCrLf + estudioCargado.profesional.ToString)
                .Add("motivos" + vbCrLf + mainStrings.GetString("motivos_estudio").ToUpper + vbCrLf + estudioCargado.motivos)
                .Add("antecedentes" + vbCrLf + mainStrings.GetString("antecedentes").ToUpper + vbCrLf + ownControls.objeto_exclusivo.xmlToText(estudioCargado.antecedentes, mainStrings.GetString("ninguno").ToUpper))
                .Add("medicacion" + vbCrLf + mainStrings.GetString("tratamiento_actual").ToUpper + vbCrLf + ownControls.objeto_exclusivo.xmlToText(estudioCargado.medicacion, mainStrings.GetString("ninguno").ToUpper))
            End With
            .EndUpdate()
        End With
        LockWindowUpdate(0)
    End Sub

    ''' <summary>
    ''' NO_REALIZADO and REALIZADO_SIN_RESULTADOS show fixed localised messages. Any other state
    ''' shows the stored results, or the "sin_resultados" text when they are empty or only
    ''' whitespace.
    ''' </summary>
    Private Sub actualizaResultados()
        LockWindowUpdate(Me.Handle.ToInt32)
        With TextResultados
            .Clear()
            Select Case estudioCargado.estadoEstudio
                Case estudio.ESTADOS_ESTUDIO.NO_REALIZADO : .Text = mainStrings.GetString("estudio_no_realizado")
                Case estudio.ESTADOS_ESTUDIO.REALIZADO_SIN_RESULTADOS : .Text = mainStrings.GetString("sin_resultados")
                Case Else
                    If estudioCargado.resultados.Trim = "" Then
                        .Text = mainStrings.GetString("sin_resultados")
                    Else
                        .Text = estudioCargado.resultados
                    End If
            End Select
        End With
        LockWindowUpdate(0)
    End Sub

    ''' <summary>
    ''' View, PDF and print are enabled for every state except NO_REALIZADO. Patient, more-studies
    ''' and delete are enabled whenever a study is loaded. All six are disabled when none is loaded.
    ''' </summary>
    Private Sub actualizaBotonesEstudio()
        LockWindowUpdate(Me.Handle.ToInt32)
        If Not (estudioCargado Is Nothing) Then
            Select Case estudioCargado.estadoEstudio
                Case estudio.ESTADOS_ESTUDIO.NO_REALIZADO
                    BotonVerEstudio.Enabled = False
                    BotonPDF.Enabled = False
                    BotonImprimir.Enabled = False
                Case Else
                    BotonVerEstudio.Enabled = True
                    BotonPDF.Enabled = True
                    BotonImprimir.Enabled = True
            End Select
            BotonVerPaciente.Enabled = True
            BotonMasEstudios.Enabled = True
            BotonEliminar.Enabled = True
        Else
            BotonVerEstudio.Enabled = False
            BotonPDF.Enabled = False
            BotonImprimir.Enabled = False
            BotonVerPaciente.Enabled = False
            BotonMasEstudios.Enabled = False
            BotonEliminar.Enabled = False
        End If
        LockWindowUpdate(0)
    End Sub

#End Region

#Region "boton paciente"
    ''' <summary>
    ''' Opens the patient list so the user can choose the search patient, pre-selecting the current
    ''' filter. On return, PreparaForm takes in FormBasePacientes.pacienteSeleccionado and reruns
    ''' the search if it changed.
    ''' </summary>
    Private Sub BotonPaciente_Click() Handles BotonPaciente.Click
        If DB_principal = "" Then
            Dim res As MsgBoxResult = MsgBox(mainStrings.GetString("cant_connect_main_db"), MsgBoxStyle.Exclamation, mainStrings.GetString("_error").ToUpper)
        Else
            FormBasePacientes.backform = Me
            FormBasePacientes.cancelform = Me
            FormBasePacientes.pacienteSeleccionado = pacienteBusqueda
            FormBasePacientes.PreparaForm(True)
            If FormBasePacientes.ListBase.Items.Count > 0 Then
                If FormBasePacientes.ListBase.SelectedIndex < 0 Then FormBasePacientes.ListBase.SelectedIndex = 0
            End If
            MuestraForm(FormBasePacientes, Me)
        End If
    End Sub
#End Region

#Region "boton limpiar busqueda"
    ''' <summary>
    ''' Acts only when at least one filter differs from its default. After resetting all four and
    ''' searching, PreparaForm refreshes the labels; readDatabase is already False, so no second
    ''' search runs unless a patient is pending in FormBasePacientes.
    ''' </summary>
    Private Sub BotonResetSearch_Click() Handles BotonResetSearch.Click
        If (Not (pacienteBusqueda Is Nothing)) Or (fechaBusquedaHasta <> Today) Or (fechaBusquedaDesde.Date <> Today.Subtract(New TimeSpan(DEFAULT_SEARCH_TIMESPAN, 0, 0, 0)).Date) Or (estadoBusqueda <> estado_busqueda.TODOS) Then
            estadoBusqueda = estado_busqueda.TODOS
            pacienteBusqueda = Nothing
            fechaBusquedaHasta = Today.Date
            fechaBusquedaDesde = Today.Subtract(New TimeSpan(DEFAULT_SEARCH_TIMESPAN, 0, 0, 0)).Date
            BotonSearch_Click()
            PreparaForm()   'actualiza informacion...
        End If
    End Sub
#End Region

#Region "boton ver paciente"
    ''' <summary>
    ''' Opens the patient database positioned on the loaded study's patient. If that patient is not
    ''' in the list as currently filtered, the three filter boxes are cleared, all patients are
    ''' reloaded and the lookup is retried. If the patient is still not found, the first row is
    ''' selected.
    ''' </summary>
    Private Sub BotonVerPaciente_Click() Handles BotonVerPaciente.Click
        Dim res As MsgBoxResult
        If ListBase.SelectedIndex > -1 Then
            If DB_principal = "" Then
                res = MsgBox(mainStrings.GetString("cant_connect_main_db"), MsgBoxStyle.Exclamation, mainStrings.GetString("_error").ToUpper)
            Else
                FormBasePacientes.backform = Me
                FormBasePacientes.cancelform = Me
                FormBasePacientes.PreparaForm(False)
                IDSeleccionado_set(FormBasePacientes.ListBase, estudioCargado.paciente.id)
                If FormBasePacientes.ListBase.SelectedIndex < 0 Then
                    FormBasePacientes.TextParametro1.Text = ""
                    FormBasePacientes.TextParametro2.Text = ""
                    FormBasePacientes.TextParametro3.Text = ""
                    leePacientes(True, "*", "", "")
                End If
                IDSeleccionado_set(FormBasePacientes.ListBase, estudioCargado.paciente.id)
                If FormBasePacientes.ListBase.SelectedIndex < 0 Then FormBasePacientes.ListBase.SelectedIndex = 0
                MuestraForm(FormBasePacientes, Me)
            End If
        Else
            sinEstudioSeleccionado()
            Exit Sub
        End If
    End Sub
#End Region

#Region "boton buscar"
    ''' <summary>
    ''' Builds the WHERE clause by AND-joining the conditions for patient id, state and date range.
    ''' The dates go in as parameters. The upper bound is fechaBusquedaHasta plus one day with a
    ''' strict "&lt;", so the whole last day is included.
    ''' </summary>
    Private Sub BotonSearch_Click() Handles BotonSearch.Click
        Dim filtroWhere As String = ""
        Dim listparametros As New List(Of parametro)

        If Not (pacienteBusqueda Is Nothing) Then
            If Trim(filtroWhere).Equals("") Then
                filtroWhere = "(idPaciente = " + pacienteBusqueda.id.ToString + ")"
            Else
                filtroWhere = filtroWhere + " AND " + "(idPaciente = " + pacienteBusqueda.id.ToString + ")"
            End If
        End If

        If estadoBusqueda <> estado_busqueda.TODOS Then
            If Trim(filtroWhere).Equals("") Then
                filtroWhere = "(estadoEstudio = '" & (estadoBusqueda - 1) & "')"
            Else
                filtroWhere = filtroWhere + " AND " + "(estadoEstudio = '" & (estadoBusqueda - 1) & "')"
            End If
        End If

        If Trim(filtroWhere).Equals("") Then
            filtroWhere = "(hora > @fechaDesde)"
        Else
            filtroWhere = filtroWhere + " AND " + "(hora > @fechaDesde)"
        End If
        ' Both bounds are strict. With Desde and Hasta both set to day D, the range is hora > D
        ' 00:00 and hora < D+1 00:00, which covers that single day except a study stamped exactly
        ' at midnight.
        listparametros.Add(New parametro("@fechaDesde", fechaBusquedaDesde))

        If Trim(filtroWhere).Equals("") Then
            filtroWhere = "(hora < @fechaHasta)"
        Else
            filtroWhere = filtroWhere + " AND " + "(hora < @fechaHasta)"
        End If
        listparametros.Add(New parametro("@fechaHasta", fechaBusquedaHasta.AddDays(1.0)))

        readDatabase = False

        ' Studies are requested newest first.
        leeEstudios(True, "*", filtroWhere, "HORA DESC", listparametros.ToArray)
        ListDatos.Select()      'desplazamos el focus a listdatos
        'para que se ponga en primer lugar y mantenga un orden...
        ListBase.Select()       'desplazamos el focus a listbase
        'para que se ponga en primer lugar y mantenga un orden...
    End Sub
#End Region

#Region "boton mas estudios de este paciente"
    ''' <summary>
    ''' Shows every study of the loaded study's patient. The search starts from that patient's
    ''' fechaAlta, or from 365 days before fechaBusquedaHasta when fechaAlta is the default Date.
    ''' readDatabase is forced True so PreparaForm searches even when the patient already matches
    ''' the filter.
    ''' </summary>
    Private Sub BotonMasEstudios_Click() Handles BotonMasEstudios.Click
        Dim res As MsgBoxResult
        If ListBase.SelectedIndex > -1 Then
            If DB_principal = "" Then
                res = MsgBox(mainStrings.GetString("cant_connect_main_db"), MsgBoxStyle.Exclamation, mainStrings.GetString("_error").ToUpper)
            Else
                FormBasePacientes.pacienteSeleccionado = estudioCargado.paciente
                fechaBusquedaDesde = FormBasePacientes.pacienteSeleccionado.fechaAlta                'inicializamos la fecha
                If fechaBusquedaDesde = Nothing Then fechaBusquedaDesde = fechaBusquedaHasta.Subtract(New TimeSpan(DEFAULT_SEARCH_TIMESPAN, 0, 0, 0)).Date
                readDatabase = True
                PreparaForm()   'actualizamos formprincipal
            End If
        Else
            sinEstudioSeleccionado()
        End If
    End Sub
#End Region

#Region "boton estado"
    ''' <summary>
    ''' The captions are added in enum order, so a list index equals an estado_busqueda value and
    ''' ids(estadoBusqueda) pre-selects the current state. A negative result or an unchanged choice
    ''' does nothing. A real change refreshes the labels and then searches.
    ''' </summary>
    Private Sub BotonEstado_Click() Handles BotonEstado.Click
        Dim ids As New List(Of String)
        ids.Add(mainStrings.GetString("estudios_todos").ToUpper)
        ids.Add(mainStrings.GetString("estudios_no_realizados").ToUpper)
        ids.Add(mainStrings.GetString("estudios_sin_resultados").ToUpper)
        ids.Add(mainStrings.GetString("estudios_con_resultados").ToUpper)
        Dim selected As Integer = MiCombo(ids.ToArray, ids(estadoBusqueda), "EMPTY", True)
        If (selected <> estadoBusqueda) And (selected > -1) Then
            estadoBusqueda = selected
            PreparaForm()   'actualizamos form -> boton y label
            BotonSearch_Click()
        End If
    End Sub
#End Region

#Region "list datos"
    ''' <summary>
    ''' Splits the item on CR into at most three parts, so any CRs inside the value stay in the
    ''' third part. Parts two and three still start with the LF of the CRLF, which Remove(0, 1)
    ''' takes off. For example, "motivos" CRLF "MOTIVOS" CRLF "text" gives a box titled MOTIVOS
    ''' showing "text". Items with fewer than three parts show nothing.
    ''' </summary>
    Private Sub ListDatos_ShowFull(ByRef objeto As Object) Handles ListDatos.ShowFull
        If objeto Is Nothing Then Exit Sub
        Dim partes() As String = objeto.ToString.Split(New Char() {ControlChars.Cr}, 3, StringSplitOptions.RemoveEmptyEntries)
        If partes.GetUpperBound(0) > 1 Then
            partes(1) = partes(1).Remove(0, 1)
            partes(2) = partes(2).Remove(0, 1)
            Dim res As MsgBoxResult = MsgBox(partes(2), MsgBoxStyle.OkOnly, partes(1).ToUpper)
        End If
    End Sub

#End Region

#Region "boton eliminar estudio"
    ''' <summary>
    ''' Requires a selected row and a Yes answer. If the loaded study is the one being deleted, its
    ''' data is dropped first. The stored data record goes before the main record, and any failure
    ''' deleting it is swallowed so the main record is still deleted. The search then reloads the
    ''' list. Repainting stays frozen throughout.
    ''' </summary>
    Private Sub BotonEliminar_Click() Handles BotonEliminar.Click

        Dim res As MsgBoxResult

        If ListBase.SelectedIndex < 0 Then
            sinEstudioSeleccionado()
            Exit Sub
        End If
        res = MsgBox(mainStrings.GetString("aviso_borra_estudio") + vbCrLf + mainStrings.GetString("confirma_borrar"), MsgBoxStyle.YesNo, mainStrings.GetString("atencion").ToUpper)
        If res = MsgBoxResult.Yes Then
            LockWindowUpdate(Me.Handle.ToInt32)
            ListBase.BeginUpdate()
            'borramos primero el estudio de data y despues de databasico..para no dejar informacion suelta...
            If Not (estudioCargado Is Nothing) Then
                If estudioCargado.id = ListBase.SelectedItem.id Then
                    'liberamos el estudio que teniamos cargado...
                    estudioCargado.data = Nothing
                    estudioCargado = Nothing
                End If
            End If
            If CType(ListBase.SelectedItem, estudio).idData > -1 Then
                Try
                    eliminaEstudioData(CType(ListBase.SelectedItem, estudio).idData)
                Catch ex As Exception
                End Try
            End If
            eliminaEstudio(CType(ListBase.SelectedItem, estudio))
            BotonSearch_Click()
            ListBase.EndUpdate()
            LockWindowUpdate(0)
        End If


    End Sub
#End Region

#Region "boton fecha desde"
    ''' <summary>
    ''' calendario returns the default Date on cancel, which sets Desde equal to Hasta and gives a
    ''' one-day range. A date after Hasta is clamped to Hasta. Only the label is updated; the new
    ''' range takes effect on the next search.
    ''' </summary>
    Private Sub BotonFechaDesde_Click() Handles BotonFechaDesde.Click
        Dim res As Date = calendario(fechaBusquedaDesde, "")
        If res = Nothing Then       'pulso en el boton cancelar...
            fechaBusquedaDesde = fechaBusquedaHasta
        Else                        'damos el valor seleccionado del mes
            fechaBusquedaDesde = res
        End If
        If fechaBusquedaDesde.CompareTo(fechaBusquedaHasta) > 0 Then fechaBusquedaDesde = fechaBusquedaHasta
        updateText(LabelFechaDesde, Format(fechaBusquedaDesde, "dd/MM/yyyy"))
    End Sub
#End Region

#Region "boton fecha hasta"
    ''' <summary>
    ''' Cancel resets Hasta to today. A date before Desde is clamped to Desde, so Desde never ends
    ''' up after Hasta. As with Desde, no search is run here.
    ''' </summary>
    Private Sub BotonFechaHasta_Click() Handles BotonFechaHasta.Click
        Dim res As Date = calendario(fechaBusquedaHasta, "")
        If res = Nothing Then       'pulso en el boton cancelar...
            fechaBusquedaHasta = Today.Date
        Else                        'damos el valor seleccionado del mes
            fechaBusquedaHasta = res
        End If
        If fechaBusquedaHasta.CompareTo(fechaBusquedaDesde) < 0 Then fechaBusquedaHasta = fechaBusquedaDesde
        updateText(LabelFechaHasta, Format(fechaBusquedaHasta, "dd/MM/yyyy"))
    End Sub
#End Region

#Region "boton imprimir"

    ''' <summary>
    ''' Without a selection, the study buttons are disabled and nothing is printed. Otherwise the
    ''' viewer form is prepared, then the loaded study and the ESTUDIO option are stored in
    ''' estudioImpresion and opcionImpresion before the print dialog is shown modally.
    ''' </summary>
    Private Sub BotonImprimir_Click() Handles BotonImprimir.Click
        If ListBase.SelectedIndex < 0 Then
            sinEstudioSeleccionado()
            Exit Sub
        End If
        FormVerEstudio.PreparaForm()
        estudioImpresion = estudioCargado
        opcionImpresion = opcionesImpresion.ESTUDIO
        Dim res As DialogResult = FormImpresion.showAsDialog
    End Sub

    ''' <summary>
    ''' The print dialog is reused for PDF export with alsoPrint False. Cancel stops the export, and
    ''' its landscape box chooses the page orientation passed to generarPdf along with the loaded
    ''' study.
    ''' </summary>
    Private Sub BotonPDF_Click() Handles BotonPDF.Click
        Dim landscape As ownControls.printer.ESTADOS_LANDSCAPE = ownControls.printer.ESTADOS_LANDSCAPE.NO_ASSIGNED
        If ListBase.SelectedIndex < 0 Then
            sinEstudioSeleccionado()
            Exit Sub
        End If
        opcionImpresion = opcionesImpresion.ESTUDIO
        FormImpresion.alsoPrint = False
        If FormImpresion.showAsDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If FormImpresion.CheckApaisada.Checked = True Then
            landscape = ownControls.printer.ESTADOS_LANDSCAPE.APAISADA_ACTIVADO
        Else
            landscape = ownControls.printer.ESTADOS_LANDSCAPE.APAISADA_DESACTIVADO
        End If

        generarPdf(estudioCargado, landscape, Me)
    End Sub
#End Region

    ''' <summary>
    ''' Builds the blank study used when no pending study is continued. It gets placeholder motives
    ''' and results texts and an empty patient. The professional is the one whose id is stored as
    ''' lastProfessionalId; when that setting is missing (default -1) or negative, an empty
    ''' professional is used instead.
    ''' </summary>
    Private Sub resetearNuevoEstudio()
        With FormNuevoEstudio
            nuevoEstudio = New estudio(mainDatabase)
            nuevoEstudio.motivos = mainStrings.GetString("no_ingresado")
            nuevoEstudio.resultados = mainStrings.GetString("no_realizado")
            nuevoEstudio.paciente = Nothing
            nuevoEstudio.paciente = New paciente(mainDatabase)
            Dim idProf As Long = Val(leeConfiguracion("lastProfessionalId", -1))
            If idProf < 0 Then
                nuevoEstudio.profesional = Nothing
                nuevoEstudio.profesional = New profesional(mainDatabase)
            Else
                nuevoEstudio.profesional = leeProfesional(idProf)
            End If
        End With
    End Sub

#Region "actualizamos fecha y hora cada 30 segundos"
    ''' <summary>
    ''' Keeps the clock label current; the timer is switched on in PreparaForm.
    ''' </summary>
    Private Sub Timer30_Tick(sender As Object, e As EventArgs) Handles Timer30.Tick
        showFechaHora()
    End Sub

    Private Sub showFechaHora()
        ' Two lines: the upper-cased long date, then the time in 24-hour HH:mm.
        LabelFechaHora.Text = Now.ToLongDateString().ToUpper & vbCrLf & Format(Now, "HH:mm")
    End Sub
#End Region

#Region "ecg rapido"
    ''' <summary>
    ''' The quick mode is set before PreparaForm, so the study form is prepared in that mode and not
    ''' for a patient study.
    ''' </summary>
    Private Sub BotonECGRapido_Click() Handles BotonECGRapido.Click
        With FormEstudio
            FormEstudio.modoEstudio = FormEstudio.modosEstudio.ESTUDIO_RAPIDO
            .PreparaForm()
            MuestraForm(FormEstudio, Me)
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Disables the same six buttons as actualizaBotonesEstudio does with no loaded study, but
    ''' leaves estudioCargado untouched.
    ''' </summary>
    Private Sub sinEstudioSeleccionado()
        BotonVerEstudio.Enabled = False
        BotonPDF.Enabled = False
        BotonImprimir.Enabled = False
        BotonVerPaciente.Enabled = False
        BotonMasEstudios.Enabled = False
        BotonEliminar.Enabled = False
    End Sub

End Class
