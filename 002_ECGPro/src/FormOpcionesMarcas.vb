' Shows an ECG study's marks in a dialog, where a mark's description can be edited, a mark can be
' deleted, or a mark can be double-clicked to navigate to it. mostrar fills the list, resets the
' shared state and shows the form modally. The handlers then add bits to estado_opciones.valor,
' which mostrar returns once the dialog closes. Edits and deletions are written into both ECGRaw
' and ECGData through the ecg field, so that reference is set only while mostrar is running.
Imports ownControls.skin

Public Class FormOpcionesMarcas
    Inherits ownControls.formPlus

    Public Enum estados
        PROCESANDO
        TERMINADO
        CANCELADO
    End Enum

    ''' <summary>
    ''' Used as bit flags joined with Or. For example, deleting a mark and then double-clicking
    ''' another gives 1 Or 2 = 3.
    ''' </summary>
    Public Enum respuestas As Byte
        NADA
        OK
        NAVEGAR
    End Enum

    Structure str_estado
        Dim info As estados
        Dim valor As Object
    End Structure

    Dim estado_opciones As str_estado
    Dim ecg As ecg.ecg

    ''' <summary>
    ''' Meaningful only when the result returned by mostrar has the NAVEGAR bit set.
    ''' </summary>
    Public indiceNavegar As ULong

    Public Overrides Sub CargaForm()

        MyBase.skin = selectedColorSkin
        modMain.CargaFormulario(Me, 0)

        ShowInTaskbar = False

    End Sub


    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()

    End Sub


    Private Sub Boton1_Click() Handles Boton1.Click

        estado_opciones.info = estados.TERMINADO
        DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Clears the study reference and the description box so no text from this study remains if the
    ''' form is shown again.
    ''' </summary>
    Private Sub FormOpcionesMarcas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ecg = Nothing
        TextDescripcion.Text = ""
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        'no continua si aun esta animando el formulario
        If Opacity = 0 Then Exit Sub

        Select Case e.KeyCode

            Case Keys.Enter
                'solo hacemos la acción si no nos encontramos escribiendo una descripción
                If Not TextDescripcion.Focused Then Boton1_Click()

        End Select
    End Sub

    Public Function mostrar(ByRef estudio As ecg.ecg) As respuestas

        ecg = estudio
        ecg.marcasToArray(ListMarcas)
        ' Selecting the first item raises SelectedIndexChanged, which fills the description box.
        If ListMarcas.Items.Count > 0 Then ListMarcas.SelectedIndex = 0

        estado_opciones.info = estados.PROCESANDO
        estado_opciones.valor = respuestas.NADA
        ' Enter is ignored in Form_KeyDown while opacity stays at zero.
        Opacity = 0

        PreparaForm()

        Dim res As DialogResult = showAsDialog()

        ecg = Nothing

        Return estado_opciones.valor

    End Function


    Private Sub ListMarcas_DoubleClick(sender As Object, e As EventArgs) Handles ListMarcas.DoubleClick
        With ListMarcas
            If .SelectedIndex > -1 Then
                indiceNavegar = (CType(.SelectedItem, ecg.marca)).indice
                ' Or keeps an OK bit from earlier edits, so the caller learns about both the
                ' changes and the navigation.
                estado_opciones.valor = estado_opciones.valor Or respuestas.NAVEGAR
                estado_opciones.info = estados.TERMINADO
                DialogResult = DialogResult.OK
            End If
        End With
    End Sub


    Private Sub ListMarcas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListMarcas.SelectedIndexChanged

        With ListMarcas
            If .SelectedIndex > -1 Then
                TextDescripcion.Text = CType(.SelectedItem, ecg.marca).descripcion
            Else
                TextDescripcion.Text = ""
            End If
        End With

    End Sub


    Private Sub BotonEliminarMarca_Click() Handles BotonEliminarMarca.Click

        With ListMarcas

            If .SelectedIndex > -1 Then

                ' The mark's indice selects its entry in the flag collections of both the raw and
                ' the processed data.
                Dim indice As ULong = CType(.SelectedItem, ecg.marca).indice

                ecg.ECGRaw.flags.flagState.Item(indice) = False
                ecg.ECGRaw.flags.flagDescriptor.Item(indice) = ""

                ecg.ECGData.flags.flagState.Item(indice) = False
                ecg.ECGData.flags.flagDescriptor.Item(indice) = ""

                .Items.Remove(.SelectedItem)
                estado_opciones.valor = estado_opciones.valor Or respuestas.OK

            End If

        End With

    End Sub


    Private Sub BotonGuardarDescripcion_Click() Handles BotonGuardarDescripcion.Click

        With ListMarcas

            If .SelectedIndex > -1 Then

                Dim indice As ULong = CType(.SelectedItem, ecg.marca).indice

                ' The list item is updated too, so selecting it again shows the saved text.
                CType(.SelectedItem, ecg.marca).descripcion = TextDescripcion.Text.Trim()

                ecg.ECGRaw.flags.flagDescriptor.Item(indice) = TextDescripcion.Text.Trim()
                ecg.ECGData.flags.flagDescriptor.Item(indice) = TextDescripcion.Text.Trim()

                estado_opciones.valor = estado_opciones.valor Or respuestas.OK

            End If

        End With

    End Sub

    Private Sub BotonAgregarMarca_Click() Handles BotonAgregarMarca.Click

        ' Marks are not added from this dialog; the user only gets an explanation.
        MsgBox(mainStrings.GetString("agregar_marcador_explicacion"), MsgBoxStyle.Information, mainStrings.GetString("informacion").ToUpper)

    End Sub

End Class
