' Lists the professional records, shows the columns of the selected one, and creates, edits and
' deletes them through modDatabase; the same screen also works as a picker when PreparaForm(True)
' is used. ListBase holds the loaded records and actualizaListElementos fills ListElemento with
' the selected record's columns. Nuevo and Editar put a working record in globalprof, each column
' change goes through editaValorColumna into it, and Guardar writes it back and reloads the list.
' The shared fields backform, cancelform and profesionalSeleccionado carry the pick between forms,
' so backform and cancelform must be set before Seleccionar or Volver is used.
Imports ownControls.enumerations
Imports ownControls.skin
Imports database.enums
Imports ownControls
Imports database
Imports system.ComponentModel
Public Class FormBaseProf
    Inherits formPlus
    ''' <summary>
    ''' Record being created or edited. editaValorColumna writes into it and BotonGuardar_Click
    ''' saves it; an id of -1 makes the save an insert instead of an update.
    ''' </summary>
    Private globalprof As profesional
    ''' <summary>
    ''' True from Nuevo/Editar until Guardar or Cancelar ends the edit.
    ''' </summary>
    Private lockkeys As Boolean = False

    ''' <summary>
    ''' Form shown after a professional is picked with Seleccionar.
    ''' </summary>
    Public Shared backform As formPlus
    ''' <summary>
    ''' Form shown when Volver leaves selection mode without a pick.
    ''' </summary>
    Public Shared cancelform As formPlus
    ''' <summary>
    ''' Result of selection mode, shared across forms. PreparaForm uses it to preselect a row,
    ''' Guardar refreshes it and Eliminar clears it when its record changes.
    ''' </summary>
    Public Shared profesionalSeleccionado As profesional
    ''' <summary>
    ''' When True, the next PreparaForm reloads the list once and then resets the flag.
    ''' </summary>
    Public readDatabase As Boolean = False

    Public Overrides Sub CargaForm()
        Me.Text = My.Application.Info.AssemblyName.ToUpper
        Me.skin = selectedColorSkin
        Me.fitScreen()

        Me.TableFondo.BackgroundImage = My.Resources.bitmap_fondo_vet
        Me.BotonPaciente.Image = My.Resources.boton_paciente_vet

        modMain.CargaFormulario(Me, 0)
        Me.ShowInTaskbar = True

        ' This screen's own navigation button stays disabled here.
        Me.BotonProfesionales.Enabled = False
    End Sub

    ''' <summary>
    ''' Resets the list and buttons before the form is shown; seleccionar=True switches to picker
    ''' mode, hiding Pacientes and Salir and showing Seleccionar.
    ''' </summary>
    Public Overloads Sub PreparaForm(Optional ByVal seleccionar As Boolean = False)
        Call MyBase.PreparaForm()

        If readDatabase = True Then
            Call leeProfesionales(True, "*", "", "")
            readDatabase = False
        End If

        Me.ListElemento.DataSource = Nothing
        Me.ListBase.SelectedIndex = -1
        Me.BotonGuardar.Enabled = False
        Me.BotonCancelar.Enabled = False


        ' With no data source nothing can be added or changed; with one, Editar and Eliminar also
        ' need at least one row.
        If Me.ListBase.DataSource Is Nothing Then
            Me.BotonNuevo.Enabled = False
            Me.BotonEditar.Enabled = False
            Me.BotonEliminar.Enabled = False
        Else
            Me.BotonNuevo.Enabled = True
            If Me.ListBase.Items.Count > 0 Then
                Me.BotonEditar.Enabled = True
                Me.BotonEliminar.Enabled = True
            Else
                Me.BotonEditar.Enabled = False
                Me.BotonEliminar.Enabled = False
            End If
        End If

        If seleccionar = True Then
            Me.BotonPaciente.Enabled = False
            Me.BotonSalir.Enabled = False
            Me.BotonSeleccionar.Visible = True
            ' Only ids above -1 are looked up, so a record that was never saved is not
            ' preselected.
            If Not profesionalSeleccionado Is Nothing Then
                If profesionalSeleccionado.id > -1 Then
                    IDSeleccionado_set(Me.ListBase, profesionalSeleccionado.id)
                End If
            End If
        Else
            Me.BotonPaciente.Enabled = True
            Me.BotonSalir.Enabled = True

            Me.BotonSeleccionar.Visible = False
        End If

        ' Ends any pending edit. BotonCancelar_Click finishes by enabling Nuevo, Editar and
        ' Eliminar whatever was set above, and Editar and Eliminar recheck the selection when
        ' clicked.
        Call Me.BotonCancelar_Click()
    End Sub

    Private Sub FormBaseProfesionales_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        restaurar(Me)
    End Sub

    ''' <summary>
    ''' Opens the patients screen in normal mode with its first row selected, if there is one.
    ''' </summary>
    Private Sub BotonPacientes_Click() Handles BotonPaciente.Click
        FormBasePacientes.PreparaForm(False)
        If FormBasePacientes.ListBase.Items.Count > 0 Then
            FormBasePacientes.ListBase.SelectedIndex = 0
        End If
        MuestraForm(FormBasePacientes, Me)
    End Sub

    ''' <summary>
    ''' Discards the edit by rebuilding the details from the list's selected item instead of
    ''' globalprof. Each LockWindowUpdate with the handle is paired with LockWindowUpdate(0), which
    ''' turns redrawing back on.
    ''' </summary>
    Private Sub BotonCancelar_Click() Handles BotonCancelar.Click, BotonCancelar.Click
        LockWindowUpdate(Me.Handle.ToInt32)
        Call Me.actualizaListElementos()
        Me.BotonGuardar.Enabled = False
        Me.BotonCancelar.Enabled = False
        Me.BotonNuevo.Enabled = True
        Me.BotonEditar.Enabled = True
        Me.BotonEliminar.Enabled = True
        Me.ListElemento.ShowSelect = False
        Me.ListElemento.EditMode = False
        Me.lockkeys = False
        LockWindowUpdate(0)
    End Sub

    ''' <summary>
    ''' Starts a new record bound to mainDatabase, shows its columns in edit mode and then prompts
    ''' for each column in turn. Read-only columns return SKIP, and the loop stops at the first
    ''' cancel. The record stays only in globalprof until Guardar.
    ''' </summary>
    Private Sub BotonNuevo_Click() Handles BotonNuevo.Click
        Me.lockkeys = True
        If Not Me.globalprof Is Nothing Then
            Me.globalprof = Nothing
        End If
        Me.globalprof = New profesional(mainDatabase)
        Me.ListElemento.BeginUpdate()
        Me.ListElemento.DataSource = Me.globalprof.columns_get(False)
        Me.ListElemento.EndUpdate()
        Me.BotonGuardar.Enabled = True
        Me.BotonCancelar.Enabled = True
        Me.BotonNuevo.Enabled = False
        Me.BotonEditar.Enabled = False
        Me.BotonEliminar.Enabled = False
        Me.ListElemento.ShowSelect = True
        Me.ListElemento.EditMode = True
        Me.ListElemento.Select()

        ' The items are copied to an array first because each accepted edit reassigns
        ' ListElemento.DataSource, which replaces the Items collection being walked.
        For Each objeto In Me.ListElemento.Items.Cast(Of Object).ToArray
            If editaValorColumna(objeto, True) = respuestasEdicion.CANCELO Then
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Edits the object returned by clone of the selected item, one column at a time through the
    ''' ListElemento.Editar event. With no selection it just disables Editar and Eliminar.
    ''' </summary>
    Private Sub BotonEditar_Click() Handles BotonEditar.Click
        If Me.ListBase.SelectedIndex < 0 Then
            Me.BotonEditar.Enabled = False
            Me.BotonEliminar.Enabled = False
            Exit Sub
        End If
        Me.lockkeys = True
        If Not Me.globalprof Is Nothing Then
            Me.globalprof = Nothing
        End If
        Me.globalprof = DirectCast(Me.ListBase.SelectedItem, profesional).clone
        Me.ListElemento.BeginUpdate()
        Me.ListElemento.DataSource = Me.globalprof.columns_get(False)
        Me.ListElemento.EndUpdate()
        Me.BotonGuardar.Enabled = True
        Me.BotonCancelar.Enabled = True
        Me.BotonNuevo.Enabled = False
        Me.BotonEditar.Enabled = False
        Me.BotonEliminar.Enabled = False
        Me.ListElemento.ShowSelect = True
        Me.ListElemento.EditMode = True
        Me.ListElemento.Select()
    End Sub

    ''' <summary>
    ''' Inserts when globalprof.id is -1 and updates otherwise. It then reloads the whole list and
    ''' selects the row whose id equals globalprof.id.
    ''' </summary>
    Private Sub BotonGuardar_Click() Handles BotonGuardar.Click, BotonGuardar.Click
        LockWindowUpdate(Me.Handle.ToInt32)
        Me.ListElemento.BeginUpdate()
        Me.ListBase.BeginUpdate()
        If Me.globalprof.id = -1 Then
            Call modDatabase.agregaProfesional(Me.globalprof)
        Else
            Call modDatabase.editaProfesional(Me.globalprof)
        End If
        Call leeProfesionales(True, "*", "", "")
        Me.ListBase.EndUpdate()
        Me.ListElemento.EndUpdate()
        Call IDSeleccionado_set(Me.ListBase, Me.globalprof.id)
        ' If the shared pick is this same record, it is replaced by the reloaded list item so the
        ' caller sees the saved values.
        If Not profesionalSeleccionado Is Nothing Then
            If profesionalSeleccionado.id = Me.ListBase.SelectedItem.id Then
                profesionalSeleccionado = Me.ListBase.SelectedItem
            End If
        End If
        Me.BotonGuardar.Enabled = False
        Me.BotonCancelar.Enabled = False
        Me.BotonNuevo.Enabled = True
        Me.BotonEditar.Enabled = True
        Me.BotonEliminar.Enabled = True
        Me.ListElemento.ShowSelect = False
        Me.ListElemento.EditMode = False
        Me.lockkeys = False
        LockWindowUpdate(0)
    End Sub

    ''' <summary>
    ''' Deletes the selected record after a localized Yes/No confirmation. The shared pick is
    ''' cleared first if it points to the record being removed.
    ''' </summary>
    Private Sub BotonEliminar_Click() Handles BotonEliminar.Click
        If Me.ListBase.SelectedIndex < 0 Then
            Me.BotonEditar.Enabled = False
            Me.BotonEliminar.Enabled = False
            Exit Sub
        End If

        If MsgBox(mainStrings.GetString("aviso_borra_prof") & ChrW(13) & ChrW(10) & mainStrings.GetString("confirma_borrar"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, mainStrings.GetString("atencion").ToUpper) = MsgBoxResult.Yes Then
            LockWindowUpdate(Me.Handle.ToInt32)
            Me.ListElemento.BeginUpdate()
            Me.ListBase.BeginUpdate()
            If Not profesionalSeleccionado Is Nothing Then
                If profesionalSeleccionado.id = Me.ListBase.SelectedItem.id Then
                    profesionalSeleccionado = Nothing
                End If
            End If
            Call modDatabase.eliminaProfesional(Me.ListBase.SelectedItem)
            Call leeProfesionales(True, "*", "", "")
            Me.ListBase.EndUpdate()
            Me.ListElemento.EndUpdate()
            LockWindowUpdate(0)
        End If
    End Sub

    ''' <summary>
    ''' Keys are ignored while the form is fully transparent. F1, F2 and F9 act only when their
    ''' button is both enabled and visible.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Me.Opacity = 0 Then
            Exit Sub
        End If

        Select Case e.KeyCode
            Case Keys.F1
                If Me.BotonVolver.Enabled = True And Me.BotonVolver.Visible = True Then
                    Call Me.BotonVolver_Click()
                End If
            Case Keys.F2
                If Me.BotonPaciente.Enabled = True And Me.BotonPaciente.Visible = True Then
                    Call Me.BotonPacientes_Click()
                End If
            Case Keys.F9
                If Me.BotonSalir.Enabled = True And Me.BotonSalir.Visible = True Then
                    Call Me.BotonSalir_Click()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Closing the window is cancelled unless salirDelPrograma returns True.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        e.Cancel = Not (salirDelPrograma())
    End Sub

    ''' <summary>
    ''' Leaves selection mode with no pick and goes back to cancelform.
    ''' </summary>
    Private Sub BotonVolver_Click() Handles BotonVolver.Click
        FormBaseProf.profesionalSeleccionado = Nothing
        Call FormBaseProf.cancelform.PreparaForm()
        MuestraForm(FormBaseProf.cancelform, Me)
    End Sub

    ''' <summary>
    ''' Keeps the earlier pick when no row is selected, then returns to backform.
    ''' </summary>
    Private Sub BotonSeleccionar_Click() Handles BotonSeleccionar.Click
        If Me.ListBase.SelectedIndex > -1 Then
            FormBaseProf.profesionalSeleccionado = Me.ListBase.SelectedItem
        End If
        Call FormBaseProf.backform.PreparaForm()
        MuestraForm(FormBaseProf.backform, Me)
    End Sub

    Private Sub BotonSalir_Click() Handles BotonSalir.Click
        If MsgBox(mainStrings.GetString("confirma_salir"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, mainStrings.GetString("salir_programa").ToUpper) = MsgBoxResult.Yes Then
            Call modMain.EndProgram()
        End If
    End Sub

    ''' <summary>
    ''' Clears the details before rebinding, so nothing stale shows when no row is selected. Editar
    ''' and Eliminar follow whether a row exists.
    ''' </summary>
    Public Sub actualizaListElementos()
        LockWindowUpdate(Me.Handle.ToInt32)

        Me.ListElemento.BeginUpdate()
        Me.ListElemento.DataSource = Nothing

        If Not Me.ListBase.SelectedItem Is Nothing Then
            Me.ListElemento.DataSource = DirectCast(Me.ListBase.SelectedItem, profesional).columns_get(False)
            Me.BotonEliminar.Enabled = True
            Me.BotonEditar.Enabled = True
        Else
            Me.BotonEliminar.Enabled = False
            Me.BotonEditar.Enabled = False
        End If
        Me.ListElemento.EndUpdate()

        LockWindowUpdate(0)

    End Sub

    ''' <summary>
    ''' Double-click and Enter count as Seleccionar only in picker mode.
    ''' </summary>
    Private Sub ListBase_DoubleClick(sender As Object, e As EventArgs) Handles ListBase.DoubleClick
        If Me.BotonSeleccionar.Visible Then Call BotonSeleccionar_Click()
    End Sub

    Private Sub ListBase_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBase.KeyPress
        If e.KeyChar = ChrW(13) Then
            If Me.BotonSeleccionar.Visible Then Call BotonSeleccionar_Click()
        End If
    End Sub

    ''' <summary>
    ''' Moving to another row during an edit ends the edit first, so the working record's columns
    ''' are not left showing against the new row.
    ''' </summary>
    Private Sub ListBase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBase.SelectedIndexChanged
        If Me.ListElemento.EditMode = True Then
            Call BotonCancelar_Click()
        End If

        Me.actualizaListElementos()
    End Sub

    ''' <summary>
    ''' Single-column edit started from the details list. A read-only column shows an information
    ''' message, and the returned answer is not used here.
    ''' </summary>
    Private Sub ListElemento_Editar(ByRef objeto As Object) Handles ListElemento.Editar
        Dim respuesta As modDatabase.respuestasEdicion

        respuesta = editaValorColumna(objeto, False)
    End Sub

    ''' <summary>
    ''' Edits one column of globalprof and returns ACEPTO, CANCELO, or SKIP (read-only column with
    ''' skipReadOnlyColumns). Date types use the calendar, columns with a non-empty valueList use a
    ''' combo, and all others use the input box. Cancel is read from the shared
    ''' estado_msg/estado_combo of FormInput/FormCombo after each dialog.
    ''' </summary>
    Public Function editaValorColumna(ByRef objeto As Object, skipReadOnlyColumns As Boolean) As respuestasEdicion
        Dim objetoRtn As respuestasEdicion = respuestasEdicion.ACEPTO
        Dim myProf As profesional = Me.globalprof

        Dim myColumn As database.column.str_edit = objeto.Editar

        If objeto.soloLectura = True Then
            If Not skipReadOnlyColumns Then
                MsgBox(mainStrings.GetString("propiedad_calculada"), MsgBoxStyle.Information, mainStrings.GetString("informacion").ToUpper)
                editaValorColumna = respuestasEdicion.ACEPTO
            Else
                editaValorColumna = respuestasEdicion.SKIP
            End If
            Exit Function
        End If

        Dim resultadoEdicion As Object
        Select Case myColumn.tipo
            Case database.enums.datatypes.withHour, database.enums.datatypes.datatime
                Dim day_edit As Date = modPantalla.calendario(CType(myColumn.valor, Date), mainStrings.GetString(myColumn.nombre).ToUpper)
                ' A calendar result equal to the default Date counts as a cancel.
                If day_edit = Nothing Then
                    resultadoEdicion = Nothing
                    objetoRtn = respuestasEdicion.CANCELO
                Else
                    resultadoEdicion = day_edit
                End If
            Case Else
                If myColumn.valueList Is Nothing Then
                    resultadoEdicion = modPantalla.MiInputBox(mainStrings.GetString(myColumn.nombre).ToUpper, myColumn.valor, myColumn.multilinea, myColumn.upper, myColumn.lower, False)
                    If FormInput.estado_msg.respuesta = MsgBoxResult.Cancel Then
                        objetoRtn = respuestasEdicion.CANCELO
                    End If
                Else
                    If myColumn.valueList.Count < 1 Then
                        resultadoEdicion = modPantalla.MiInputBox(mainStrings.GetString(myColumn.nombre).ToUpper, myColumn.valor, myColumn.multilinea, myColumn.upper, myColumn.lower, False)
                        If FormInput.estado_msg.respuesta = MsgBoxResult.Cancel Then
                            objetoRtn = respuestasEdicion.CANCELO
                        End If

                    Else
                        ' The stored value is an index into valueList, so a valor of 2 preselects
                        ' valueList(2).
                        resultadoEdicion = modPantalla.MiCombo(myColumn.valueList.ToArray, myColumn.valueList(CInt(myColumn.valor)), mainStrings.GetString(myColumn.nombre).ToUpper, True)
                        If FormCombo.estado_combo.respuesta = MsgBoxResult.Cancel Then
                            objetoRtn = respuestasEdicion.CANCELO
                        End If
                    End If
                End If
        End Select
        ' A value is written only when the edit was accepted and differs from the current one. A
        ' Nothing result is written only to clear a column that currently has a value.
        If objetoRtn = respuestasEdicion.ACEPTO Then
            If Not resultadoEdicion Is Nothing Then
                If Not resultadoEdicion.Equals(myColumn.valor) Then
                    Me.ListElemento.BeginUpdate()
                    ' The selected index is saved before rebinding and restored afterwards, so the
                    ' cursor stays on the edited column.
                    Dim myIndex As UInt16 = Me.ListElemento.SelectedIndex
                    myProf.set_column_value(myColumn.nombre, resultadoEdicion)
                    Me.ListElemento.DataSource = myProf.columns_get(False)
                    Me.ListElemento.SelectedIndex = myIndex
                    Me.ListElemento.EndUpdate()
                End If
            Else
                If Not myColumn.valor Is Nothing Then
                    Me.ListElemento.BeginUpdate()
                    Dim myIndex As UInt16 = Me.ListElemento.SelectedIndex
                    myProf.set_column_value(myColumn.nombre, resultadoEdicion)
                    Me.ListElemento.DataSource = myProf.columns_get(False)
                    Me.ListElemento.SelectedIndex = myIndex
                    Me.ListElemento.EndUpdate()
                End If
            End If
        End If

        myProf = Nothing

        editaValorColumna = objetoRtn
    End Function

    ''' <summary>
    ''' Builds the filter for leeProfesionales from surname, first name and document. Each box is
    ''' trimmed, its single quotes are doubled and it is wrapped in LIKE '%...%', with non-empty
    ''' parts joined by AND. For example, "ab" in box 1 and "12" in box 3 give "(apellido LIKE
    ''' '%ab%')AND (documento LIKE '%12%')". With all boxes empty the filter is "".
    ''' </summary>
    Private Sub BotonSearch_Click() Handles BotonSearch.Click
        Dim searchPars As String = ""
        If Not Trim$(Me.TextParametro1.Text).Equals("") Then
            If Trim$(searchPars).Equals("") Then
                searchPars = "(apellido LIKE '%" & Trim$(Me.TextParametro1.Text).Replace("'", "''") & "%')"
            Else
                searchPars = searchPars & "AND (apellido LIKE '%" & Trim$(Me.TextParametro1.Text).Replace("'", "''") & "%')"
            End If
        End If
        If Not Trim$(Me.TextParametro2.Text).Equals("") Then
            If Trim$(searchPars).Equals("") Then
                searchPars = "(nombre LIKE '%" & Trim$(Me.TextParametro2.Text).Replace("'", "''") & "%')"
            Else
                searchPars = searchPars & "AND (nombre LIKE '%" & Trim$(Me.TextParametro2.Text).Replace("'", "''") & "%')"
            End If
        End If
        If Not Trim$(Me.TextParametro3.Text).Equals("") Then
            If Trim$(searchPars).Equals("") Then
                searchPars = "(documento LIKE '%" & Trim$(Me.TextParametro3.Text).Replace("'", "''") & "%')"
            Else
                searchPars = searchPars & "AND (documento LIKE '%" & Trim$(Me.TextParametro3.Text).Replace("'", "''") & "%')"
            End If
        End If
        Call leeProfesionales(True, "*", searchPars, "")
    End Sub

    ''' <summary>
    ''' Enter runs the search and keeps focus in the box so another search can be typed.
    ''' </summary>
    Private Sub TextParametro1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextParametro1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.BotonSearch_Click()
            Me.TextParametro1.Focus()
            Me.TextParametro1.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Marks the Enter character as handled so the text box does not process it after the search
    ''' has already run.
    ''' </summary>
    Private Sub TextParametro1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextParametro1.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter behaviour as the first search box.
    ''' </summary>
    Private Sub TextParametro2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextParametro2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.BotonSearch_Click()
            Me.TextParametro2.Focus()
            Me.TextParametro2.Refresh()
        End If
    End Sub
    Private Sub TextParametro2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextParametro2.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter behaviour as the first search box.
    ''' </summary>
    Private Sub TextParametro3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextParametro3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.BotonSearch_Click()
            Me.TextParametro3.Focus()
            Me.TextParametro3.Refresh()
        End If
    End Sub
    Private Sub TextParametro3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextParametro3.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub
End Class
