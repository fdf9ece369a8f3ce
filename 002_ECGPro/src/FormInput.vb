' Modal text-input dialog. The user confirms with Boton1 or Enter, or cancels with Boton2 or
' Escape. Either way the result goes into estado_msg and DialogResult is set, which closes the
' form when it was shown with ShowDialog. In multiline mode, Enter confirms only when pressed
' twice in a row; lastKey tracks this, and PreparaForm resets it.
Imports ownControls
Imports System.Windows.Forms

Public Class FormInput
    Inherits formPlus

    Enum respuestas As Byte
        NADA
        BUTTON1
        BUTTON2

        OK = respuestas.BUTTON1
        CANCEL = respuestas.BUTTON2


    End Enum


    Structure str_estado
        Dim valor As Object
        Dim respuesta As MsgBoxResult
    End Structure

    Public estado_msg As str_estado
    Public my_esmulti As Boolean
    Dim lastKey As Keys = Keys.A
    Public Overrides Sub CargaForm()

        skin = modColores.selectedColorSkin

        ' Size is a fraction of the primary screen, e.g. 1920 / 2.56 = 750 wide and 1080 / 2.88 =
        ' 375 high.
        Me.Width = Screen.PrimaryScreen.Bounds.Size.Width / 2.56
        Me.Height = Screen.PrimaryScreen.Bounds.Size.Height / 2.88
        CargaFormulario(Me, 0)

        Me.ShowInTaskbar = False

    End Sub
    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()

        lastKey = Keys.A


    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'Si es transparente no hay que considerar que pulse una tecla...

        If Me.Opacity = 0 Then Exit Sub

        Select Case e.KeyCode

            Case Keys.Enter

                ' In multiline mode the first Enter falls through to be stored in lastKey, and a
                ' second consecutive Enter confirms.
                If (Not my_esmulti) Or (lastKey = Keys.Enter) Then
                    ' Drops trailing line breaks so they are not part of the returned value.
                    If my_esmulti Then TextInput.Text = TextInput.Text.TrimEnd(ControlChars.Cr, ControlChars.Lf)
                    Boton1_Click()
                    Exit Sub
                End If
            Case Keys.Escape

                Boton2_Click()
                Exit Sub
        End Select

        ' Escape and confirming Enter exit above, so only keys that leave the dialog open are
        ' recorded.
        lastKey = e.KeyCode

    End Sub

    Property esmulti As Boolean
        Set(ByVal value As Boolean)
            my_esmulti = value
            TextInput.Multiline = value
        End Set
        Get
            esmulti = my_esmulti
        End Get
    End Property

    Private Sub Boton1_Click() Handles Boton1.Click

        estado_msg.valor = Trim(TextInput.Text)
        estado_msg.respuesta = MsgBoxResult.Ok

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
    Private Sub Boton2_Click() Handles Boton2.Click

        ' Cancel leaves valor as Nothing, so callers should check respuesta first.
        estado_msg.valor = Nothing
        estado_msg.respuesta = MsgBoxResult.Cancel

        Me.DialogResult = Windows.Forms.DialogResult.Cancel



    End Sub


    Private Sub PanelTexto_Click(sender As Object, e As EventArgs) Handles PanelTexto.Click

        'Botamos el foco al texto, por otro esta seleccionado y los caracteres no salen.

        TextInput.Focus()
        TextInput.Select()
    End Sub


End Class
