Imports ownControls
Imports System.Windows.Forms

''' <summary>
''' Elección de una fecha (modPantalla.calendario). Aceptar deja la fecha en
''' estado_calendario.valor; Cancelar deja una fecha vacía (Date.MinValue), que los llamadores
''' toman como cancelación.
''' </summary>
Public Class FormCalendario
    Inherits formPlus

    Structure str_estado
        Dim valor As Object
        Dim respuesta As MsgBoxResult
    End Structure

    ''' <summary>
    ''' Filled by the button handlers before the dialog closes, so the caller reads it after
    ''' ShowDialog returns.
    ''' </summary>
    Public estado_calendario As str_estado

    Public Overrides Sub CargaForm()
        skin = modColores.selectedColorSkin
        CargaFormulario(Me, 0)
        Me.ShowInTaskbar = False
    End Sub

    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()
        Boton1.Text = mainStrings.GetString("aceptar").ToUpper
        Boton2.Text = mainStrings.GetString("cancelar").ToUpper
        ' Focus starts on the picker; KeyPreview, set by CargaFormulario, still routes Enter and
        ' Escape to Form_KeyDown first.
        DateTimePicker1.Select()
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Keys are ignored while the form is still at the opacity 0 that CargaForm loads it with.
        If Me.Opacity = 0 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Enter
                Boton1_Click()
            Case Keys.Escape
                Boton2_Click()
        End Select
    End Sub

    Private Sub Boton1_Click() Handles Boton1.Click
        ' .Date drops the time, so a picker value of 14:30 on some day is stored as midnight of
        ' that day.
        estado_calendario.valor = DateTimePicker1.Value.Date
        estado_calendario.respuesta = MsgBoxResult.Ok
        ' Setting DialogResult on a form shown modally closes it and becomes the result that
        ' ShowDialog returns.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Boton2_Click() Handles Boton2.Click
        estado_calendario.valor = Date.MinValue
        estado_calendario.respuesta = MsgBoxResult.Cancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
