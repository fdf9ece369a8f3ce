' Lets the user prepare a new study: pick a patient and a professional, fill three questionnaire
' lists (antecedents, current treatment, patient data) from an options list, and type the reasons,
' then save the study or start recording it. All state lives on the shared nuevoEstudio object and
' on the selection fields of FormBasePacientes and FormBaseProf. PreparaForm takes any pending
' picker selection, clears it, and rebuilds every control from nuevoEstudio. saveEstudio reverses
' that: it turns the list items back into XML strings and inserts or updates the record, depending
' on whether the id is still -1.
Imports ownControls

Public Class FormNuevoEstudio
    Inherits formPlus

    ''' <summary>
    ''' Same steps as the parameterless CargaForm, except that the caller chooses the opacity value
    ''' passed to CargaFormulario instead of 0.
    ''' </summary>
    Public Overloads Sub CargaForm(ByVal opacityWhenEnding As Double)

        Me.Text = My.Application.Info.AssemblyName.ToUpper

        Me.skin = modColores.selectedColorSkin
        Me.fitScreen()

        Call CargaFormulario(Me, opacityWhenEnding)
        Me.ShowInTaskbar = True

    End Sub
    Public Overrides Sub CargaForm()
        Me.Text = My.Application.Info.AssemblyName.ToUpper

        Me.skin = modColores.selectedColorSkin
        Me.fitScreen()

        Call CargaFormulario(Me, 0)
        Me.ShowInTaskbar = True

    End Sub

    ''' <summary>
    ''' Safe to call repeatedly: each call rebuilds labels, lists and button states from
    ''' nuevoEstudio, and BotonBorraProfesional_Click relies on this to refresh the form.
    ''' </summary>
    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()
        ' A selection left by the patient picker is moved into the study and then cleared, so a
        ' later call does not apply it again. With no pending selection the study keeps its
        ' current patient.
        If Not IsNothing(FormBasePacientes.pacienteSeleccionado) Then
            nuevoEstudio.paciente = Nothing
            nuevoEstudio.paciente = FormBasePacientes.pacienteSeleccionado
            FormBasePacientes.pacienteSeleccionado = Nothing
        End If
        If Not IsNothing(FormBaseProf.profesionalSeleccionado) Then
            nuevoEstudio.profesional = Nothing
            nuevoEstudio.profesional = FormBaseProf.profesionalSeleccionado
            FormBaseProf.profesionalSeleccionado = Nothing
        End If

        ' Saving is allowed only when there is a patient and its id is not -1; -1 is the id
        ' treated here as "no patient".
        If IsNothing(nuevoEstudio.paciente) Then
            BotonGuardar.Enabled = False
        Else
            If nuevoEstudio.paciente.id = -1 Then
                BotonGuardar.Enabled = False
            Else
                BotonGuardar.Enabled = True
            End If
        End If
        ' idPaciente is kept in step with the paciente object, falling back to -1 when there is
        ' none, so the saved record matches what the labels show.
        nuevoEstudio.idPaciente = If(IsNothing(nuevoEstudio.paciente), -1, nuevoEstudio.paciente.id)
        actualizaListPaciente()

        ' A missing professional is replaced by a new profesional on the main database. This keeps
        ' the later .id and .ToString calls off Nothing, and idProfesional takes that object's id.
        If IsNothing(nuevoEstudio.profesional) Then nuevoEstudio.profesional = New profesional(modDatabase.mainDatabase)
        nuevoEstudio.idProfesional = nuevoEstudio.profesional.id
        updateText(LabelPaciente, If(IsNothing(nuevoEstudio.paciente), "", nuevoEstudio.paciente.FullName))

        updateText(LabelProfesional1, nuevoEstudio.profesional.ToString)

        ' All three item buttons start disabled; the lists' SelectedIndexChanged handlers enable
        ' them once something is selected.
        BotonEditaItem.Enabled = False
        BotonAgregaItem.Enabled = False
        BotonBorraItem.Enabled = False
        updateText(TabPageOpciones, mainStrings.GetString("opciones").ToUpper)

        updateText(TabMedicacion, mainStrings.GetString("tratamiento_actual").ToUpper)
        updateText(TabAntecedentes, mainStrings.GetString("antecedentes").ToUpper)
        updateText(TabPaciente, mainStrings.GetString("paciente").ToUpper)

        ' Each list is rebuilt from the XML string stored on the study via xmlToArray. saveEstudio
        ' writes it back with arrayToXml, so the two formats must stay in step.
        With ListAntecedentes.Items
            .Clear()
            .AddRange(objeto_exclusivo.xmlToArray(nuevoEstudio.antecedentes))
        End With
        With ListMedicacion.Items
            .Clear()
            .AddRange(objeto_exclusivo.xmlToArray(nuevoEstudio.medicacion))
        End With
        With ListDatosPaciente.Items
            .Clear()
            .AddRange(objeto_exclusivo.xmlToArray(nuevoEstudio.datosPaciente))
        End With

        ' If the first tab is already selected, setting SelectedIndex to 0 raises no
        ' SelectedIndexChanged. The title and options are therefore filled here with the same
        ' steps as that handler.
        TabCuestionario.SelectedIndex = 0
        updateText(LabelTitulo2, TabCuestionario.SelectedTab.Text)

        If TabCuestionario.SelectedTab Is TabAntecedentes Then preparaOpcionesCuestionario(LabelTitulo2.Text, ListOpciones, ListAntecedentes)
        If TabCuestionario.SelectedTab Is TabMedicacion Then preparaOpcionesCuestionario(LabelTitulo2.Text, ListOpciones, ListMedicacion)
        If TabCuestionario.SelectedTab Is TabPaciente Then preparaOpcionesCuestionario(LabelTitulo2.Text, ListOpciones, ListDatosPaciente)

        ' The history list is loaded for the current patient's id, or for -1 when there is no
        ' patient.
        Call modDatabase.cargaHistoriaPaciente(If(IsNothing(nuevoEstudio.paciente), -1, nuevoEstudio.paciente.id), ListHistoria)

        TextMotivos.Text = nuevoEstudio.motivos

        ListAntecedentes.Focus()
    End Sub

    Private Sub FormAcercaDe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call modPantalla.restaurar(Me)
    End Sub

    ''' <summary>
    ''' Keys are ignored while the form is fully transparent. Each shortcut only fires when its
    ''' button is both enabled and visible, so F1, F2, F3 and F9 obey the same rules as the buttons.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (Me.Opacity = 0) Then Exit Sub
        Select Case e.KeyCode
            Case Keys.F1

                If BotonVolver.Enabled And BotonVolver.Visible Then BotonVolver_Click()

            Case Keys.F2

                If BotonGuardar.Enabled And BotonGuardar.Visible Then BotonGuardar_Click()

            Case Keys.F3

                If BotonComenzar.Enabled And BotonComenzar.Visible Then BotonComenzar_Click()

            Case Keys.F9

                If BotonSalir.Enabled And BotonSalir.Visible Then BotonSalir_Click()

            Case Else

        End Select
    End Sub
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing goes ahead only when modMain.salirDelPrograma returns True; otherwise the close
        ' is cancelled.
        e.Cancel = Not modMain.salirDelPrograma()
    End Sub


    Private Sub BotonVolver_Click() Handles BotonVolver.Click

        ' The study in progress is dropped before returning to the main form, which is prepared
        ' before it is shown.
        nuevoEstudio = Nothing
        FormPrincipal.PreparaForm()

        MuestraForm(FormPrincipal, Me)

    End Sub


    Private Sub BotonGuardar_Click() Handles BotonGuardar.Click
        saveEstudio()

        ' After saving, the professional's id is stored under "lastProfessionalId", or "-1" when
        ' the study has no professional.
        If IsNothing(nuevoEstudio.profesional) Then
            modDatabase.guardaConfiguracion("lastProfessionalId", "-1")
        Else
            modDatabase.guardaConfiguracion("lastProfessionalId", nuevoEstudio.profesional.id.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Each save stamps the current time and resets the state to NO_REALIZADO, then copies the
    ''' reasons text and the three lists from the controls into the study.
    ''' </summary>
    Private Sub saveEstudio()
        With nuevoEstudio
            .hora = Now
            .estadoEstudio = estudio.ESTADOS_ESTUDIO.NO_REALIZADO
            .motivos = TextMotivos.Text
            ' The LINQ query casts every list item to objeto_exclusivo; an item of any other type
            ' would raise an InvalidCastException.
            .antecedentes = objeto_exclusivo.arrayToXml((From item As objeto_exclusivo In ListAntecedentes.Items Select item).ToArray)
            .medicacion = objeto_exclusivo.arrayToXml((From item As objeto_exclusivo In ListMedicacion.Items Select item).ToArray)
            .datosPaciente = objeto_exclusivo.arrayToXml((From item As objeto_exclusivo In ListDatosPaciente.Items Select item).ToArray)

            ' An id of -1 marks a study not yet in the database. The id returned by agregaEstudio
            ' is stored, so the next save goes through editaEstudio instead of inserting again.
            If nuevoEstudio.id = -1 Then
                nuevoEstudio.id = modDatabase.agregaEstudio(nuevoEstudio)
            Else
                modDatabase.editaEstudio(nuevoEstudio)
            End If

            ' Flags FormPrincipal to read the database again after this change.
            FormPrincipal.readDatabase = True

        End With
    End Sub

    Private Sub BotonComenzar_Click() Handles BotonComenzar.Click
        ' Recording needs a real patient; an id of -1 stops here with an information message.
        If (nuevoEstudio.paciente.id = -1) Then
            MsgBox(mainStrings.GetString("debe_seleccionar_paciente"), MsgBoxStyle.Information, mainStrings.GetString("informacion").ToUpper)
            Exit Sub
        End If
        If IsNothing(nuevoEstudio.profesional) Then
            modDatabase.guardaConfiguracion("lastProfessionalId", "-1")
        Else
            modDatabase.guardaConfiguracion("lastProfessionalId", nuevoEstudio.profesional.id.ToString)
        End If
        ' ecg is cleared and the study saved first. resultados is set only after saveEstudio
        ' returns, so that text is not part of this save call.
        ecg.Clear()
        saveEstudio()
        nuevoEstudio.resultados = mainStrings.GetString("sin_resultados")

        ' The mode is set before PreparaForm so that FormEstudio prepares itself for a normal
        ' study.
        FormEstudio.modoEstudio = FormEstudio.modosEstudio.ESTUDIO_NORMAL
        FormEstudio.PreparaForm()

        MuestraForm(FormEstudio, Me)

    End Sub

    Private Sub BotonSalir_Click() Handles BotonSalir.Click
        ' The program ends only when the user answers Yes.
        If (MsgBox(mainStrings.GetString("confirma_salir"), vbYesNo + vbQuestion, mainStrings.GetString("salir_programa").ToUpper) = vbYes) Then
            modMain.EndProgram()
        End If
    End Sub

    Private Sub BotonPaciente_Click() Handles BotonPaciente.Click
        ' An empty DB_principal means there is no main database to browse, so an error is shown
        ' and the picker is not opened.
        If DB_principal = "" Then
            Dim res = MsgBox(mainStrings.GetString("cant_connect_main_db"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, mainStrings.GetString("_error").ToUpper)
            Exit Sub
        End If
        ' The picker gets this form as both its back and cancel form, and the current patient as
        ' its starting selection.
        FormBasePacientes.backform = Me
        FormBasePacientes.cancelform = Me
        FormBasePacientes.pacienteSeleccionado = nuevoEstudio.paciente
        FormBasePacientes.PreparaForm(True)
        ' The first row is selected only when the list has rows and none is selected yet.
        If FormBasePacientes.ListBase.Items.Count > 0 Then If FormBasePacientes.ListBase.SelectedIndex < 0 Then FormBasePacientes.ListBase.SelectedIndex = 0

        MuestraForm(FormBasePacientes, Me)

    End Sub

    ''' <summary>
    ''' The whole window's redraw is locked while the list is rebound, and LockWindowUpdate(0)
    ''' releases it. DataSource is set to Nothing first because Items.Clear is only allowed once the
    ''' list is unbound. With no patient, the list is left unbound.
    ''' </summary>
    Public Sub actualizaListPaciente()
        LockWindowUpdate(Me.Handle.ToInt32)
        With ListPaciente
            .BeginUpdate()
            .DataSource = Nothing
            If Not IsNothing(nuevoEstudio.paciente) Then
                If nuevoEstudio.paciente.id = -1 Then
                    .Items.Clear()
                Else
                    .DataSource = nuevoEstudio.paciente.columns_get(False)
                End If
            End If
            .EndUpdate()
        End With
        LockWindowUpdate(0)
    End Sub

    Private Sub BotonProfesional_Click(sender As Object, e As EventArgs) Handles BotonProfesional.Click
        ' Same flow as the patient picker, but for professionals.
        If DB_principal = "" Then
            Dim res = MsgBox(mainStrings.GetString("cant_connect_main_db"), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, mainStrings.GetString("_error").ToUpper)
            Exit Sub
        End If
        FormBaseProf.backform = Me
        FormBaseProf.cancelform = Me
        FormBaseProf.profesionalSeleccionado = nuevoEstudio.profesional
        FormBaseProf.PreparaForm(True)
        If FormBaseProf.ListBase.Items.Count > 0 Then If FormBaseProf.ListBase.SelectedIndex < 0 Then FormBaseProf.ListBase.SelectedIndex = 0
        MuestraForm(FormBaseProf, Me)

    End Sub

    Private Sub BotonBorraProfesional_Click(sender As Object, e As EventArgs) Handles BotonBorraProfesional.Click
        ' A blank profesional is stored both on the study and as the picker's pending selection,
        ' so the PreparaForm call below takes it up again and relabels the form.
        nuevoEstudio.profesional = New profesional(modDatabase.mainDatabase)
        FormBaseProf.profesionalSeleccionado = nuevoEstudio.profesional
        Me.PreparaForm()

    End Sub


    ''' <summary>
    ''' The title shows the tab text and the options list is reloaded for the new tab. All item
    ''' buttons are disabled because nothing is selected on the new tab yet.
    ''' </summary>
    Private Sub TabCuestionario_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCuestionario.SelectedIndexChanged
        updateText(LabelTitulo2, TabCuestionario.SelectedTab.Text)
        If TabCuestionario.SelectedTab Is TabAntecedentes Then preparaOpcionesCuestionario(LabelTitulo2.Text, ListOpciones, ListAntecedentes)
        If TabCuestionario.SelectedTab Is TabMedicacion Then preparaOpcionesCuestionario(LabelTitulo2.Text, ListOpciones, ListMedicacion)
        If TabCuestionario.SelectedTab Is TabPaciente Then preparaOpcionesCuestionario(LabelTitulo2.Text, ListOpciones, ListDatosPaciente)

        BotonEditaItem.Enabled = False
        BotonBorraItem.Enabled = False
        BotonAgregaItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Edit and delete track whether this list has a selection. The two handlers below do the same
    ''' for the other lists.
    ''' </summary>
    Private Sub ListAntecedentes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListAntecedentes.SelectedIndexChanged
        If ListAntecedentes.SelectedIndex > -1 Then
            BotonEditaItem.Enabled = True
            BotonBorraItem.Enabled = True
        Else
            BotonEditaItem.Enabled = False
            BotonBorraItem.Enabled = False
        End If
    End Sub

    Private Sub ListMedicacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListMedicacion.SelectedIndexChanged
        If ListMedicacion.SelectedIndex > -1 Then
            BotonEditaItem.Enabled = True
            BotonBorraItem.Enabled = True
        Else
            BotonEditaItem.Enabled = False
            BotonBorraItem.Enabled = False
        End If
    End Sub

    Private Sub ListDatosPaciente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListDatosPaciente.SelectedIndexChanged
        If ListDatosPaciente.SelectedIndex > -1 Then
            BotonEditaItem.Enabled = True
            BotonBorraItem.Enabled = True
        Else
            BotonEditaItem.Enabled = False
            BotonBorraItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Add is enabled only while an option is selected.
    ''' </summary>
    Private Sub ListOpciones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListOpciones.SelectedIndexChanged
        If ListOpciones.SelectedIndex > -1 Then
            BotonAgregaItem.Enabled = True
        Else
            BotonAgregaItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking any questionnaire list edits its selected item.
    ''' </summary>
    Private Sub ListAntecedentes_DoubleClick(sender As Object, e As EventArgs) Handles ListAntecedentes.DoubleClick
        BotonEditaItem_Click()
    End Sub

    Private Sub ListMedicacion_DoubleClick(sender As Object, e As EventArgs) Handles ListMedicacion.DoubleClick
        BotonEditaItem_Click()
    End Sub

    Private Sub ListDatosPaciente_DoubleClick(sender As Object, e As EventArgs) Handles ListDatosPaciente.DoubleClick
        BotonEditaItem_Click()
    End Sub

    ''' <summary>
    ''' The list is chosen from the selected tab. The prompt is prefilled with the item's current
    ''' value, or with "" when the value is Nothing. Unlike adding, a blank answer is stored rather
    ''' than cancelling. refrescar repaints the edited row.
    ''' </summary>
    Private Sub BotonEditaItem_Click() Handles BotonEditaItem.Click
        Dim listpainting As listboxPlus = Nothing
        If TabCuestionario.SelectedTab Is TabAntecedentes Then listpainting = ListAntecedentes
        If TabCuestionario.SelectedTab Is TabMedicacion Then listpainting = ListMedicacion
        If TabCuestionario.SelectedTab Is TabPaciente Then listpainting = ListDatosPaciente

        If Not IsNothing(listpainting) Then
            If listpainting.SelectedIndex > -1 Then
                ' The selected item is edited in place, so the change reaches the study only when
                ' saveEstudio serialises the list again.
                With CType(listpainting.SelectedItem, objeto_exclusivo)
                    If .value <> Nothing Then
                        Dim inp = MiInputBox(.name, .value, False, True, False, False)
                        .value = inp.Trim
                    Else
                        Dim inp = MiInputBox(.name, "", False, True, False, False)
                        .value = inp.Trim
                    End If
                    listpainting.refrescar()
                End With
            End If
        Else
            BotonEditaItem.Enabled = False
            BotonBorraItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter in the options list adds the selected option, just like a double-click.
    ''' </summary>
    Private Sub ListOpciones_KeyDown(sender As Object, e As KeyEventArgs) Handles ListOpciones.KeyDown
        If e.KeyCode = Keys.Enter Then
            BotonAgregaItem_Click()
        End If
    End Sub

    Private Sub ListOpciones_DoubleClick(sender As Object, e As EventArgs) Handles ListOpciones.DoubleClick
        BotonAgregaItem_Click()
    End Sub

    Private Sub BotonAgregaItem_Click() Handles BotonAgregaItem.Click
        If ListOpciones.SelectedIndex > -1 Then
            ' A clone is added so that later edits to the new item leave the option in
            ' ListOpciones unchanged.
            Dim itemToAdd = CType(CType(ListOpciones.SelectedItem, objeto_exclusivo).clone, objeto_exclusivo)
            ' Options flagged alwaysValue must carry a value. A blank or whitespace-only answer
            ' cancels the add.
            If itemToAdd.alwaysValue Then
                Dim inp = MiInputBox(itemToAdd.name, itemToAdd.value, False, True, False, False)
                If inp.Trim = "" Then Exit Sub
                itemToAdd.value = inp.Trim
            End If
            ' Each tab passes its own target list and its own option source from modCuestionario
            ' to addOption.
            If TabCuestionario.SelectedTab Is TabAntecedentes Then objeto_exclusivo.addOption(ListOpciones, ListAntecedentes, itemToAdd, modCuestionario.antecedentes)
            If TabCuestionario.SelectedTab Is TabMedicacion Then objeto_exclusivo.addOption(ListOpciones, ListMedicacion, itemToAdd, modCuestionario.medicacion)
            If TabCuestionario.SelectedTab Is TabPaciente Then objeto_exclusivo.addOption(ListOpciones, ListDatosPaciente, itemToAdd, modCuestionario.datos_paciente())
        Else
            BotonAgregaItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter edits the selected item and Delete removes it; the next two handlers do the same for
    ''' their lists.
    ''' </summary>
    Private Sub ListAntecedentes_KeyDown(sender As Object, e As KeyEventArgs) Handles ListAntecedentes.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter : BotonEditaItem_Click()
            Case Keys.Delete : BotonBorraItem_Click()
        End Select
    End Sub

    Private Sub ListMedicacion_KeyDown(sender As Object, e As KeyEventArgs) Handles ListMedicacion.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter : BotonEditaItem_Click()
            Case Keys.Delete : BotonBorraItem_Click()
        End Select
    End Sub

    Private Sub ListDatosPaciente_KeyDown(sender As Object, e As KeyEventArgs) Handles ListDatosPaciente.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter : BotonEditaItem_Click()
            Case Keys.Delete : BotonBorraItem_Click()
        End Select
    End Sub

    ''' <summary>
    ''' The target list and its option source from modCuestionario are picked from the selected tab.
    ''' With no matching tab, both stay Nothing and the buttons are disabled.
    ''' </summary>
    Private Sub BotonBorraItem_Click() Handles BotonBorraItem.Click
        Dim listpainting As listboxPlus = Nothing
        Dim optionsList As List(Of objeto_exclusivo) = Nothing
        If TabCuestionario.SelectedTab Is TabAntecedentes Then
            listpainting = ListAntecedentes
            optionsList = modCuestionario.antecedentes
        ElseIf TabCuestionario.SelectedTab Is TabMedicacion Then
            listpainting = ListMedicacion
            optionsList = modCuestionario.medicacion
        ElseIf TabCuestionario.SelectedTab Is TabPaciente Then
            listpainting = ListDatosPaciente
            optionsList = modCuestionario.datos_paciente
        Else
            BotonEditaItem.Enabled = False
            BotonBorraItem.Enabled = False
        End If

        If Not IsNothing(listpainting) Then
            With listpainting
                ' The index is read before removal so the selection can stay near the removed row.
                Dim selectedIndex = .SelectedIndex
                If selectedIndex > -1 Then .Items.Remove(.SelectedItem)

                ' ListOpciones is reloaded after each removal from this list and its option
                ' source.
                objeto_exclusivo.loadOptions(ListOpciones, listpainting, optionsList)

                ' The old index is kept if it still exists, otherwise the last row is selected.
                ' For example, removing index 2 from three items leaves two, and since 2 is not
                ' below 2, index 1 is selected. An emptied list disables the item buttons instead.
                If .Items.Count > 0 Then
                    If selectedIndex < .Items.Count Then
                        .SelectedIndex = selectedIndex
                    Else
                        .SelectedIndex = .Items.Count - 1
                    End If
                Else
                    BotonEditaItem.Enabled = False
                    BotonBorraItem.Enabled = False
                End If
            End With
        End If

    End Sub

End Class
