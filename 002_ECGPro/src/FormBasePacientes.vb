' Lets the user browse, search, create, edit and delete patient records, and optionally pick one
' to hand back to a calling form. ListBase holds the patients loaded by leePacientes, and
' selecting one fills ListElemento with that patient's columns through actualizaListElementos. New
' and Edit put a working patient in globalpac and switch ListElemento into edit mode, where each
' column is changed through editaValorColumna. Guardar writes globalpac through agregaPaciente or
' editaPaciente, reloads the list and reselects by id, while Cancelar returns to view mode without
' saving. The shared fields backform, cancelform and pacienteSeleccionado link this screen to the
' forms that open it in selection mode.
Option Explicit On

Imports System.Threading.Thread
Imports database
Imports ownControls
Imports serieUSB

Public Class FormBasePacientes
    Inherits formPlus


    ''' <summary>
    ''' Form shown after a selection is confirmed; BotonSeleccionar_Click calls its PreparaForm, so
    ''' it has to be assigned before Seleccionar, F7, double-click or Enter can be used.
    ''' </summary>
    Public Shared backform As formPlus
    ''' <summary>
    ''' Form returned to by Volver (F1), which clears pacienteSeleccionado before navigating there.
    ''' </summary>
    Public Shared cancelform As formPlus
    ''' <summary>
    ''' Patient chosen in selection mode, shared by all instances; Guardar swaps in the reloaded
    ''' object when that patient is saved, and Eliminar clears it when that patient is deleted.
    ''' </summary>
    Public Shared pacienteSeleccionado As paciente

    ''' <summary>
    ''' Patient being created or edited: a fresh object for New, or the clone of the selected item
    ''' for Edit; Guardar treats id -1 as an insert.
    ''' </summary>
    Private globalpac As paciente
    ''' <summary>
    ''' True from the moment a record is opened by New or Edit until Guardar or Cancelar.
    ''' </summary>
    Private lockkeys As Boolean = False
    ''' <summary>
    ''' When True, the next PreparaForm reloads every patient from the database once and then clears
    ''' the flag.
    ''' </summary>
    Public readDatabase As Boolean = False

    Public Overrides Sub CargaForm()
        Text = My.Application.Info.AssemblyName.ToUpper
        skin = selectedColorSkin
        fitScreen()

        'pegado de imagenes de fondo
        TableFondo.BackgroundImage = My.Resources.bitmap_fondo_vet
        BotonPacientes.Image = My.Resources.boton_paciente_vet

        CargaFormulario(Me, 0)

        ShowInTaskbar = True          'que aparezca en el taskbar
        ' Disabled while this screen itself is the one being shown.
        BotonPacientes.Enabled = False
    End Sub

    ''' <summary>
    ''' Puts the form in view mode. With seleccionar True it disables Profesionales and Salir, shows
    ''' Seleccionar and preselects the previously chosen patient by id.
    ''' </summary>
    Public Sub PreparaForm(Optional seleccionar As Boolean = False)
        MyBase.PreparaForm()

        If readDatabase Then
            leePacientes(True, "*", "", "")
            readDatabase = False
        End If

        updateText(LabelParametro1, mainStrings.GetString("nombre_paciente"))
        updateText(LabelParametro2, mainStrings.GetString("apellido_propietario"))
        updateText(LabelParametro3, mainStrings.GetString("nombre_propietario"))

        ' Clears the detail list and the selection so values from an earlier visit are not shown.
        ListElemento.DataSource = Nothing
        ListBase.SelectedIndex = -1

        BotonGuardar.Enabled = False
        BotonCancelar.Enabled = False

        If ListBase.DataSource Is Nothing Then
            BotonNuevo.Enabled = False
            BotonEditar.Enabled = False
            BotonEliminar.Enabled = False
        Else
            BotonNuevo.Enabled = True

            If ListBase.Items.Count > 0 Then
                BotonEditar.Enabled = True
                BotonEliminar.Enabled = True
            Else
                BotonEditar.Enabled = False
                BotonEliminar.Enabled = False
            End If
        End If


        If seleccionar = True Then
            BotonProfesionales.Enabled = False
            BotonSalir.Enabled = False
            BotonSeleccionar.Visible = True

            If pacienteSeleccionado IsNot Nothing Then
                ' Only ids above -1 are looked up, since -1 marks a patient that was never saved.
                If pacienteSeleccionado.id > -1 Then
                    IDSeleccionado_set(ListBase, pacienteSeleccionado.id)
                End If
            End If
        Else
            BotonProfesionales.Enabled = True
            BotonSalir.Enabled = True
            BotonSeleccionar.Visible = False
        End If

        ' Ends by the same path as Cancelar, which rebuilds the detail list from the current
        ' selection and leaves New, Edit and Delete enabled.
        BotonCancelar_Click()
    End Sub

    Private Sub FormBasePacientes_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        restaurar(Me)
    End Sub

    ''' <summary>
    ''' Leaves edit mode without saving: the detail list is rebuilt from the selected list item, so
    ''' changes held only in globalpac are dropped. LockWindowUpdate with the window handle freezes
    ''' redrawing and LockWindowUpdate(0) releases it, so the buttons and list change in one
    ''' repaint.
    ''' </summary>
    Private Sub BotonCancelar_Click() Handles BotonCancelar.Click, BotonCancelar.Click
        LockWindowUpdate(Handle.ToInt32)

        actualizaListElementos()
        BotonGuardar.Enabled = False
        BotonCancelar.Enabled = False
        BotonSeleccionar.Enabled = True
        BotonNuevo.Enabled = True
        BotonEditar.Enabled = True
        BotonEliminar.Enabled = True
        ListElemento.ShowSelect = False
        ListElemento.EditMode = False
        lockkeys = False

        LockWindowUpdate(0)
    End Sub

    ''' <summary>
    ''' Starts a new patient stamped with the current date and time, then walks every column in
    ''' order, prompting for each one. Read-only columns are skipped, and the walk stops at the
    ''' first cancel, leaving the form in edit mode with the remaining fields as they are.
    ''' </summary>
    Private Sub BotonNuevo_ButtonClick() Handles BotonNuevo.Click
        lockkeys = True

        If globalpac IsNot Nothing Then
            globalpac = Nothing
        End If

        globalpac = New paciente(mainDatabase)
        globalpac.fechaAlta = Now

        ListElemento.BeginUpdate()
        ListElemento.DataSource = globalpac.columns_get(False)
        ListElemento.EndUpdate()

        BotonGuardar.Enabled = True
        BotonCancelar.Enabled = True
        BotonSeleccionar.Enabled = False
        BotonNuevo.Enabled = False
        BotonEditar.Enabled = False
        BotonEliminar.Enabled = False

        ListElemento.ShowSelect = True
        ListElemento.EditMode = True
        ListElemento.Select()

        'comienza a editar los valores
        For Each elemento In ListElemento.Items.Cast(Of Object).ToArray
            If editaValorColumna(elemento, True) = respuestasEdicion.CANCELO Then
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the selected patient for editing without prompting; the user changes fields one at a
    ''' time through the ListElemento.Editar event.
    ''' </summary>
    Private Sub BotonEditar_ButtonClick() Handles BotonEditar.Click
        If ListBase.SelectedIndex < 0 Then
            BotonEditar.Enabled = False
            BotonEliminar.Enabled = False
            Exit Sub
        End If
        lockkeys = True

        If globalpac IsNot Nothing Then
            globalpac = Nothing
        End If

        globalpac = DirectCast(ListBase.SelectedItem, paciente).clone

        ListElemento.BeginUpdate()
        ListElemento.DataSource = globalpac.columns_get(False)
        ListElemento.EndUpdate()

        BotonGuardar.Enabled = True
        BotonCancelar.Enabled = True
        BotonSeleccionar.Enabled = False
        BotonNuevo.Enabled = False
        BotonEditar.Enabled = False
        BotonEliminar.Enabled = False

        ListElemento.ShowSelect = True
        ListElemento.EditMode = True
        ListElemento.Select()
    End Sub

    ''' <summary>
    ''' Saves globalpac: id -1 inserts it and adds a clinical history entry for the new id with the
    ''' current date, and any other id updates the existing row. The list is then reloaded and the
    ''' saved patient reselected.
    ''' </summary>
    Private Sub BotonGuardar_ButtonClick() Handles BotonGuardar.Click
        Dim newID As Long

        LockWindowUpdate(Handle.ToInt32)

        ListElemento.BeginUpdate()
        ListBase.BeginUpdate()

        'si el id es nuevo se agrega, sino se edita el valor
        If globalpac.id = -1 Then
            newID = agregaPaciente(globalpac)

            Dim historia = New historiaClinica(mainDatabase)
            historia.idPaciente = newID
            historia.fecha = Now
            historia.texto = mainStrings.GetString("paciente_agregado_db")
            agregaHistoria(historia)
        Else
            editaPaciente(globalpac)
        End If

        'recarga la lista
        leePacientes(True, "*", "", "")

        ListBase.EndUpdate()
        ListElemento.EndUpdate()

        ' Reselects the saved patient by id in the freshly loaded list.
        IDSeleccionado_set(ListBase, globalpac.id)

        ' If the saved patient is the one chosen for selection, the reloaded list object replaces
        ' it so the calling form sees the new values.
        If pacienteSeleccionado IsNot Nothing Then
            If pacienteSeleccionado.id = ListBase.SelectedItem.id Then
                pacienteSeleccionado = DirectCast(ListBase.SelectedItem, paciente)
            End If
        End If

        BotonGuardar.Enabled = False
        BotonCancelar.Enabled = False
        BotonSeleccionar.Enabled = True
        BotonNuevo.Enabled = True
        BotonEditar.Enabled = True
        BotonEliminar.Enabled = True
        ListElemento.ShowSelect = False
        ListElemento.EditMode = False
        lockkeys = False

        LockWindowUpdate(0)
    End Sub

    ''' <summary>
    ''' Deletes the selected patient after a Yes/No confirmation and reloads the whole list; nothing
    ''' happens without a selection or on No.
    ''' </summary>
    Private Sub BotonEliminar_ButtonClick() Handles BotonEliminar.Click
        If ListBase.SelectedIndex < 0 Then
            BotonEditar.Enabled = False
            BotonEliminar.Enabled = False
            Exit Sub
        End If

        If vbYes = MsgBox(mainStrings.GetString("aviso_borra_paciente") + vbCrLf + mainStrings.GetString("confirma_borrar"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, mainStrings.GetString("atencion").ToUpper) Then
            Dim p As paciente

            LockWindowUpdate(Handle.ToInt32)
            ListElemento.BeginUpdate()
            ListBase.BeginUpdate()

            ' The shared selection is cleared before deleting so no caller is left holding the
            ' removed patient.
            If pacienteSeleccionado IsNot Nothing Then
                If pacienteSeleccionado.id = ListBase.SelectedItem.id Then
                    pacienteSeleccionado = Nothing
                End If
            End If

            p = ListBase.SelectedItem
            eliminaPaciente(p)

            'refresca la lista
            leePacientes(True, "*", "", "")

            ListBase.EndUpdate()
            ListElemento.EndUpdate()

            LockWindowUpdate(0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the professionals screen in normal mode with its first entry selected when it has any.
    ''' </summary>
    Private Sub BotonProfesionales_Click() Handles BotonProfesionales.Click
        FormBaseProf.PreparaForm(False)
        If FormBaseProf.ListBase.Items.Count > 0 Then
            FormBaseProf.ListBase.SelectedIndex = 0
        End If
        MuestraForm(FormBaseProf, Me)
    End Sub

    ''' <summary>
    ''' Function-key shortcuts: F1 Volver, F3 Profesionales, F7 Seleccionar and F9 Salir, each
    ''' acting only when its button is both enabled and visible; other F keys do nothing, and no key
    ''' acts while Opacity is 0.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Opacity = 0 Then Exit Sub


        Select Case e.KeyCode
            Case Keys.F1
                If BotonVolver.Enabled = True And BotonVolver.Visible = True Then
                    BotonVolver_Click()
                End If
            Case Keys.F2
            Case Keys.F3
                If BotonProfesionales.Enabled = True And BotonProfesionales.Visible = True Then
                    BotonProfesionales_Click()
                End If
            Case Keys.F4
            Case Keys.F5
            Case Keys.F6
            Case Keys.F7
                If BotonSeleccionar.Enabled = True And BotonSeleccionar.Visible = True Then
                    BotonSeleccionar_Click()
                End If
            Case Keys.F8
            Case Keys.F9
                If BotonSalir.Enabled = True And BotonSalir.Visible = True Then
                    BotonSalir_Click()
                End If
        End Select
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing the window asks salirDelPrograma; a False result cancels the close.
        e.Cancel = Not salirDelPrograma()
    End Sub

    Private Sub BotonVolver_Click() Handles BotonVolver.Click
        pacienteSeleccionado = Nothing
        cancelform.PreparaForm()
        MuestraForm(cancelform, Me)
    End Sub

    ''' <summary>
    ''' Stores the selected patient only when there is a selection, otherwise keeps whatever
    ''' pacienteSeleccionado already held, then goes to backform.
    ''' </summary>
    Private Sub BotonSeleccionar_Click() Handles BotonSeleccionar.Click
        If ListBase.SelectedIndex > -1 Then
            pacienteSeleccionado = ListBase.SelectedItem
        End If

        backform.PreparaForm()
        MuestraForm(backform, Me)
    End Sub

    Private Sub BotonSalir_Click() Handles BotonSalir.Click
        If vbYes = MsgBox(mainStrings.GetString("confirma_salir"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, mainStrings.GetString("salir_programa").ToUpper) Then
            EndProgram()
        End If
    End Sub

    ''' <summary>
    ''' Shows the selected patient's columns in the detail list and enables Edit and Delete only
    ''' when a patient is selected.
    ''' </summary>
    Public Sub actualizaListElementos()
        LockWindowUpdate(Handle.ToInt32)

        ListElemento.BeginUpdate()

        ListElemento.DataSource = Nothing

        If ListBase.SelectedItem IsNot Nothing Then
            ListElemento.DataSource = DirectCast(ListBase.SelectedItem, paciente).columns_get(False)

            'activa-desactiva botones
            BotonEliminar.Enabled = True
            BotonEditar.Enabled = True
        Else
            'activa-desactiva botones
            BotonEliminar.Enabled = False
            BotonEditar.Enabled = False
        End If

        ListElemento.EndUpdate()

        LockWindowUpdate(0)
    End Sub

    ''' <summary>
    ''' Double-clicking a patient counts as Seleccionar, but only in selection mode, where that
    ''' button is visible.
    ''' </summary>
    Private Sub ListBase_DoubleClick(sender As Object, e As EventArgs) Handles ListBase.DoubleClick
        If BotonSeleccionar.Visible = True Then
            BotonSeleccionar_Click()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the list also counts as Seleccionar in selection mode.
    ''' </summary>
    Private Sub ListBase_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBase.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            If BotonSeleccionar.Visible = True Then
                BotonSeleccionar_Click()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moving to another patient while editing first discards the edit, then shows the new
    ''' patient's columns.
    ''' </summary>
    Private Sub ListBase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBase.SelectedIndexChanged
        If ListElemento.EditMode = True Then
            BotonCancelar_Click()
        End If

        actualizaListElementos()
    End Sub

    ''' <summary>
    ''' Single-field edit from the detail list; read-only columns show an information message here
    ''' because skipReadOnlyColumns is False.
    ''' </summary>
    Private Sub ListElemento_Editar(ByRef objeto As Object) Handles ListElemento.Editar
        Dim response As respuestasEdicion

        response = editaValorColumna(objeto, False)
    End Sub

    ''' <summary>
    ''' Prompts for one column of globalpac and writes the answer back, returning ACEPTO, CANCELO or
    ''' SKIP. Dates use a calendar, columns with a value list use a combo and all others a text
    ''' input.
    ''' </summary>
    Public Function editaValorColumna(ByRef objeto As Object, skipReadOnlyColumns As Boolean) As respuestasEdicion
        Dim resultado As Object = Nothing    'el resultado del inputbox/combo correspondiente
        Dim response As respuestasEdicion = respuestasEdicion.ACEPTO
        Dim pAux As paciente = globalpac
        Dim col = DirectCast(objeto, database.column).Editar

        'verifica si es columna de lectura, si lo es no se edita
        If DirectCast(objeto, database.column).soloLectura Then
            If col.nombre.ToUpper = "EDAD" Then
                If globalpac.fechaNacimiento = Date.MinValue Then
                    col.titulo = mainStrings.GetString("ingreseEdadAños")
                    GoTo esEdit
                End If
            End If

            ' During the New walk read-only columns are skipped silently; a single edit shows a
            ' message and counts as accepted.
            If skipReadOnlyColumns = False Then
                MsgBox(mainStrings.GetString("propiedad_calculada"), MsgBoxStyle.OkOnly, mainStrings.GetString("informacion").ToUpper)
                Return respuestasEdicion.ACEPTO
            Else
                Return respuestasEdicion.SKIP
            End If
        End If


esEdit:
        'segun el tipo haz el inputbox/combo correpondiente
        Select Case col.tipo
            Case database.enums.datatypes.H_DATE, database.enums.datatypes.DATE_CUS
                Dim newFecha As DateTime = calendario(col.valor, mainStrings.GetString(col.titulo).ToUpper)

                ' A calendar result of Date.MinValue counts as cancel, except for FECHANACIMIENTO,
                ' which returns SKIP so the New walk goes on to the next column.
                If newFecha = Date.MinValue Then
                    resultado = Nothing
                    response = respuestasEdicion.CANCELO
                    If col.nombre.ToUpper = "FECHANACIMIENTO" Then
                        response = respuestasEdicion.SKIP
                    End If
                Else
                    resultado = newFecha
                End If
            Case Else
                ' Columns without a value list get a free-text input using the column's multiline
                ' and case settings.
                If col.valueList.Count < 1 Then
                    'inputbox
                    resultado = MiInputBox(mainStrings.GetString(col.titulo).ToUpper, col.valor, col.multilinea, col.upper, col.lower, False)
                    If FormInput.estado_msg.respuesta = MsgBoxResult.Cancel Then
                        response = respuestasEdicion.CANCELO
                    End If

                    If response = respuestasEdicion.ACEPTO Then
                        ' An entered age is turned into a birth date counted back from today in
                        ' months: age 3 gives 36 months back and 2.5 gives 30, and the age itself
                        ' is stored as a Single.
                        If col.nombre.ToUpper = "EDAD" Then
                            resultado = stringToSingle(resultado)
                            globalpac.fechaNacimiento = Today.AddMonths(-Val(resultado) * 12)
                        End If
                    End If
                Else
                    'combo box
                    resultado = MiCombo(col.valueList.ToArray, col.valueList(col.valor), mainStrings.GetString(col.titulo).ToUpper, True)
                    If FormCombo.estado_combo.respuesta = MsgBoxResult.Cancel Then
                        response = respuestasEdicion.CANCELO
                    End If
                End If
        End Select

        'actualiza el valor si se cambio
        If response = respuestasEdicion.ACEPTO Then
            If resultado IsNot Nothing Then
                If Not resultado.Equals(col.valor) Then
                    ListElemento.BeginUpdate()
                    Dim pos As UInt16 = ListElemento.SelectedIndex
                    pAux.set_column_value(col.nombre, resultado)
                    ListElemento.DataSource = pAux.columns_get(False)
                    ListElemento.SelectedIndex = pos
                    ListElemento.EndUpdate()
                End If
            Else
                'actualiza el valor si se cambio
                If col.valor IsNot Nothing Then
                    ListElemento.BeginUpdate()
                    Dim pos As UInt16 = ListElemento.SelectedIndex
                    pAux.set_column_value(col.nombre, resultado)
                    ListElemento.DataSource = pAux.columns_get(False)
                    ListElemento.SelectedIndex = pos
                    ListElemento.EndUpdate()
                End If
            End If
        End If
        pAux = Nothing

        Return response
    End Function

    ''' <summary>
    ''' Builds a filter from the three search boxes, each as a LIKE '%text%' clause joined with AND
    ''' and with single quotes doubled, so O'Neil in the second box gives (propietarioApellido LIKE
    ''' '%O''Neil%'). With all boxes empty the filter is empty and leePacientes gets the same empty
    ''' filter that the full reloads use.
    ''' </summary>
    Private Sub BotonSearch_Click() Handles BotonSearch.Click
        Dim filter As String = ""

        If Not Trim(TextParametro1.Text).Equals("") Then
            If Trim(filter).Equals("") Then
                filter = "(nombre LIKE '%" + Replace(Trim(TextParametro1.Text), "'", "''") + "%')"
            Else
                filter = filter + "AND " + "(nombre LIKE '%" + Replace(Trim(TextParametro1.Text), "'", "''") + "%')"
            End If
        End If

        If Not Trim(TextParametro2.Text).Equals("") Then
            If Trim(filter).Equals("") Then
                filter = "(propietarioApellido LIKE '%" + Replace(Trim(TextParametro2.Text), "'", "''") + "%')"
            Else
                filter = filter + "AND " + "(propietarioApellido LIKE '%" + Replace(Trim(TextParametro2.Text), "'", "''") + "%')"
            End If
        End If

        If Not Trim(TextParametro3.Text).Equals("") Then
            If Trim(filter).Equals("") Then
                filter = "(propietarioNombre LIKE '%" + Replace(Trim(TextParametro3.Text), "'", "''") + "%')"
            Else
                filter = filter + "AND " + "(propietarioNombre LIKE '%" + Replace(Trim(TextParametro3.Text), "'", "''") + "%')"
            End If
        End If

        leePacientes(True, "*", filter, "")
    End Sub

    ''' <summary>
    ''' Enter runs the search and keeps focus in the box so the user can refine the text.
    ''' </summary>
    Private Sub TextParametro1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextParametro1.KeyDown
        If e.KeyCode = Keys.Return Then
            BotonSearch_Click()
            TextParametro1.Focus()
            TextParametro1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character handled so the text box does not process it after the search has
    ''' run.
    ''' </summary>
    Private Sub TextParametro1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextParametro1.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-search behaviour for the owner surname box.
    ''' </summary>
    Private Sub TextParametro2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextParametro2.KeyDown
        If e.KeyCode = Keys.Return Then
            BotonSearch_Click()
            TextParametro2.Focus()
            TextParametro2.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character handled, as for the first box.
    ''' </summary>
    Private Sub TextParametro2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextParametro2.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-search behaviour for the owner first-name box.
    ''' </summary>
    Private Sub TextParametro3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextParametro3.KeyDown
        If e.KeyCode = Keys.Return Then
            BotonSearch_Click()
            TextParametro3.Focus()
            TextParametro3.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character handled, as for the other boxes.
    ''' </summary>
    Private Sub TextParametro3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextParametro3.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
        End If
    End Sub
End Class
