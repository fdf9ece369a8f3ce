Imports ownControls
Imports System.Windows.Forms

''' <summary>
''' Lista de opciones para elegir una (modPantalla.MiCombo). Aceptar deja en estado_combo.valor el
''' elemento elegido, o su índice con retornaIndice; Cancelar lo marca en estado_combo.respuesta.
''' </summary>
Public Class FormCombo
    Inherits formPlus

    Structure str_estado
        Dim valor As Object
        Dim respuesta As MsgBoxResult
    End Structure

    Public estado_combo As str_estado
    Public retornaIndice As Boolean = False

    Public Overrides Sub CargaForm()
        skin = modColores.selectedColorSkin
        ' Same size as FormInput: 1920x1080 gives 750x375.
        Me.Width = Screen.PrimaryScreen.Bounds.Size.Width / 2.56
        Me.Height = Screen.PrimaryScreen.Bounds.Size.Height / 2.88
        CargaFormulario(Me, 0)
        Me.ShowInTaskbar = False
    End Sub

    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()
        Boton1.Text = mainStrings.GetString("aceptar").ToUpper
        Boton2.Text = mainStrings.GetString("cancelar").ToUpper
        ComboList.Select()
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If Me.Opacity = 0 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Enter
                Boton1_Click()
            Case Keys.Escape
                Boton2_Click()
        End Select
    End Sub

    Private Sub Boton1_Click() Handles Boton1.Click, ComboList.DoubleClick
        ' With nothing selected, accepting is the same as cancelling.
        If ComboList.SelectedIndex < 0 Then
            Boton2_Click()
            Exit Sub
        End If
        If retornaIndice Then
            estado_combo.valor = ComboList.SelectedIndex
        Else
            estado_combo.valor = ComboList.SelectedItem
        End If
        estado_combo.respuesta = MsgBoxResult.Ok
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Boton2_Click() Handles Boton2.Click
        estado_combo.respuesta = MsgBoxResult.Cancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
