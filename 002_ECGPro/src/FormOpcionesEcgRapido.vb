' Dialog for editing the shared quick-study patient record held in FormEstudio.datosEstudioRapido,
' one field at a time. PreparaForm may blank the record after a Yes/No prompt, then fills
' ListOpciones with ten localized labels, each followed by ": value" when that field is not empty.
' Selecting an item loads its field into TextOpciones. Validating the text writes it back to the
' record, rewrites the item and moves the selection to the next item. Items are matched to fields
' by their upper-cased label text up to the first colon, so labels and the record are linked only
' through the localized strings.
Imports ownControls
Imports ownControls.skin

Public Class FormOpcionesEcgRapido
    Inherits ownControls.formPlus

    Enum estados
        PROCESANDO
        TERMINADO
        CANCELADO
    End Enum

    Structure str_estado
        Public info As estados
        Public valor As Object
    End Structure

    Dim estado_opciones As str_estado

    ''' <summary>
    ''' Sets up the window's look and keeps it off the taskbar, since it is opened from another
    ''' form.
    ''' </summary>
    Public Overrides Sub CargaForm()
        Me.skin = modColores.selectedColorSkin
        modMain.CargaFormulario(Me, 0)
        Me.ShowInTaskbar = False
    End Sub

    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()
        ' Answering Yes blanks all ten record fields before the list is built, so every item then
        ' shows only its label.
        If (MsgBox(modMain.mainStrings.GetString("borrar_datos_paciente_Q"), MsgBoxStyle.YesNo, modMain.mainStrings.GetString("atencion").ToUpper()) = vbYes) Then
            FormEstudio.datosEstudioRapido.edad = ""
            FormEstudio.datosEstudioRapido.especie = ""
            FormEstudio.datosEstudioRapido.nombrePaciente = ""
            FormEstudio.datosEstudioRapido.nombreProfesional = ""
            FormEstudio.datosEstudioRapido.nombrePropietario = ""
            FormEstudio.datosEstudioRapido.observaciones = ""
            FormEstudio.datosEstudioRapido.peso = ""
            FormEstudio.datosEstudioRapido.raza = ""
            FormEstudio.datosEstudioRapido.sexo = ""
            FormEstudio.datosEstudioRapido.telefono = ""
        End If

        ' The item order fixed here is the order in which TextOpciones_Validated walks the fields,
        ' because it always advances to the next index and wraps to 0 after the last of the ten.
        Me.ListOpciones.SuspendLayout()
        Dim tempItems As ListBox.ObjectCollection = Me.ListOpciones.Items
        Dim temp As String
        ' After Clear there is no selection, so setting SelectedIndex to 0 at the end always
        ' raises SelectedIndexChanged and loads the first field into the text box.
        tempItems.Clear()
        temp = modMain.mainStrings.GetString("nombre")
        ' An empty field shows only its label, e.g. "Nombre", while a filled one shows "Nombre:
        ' Rex"; the colon is what the selection and validation handlers cut at to recover the
        ' label.
        If FormEstudio.datosEstudioRapido.nombrePaciente <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.nombrePaciente
        End If
        tempItems.Add(temp)
        temp = modMain.mainStrings.GetString("especie")
        If FormEstudio.datosEstudioRapido.especie <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.especie
        End If
        tempItems.Add(temp)
        temp = modMain.mainStrings.GetString("raza")
        If FormEstudio.datosEstudioRapido.raza <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.raza
        End If
        tempItems.Add(temp)

        temp = modMain.mainStrings.GetString("genero")
        If FormEstudio.datosEstudioRapido.sexo <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.sexo
        End If
        tempItems.Add(temp)
        temp = modMain.mainStrings.GetString("edad")
        If FormEstudio.datosEstudioRapido.edad <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.edad
        End If
        tempItems.Add(temp)
        temp = modMain.mainStrings.GetString("peso")
        If FormEstudio.datosEstudioRapido.peso <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.peso
        End If
        tempItems.Add(temp)

        temp = modMain.mainStrings.GetString("nombre_propietario")
        If FormEstudio.datosEstudioRapido.nombrePropietario <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.nombrePropietario
        End If
        tempItems.Add(temp)
        temp = modMain.mainStrings.GetString("telefono")
        If FormEstudio.datosEstudioRapido.telefono <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.telefono
        End If
        tempItems.Add(temp)
        temp = modMain.mainStrings.GetString("nombre_profesional")
        If FormEstudio.datosEstudioRapido.nombreProfesional <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.nombreProfesional
        End If
        tempItems.Add(temp)
        temp = modMain.mainStrings.GetString("observaciones_estudio")
        If FormEstudio.datosEstudioRapido.observaciones <> "" Then
            temp &= ": " & FormEstudio.datosEstudioRapido.observaciones
        End If
        tempItems.Add(temp)


        Me.ListOpciones.ResumeLayout()
        ' Triggers ListOpciones_SelectedIndexChanged, which fills TextOpciones with the patient
        ' name and sets its Enter behaviour.
        Me.ListOpciones.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Runs the validation handler directly so the text still in TextOpciones is stored even if
    ''' focus never left it, then sets the OK result, which closes the form when it was shown with
    ''' ShowDialog.
    ''' </summary>
    Private Sub Boton1_Click() Handles Boton1.Click
        TextOpciones_Validated(Nothing, Nothing)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Loads the field that matches the selected item into TextOpciones and sets how Enter behaves
    ''' for it.
    ''' </summary>
    Private Sub ListOpciones_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListOpciones.SelectedIndexChanged
        ' The item text is upper-cased and cut at the first ":", so "Peso: 12" becomes "PESO" and
        ' is compared with the upper-cased localized label; a colon inside the value does not
        ' affect the match, since only the first one counts.
        Dim elemento As String = Me.ListOpciones.Text.ToUpper
        Dim indiceSepara As Integer = elemento.IndexOf(":")
        If (indiceSepara > -1) Then
            elemento = elemento.Remove(indiceSepara)
        End If
        Select Case elemento
            Case modMain.mainStrings.GetString("nombre").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.nombrePaciente
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextOnEnter

            Case modMain.mainStrings.GetString("genero").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.sexo
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextOnEnter

            Case modMain.mainStrings.GetString("edad").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.edad
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextOnEnter

            Case modMain.mainStrings.GetString("peso").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.peso
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextOnEnter

            Case modMain.mainStrings.GetString("telefono").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.telefono
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextOnEnter

            Case modMain.mainStrings.GetString("nombre_profesional").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.nombreProfesional
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextOnEnter

            ' Observations is the only field where Enter is taken as input (AcceptsReturn True),
            ' so a new line can be typed instead of moving to the next field.
            Case modMain.mainStrings.GetString("observaciones_estudio").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.observaciones
                Me.TextOpciones.AcceptsReturn = True
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextlineOnEnter

            Case modMain.mainStrings.GetString("especie").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.especie
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextOnEnter

            Case modMain.mainStrings.GetString("raza").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.raza
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextOnEnter

            Case modMain.mainStrings.GetString("nombre_propietario").ToUpper()
                Me.TextOpciones.Text = FormEstudio.datosEstudioRapido.nombrePropietario
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_goNextOnEnter

            ' Reached when no label matches, including when nothing is selected and Text is empty;
            ' the box is cleared and Enter validates without moving on.
            Case Else
                Me.TextOpciones.Text = ""
                Me.TextOpciones.AcceptsReturn = False
                Me.TextOpciones.validateOnEnterKey = textboxPlus.enterKeyValidation.validate_without_goNext
        End Select
    End Sub

    ''' <summary>
    ''' Copies the text box into the record field named by the selected item, then advances the
    ''' selection, which in turn loads the next field through ListOpciones_SelectedIndexChanged.
    ''' </summary>
    Private Sub TextOpciones_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextOpciones.Validated
        Dim tempStr As String
        Dim index As Integer
        ' Unlike the selection handler, the label keeps its original case here because it is
        ' reused to rebuild the item text; only the comparison below is upper-cased.
        tempStr = Me.ListOpciones.Text
        Dim indiceSepara As Integer = tempStr.IndexOf(":")
        If (indiceSepara > -1) Then
            tempStr = tempStr.Remove(indiceSepara)
        End If


        ' There is no Case Else: an unmatched label stores nothing and leaves the item unchanged,
        ' but the selection still advances.
        Select Case tempStr.ToUpper
            Case modMain.mainStrings.GetString("nombre").ToUpper()
                FormEstudio.datosEstudioRapido.nombrePaciente = Me.TextOpciones.Text
                ' The item is always rebuilt as "label: text", so an empty entry shows as "Nombre:
                ' " rather than the bare label used by PreparaForm; it still matches, because the
                ' cut happens at the colon right after the label.
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
            Case modMain.mainStrings.GetString("genero").ToUpper()
                FormEstudio.datosEstudioRapido.sexo = Me.TextOpciones.Text
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
            Case modMain.mainStrings.GetString("edad").ToUpper()
                FormEstudio.datosEstudioRapido.edad = Me.TextOpciones.Text
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
            Case modMain.mainStrings.GetString("peso").ToUpper()
                FormEstudio.datosEstudioRapido.peso = Me.TextOpciones.Text
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
            Case modMain.mainStrings.GetString("telefono").ToUpper()
                FormEstudio.datosEstudioRapido.telefono = Me.TextOpciones.Text
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
            Case modMain.mainStrings.GetString("nombre_profesional").ToUpper()
                FormEstudio.datosEstudioRapido.nombreProfesional = Me.TextOpciones.Text
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
            Case modMain.mainStrings.GetString("observaciones_estudio").ToUpper()
                FormEstudio.datosEstudioRapido.observaciones = Me.TextOpciones.Text
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
            Case modMain.mainStrings.GetString("especie").ToUpper()
                FormEstudio.datosEstudioRapido.especie = Me.TextOpciones.Text
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
            Case modMain.mainStrings.GetString("raza").ToUpper()
                FormEstudio.datosEstudioRapido.raza = Me.TextOpciones.Text
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
            Case modMain.mainStrings.GetString("nombre_propietario").ToUpper()
                FormEstudio.datosEstudioRapido.nombrePropietario = Me.TextOpciones.Text
                Me.ListOpciones.Items(ListOpciones.SelectedIndex) = tempStr & ": " & Me.TextOpciones.Text
        End Select

        ' With ten items, validating the last one (index 9) gives 10, which is not below Count, so
        ' the selection wraps to 0. With no selection, -1 becomes 0.
        index = Me.ListOpciones.SelectedIndex
        index += 1
        If (index >= Me.ListOpciones.Items.Count) Then index = 0
        Me.ListOpciones.SelectedIndex = index

    End Sub
End Class
