' Stand-in for the outside library ownControls (its controls), written from its callers in 002_ECGPro:
' the properties the designers set and the members the forms call.
Imports System.ComponentModel
Imports ownControls.controlDrawingFunctions

Namespace ownControls

    ''' <summary>
    ''' A Button with its text in CharacterCasing, its own face showing every word of the text, its own
    ''' disabled look (DisabledColor wash, text in DisabledForecolor) and, with custom_drawCustom, a
    ''' face painted in the custom_* colours.
    ''' </summary>
    Public Class buttonPlus
        Inherits Button
        Implements conTooltip

        Private _casing As CharacterCasing = CharacterCasing.Normal
        Private propio As ToolTip

        Public Property corrigeFontPorResolucion As Boolean
        Public Property custom_drawCustom As Boolean
        Public Property custom_fillColor As Color = Color.Beige
        Public Property custom_borderColor As Color = Color.Black
        Public Property custom_disabledColor As Color = Color.Gray
        Public Property DisabledColor As Color = Color.Gray
        Public Property DisabledForecolor As Color = Color.Black
        ''' <summary>Says the button's colours are light ones (dark text reads on them).</summary>
        Public Property isLightColor As Boolean = True
        Public Property skinElement As skin.skinElements
        Public Property skinIndex As Short
        Public Property toolTip As ToolTip
        Public Property tooltipAuto As Boolean
        Public Property tooltipShow As Boolean
        Public Property tooltipText As String

        Public Property CharacterCasing As CharacterCasing
            Get
                Return _casing
            End Get
            Set(value As CharacterCasing)
                _casing = value
                Text = MyBase.Text
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = aplicaCasing(value, _casing)
            End Set
        End Property

        Public Property flatAppearence_BorderColor As Color
            Get
                Return FlatAppearance.BorderColor
            End Get
            Set(value As Color)
                If value <> Color.Transparent Then FlatAppearance.BorderColor = value
            End Set
        End Property

        Public Property flatAppearence_MouseDownBackColor As Color
            Get
                Return FlatAppearance.MouseDownBackColor
            End Get
            Set(value As Color)
                FlatAppearance.MouseDownBackColor = value
            End Set
        End Property

        Public Property flatAppearence_MouseOverBackColor As Color
            Get
                Return FlatAppearance.MouseOverBackColor
            End Get
            Set(value As Color)
                FlatAppearance.MouseOverBackColor = value
            End Set
        End Property

        Friend Sub actualizaTooltip() Implements conTooltip.actualizaTooltip
            aplicaTooltip(Me, toolTip, propio, tooltipShow, tooltipAuto, tooltipText)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If corrigeFontPorResolucion Then corrigeFont(Me)
            actualizaTooltip()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If tooltipAuto Then actualizaTooltip()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If custom_drawCustom Then
                dibujaFondo(e.Graphics, ClientRectangle, controlBackGroundshapes.rounded, If(Enabled, custom_fillColor, custom_disabledColor), custom_borderColor)
            ElseIf Enabled Then
                ' Mono's own face lays an image's text out on one line: the face is drawn here, raised, sunken while pressed.
                Dim pulsado As Boolean = Capture AndAlso MouseButtons = MouseButtons.Left AndAlso ClientRectangle.Contains(PointToClient(MousePosition))
                Using b As New SolidBrush(BackColor) : e.Graphics.FillRectangle(b, ClientRectangle) : End Using
                ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, If(pulsado, Border3DStyle.Sunken, Border3DStyle.Raised))
                If Focused AndAlso ShowFocusCues Then ControlPaint.DrawFocusRectangle(e.Graphics, Rectangle.Inflate(ClientRectangle, -4, -4))
            ElseIf DisabledColor.A > 0 Then
                Using b As New SolidBrush(Color.FromArgb(Math.Min(96, CInt(DisabledColor.A)), DisabledColor)) : e.Graphics.FillRectangle(b, ClientRectangle) : End Using
            End If
            ' Own face: the image, then the text, laid out as TextImageRelation, ImageAlign and TextAlign ask.
            Dim r As Rectangle = Rectangle.Inflate(ClientRectangle, -2, -2)
            r = New Rectangle(r.X + Padding.Left, r.Y + Padding.Top, r.Width - Padding.Horizontal, r.Height - Padding.Vertical)
            Dim rt As Rectangle = r
            If Image IsNot Nothing Then
                Dim ri As Rectangle
                Select Case TextImageRelation
                    Case TextImageRelation.ImageAboveText
                        ri = alinea(Image.Size, New Rectangle(r.X, r.Y, r.Width, Image.Height), ContentAlignment.TopCenter)
                        rt = New Rectangle(r.X, r.Y + Image.Height, r.Width, r.Height - Image.Height)
                    Case TextImageRelation.ImageBeforeText
                        ri = alinea(Image.Size, New Rectangle(r.X, r.Y, Image.Width, r.Height), ContentAlignment.MiddleLeft)
                        rt = New Rectangle(r.X + Image.Width, r.Y, r.Width - Image.Width, r.Height)
                    Case Else
                        ri = alinea(Image.Size, r, ImageAlign)
                End Select
                If Enabled Then e.Graphics.DrawImage(Image, ri) Else ControlPaint.DrawImageDisabled(e.Graphics, Image, ri.X, ri.Y, Color.Transparent)
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, rt, If(Enabled, ForeColor, DisabledForecolor),
                                  flagsAlineacion(TextAlign) Or TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class

    ''' <summary>
    ''' A Label that, with custom_drawCustom, paints its Shape filled with fillColor and outlined in
    ''' borderColor (drawShadow adds a shadow). Labels linked through shapeStartControl and
    ''' shapeEndControl form one figure: each leaves open the side facing the other.
    ''' </summary>
    Public Class labelPlus
        Inherits Label
        Implements conTooltip

        ''' <summary>The label figures; the value is the controlBackGroundshapes figure drawn.</summary>
        Public Enum shapes
            rectangle = 1
            rectangular = 1
            rectangulo = 1
            recto = 1
            roundRect = 2
            roundRectangle = 2
            roundedCorners = 2
            RELATIVE_END_SHAPE = 2
            trapecio = 3
            diagonales = 4
            ramponegativo = 5
        End Enum

        Private propio As ToolTip

        Public Property Shape As shapes = shapes.rectangle
        Public Property fillColor As Color = Color.Empty
        Public Property borderColor As Color = Color.Black
        Public Property drawShadow As Boolean
        Public Property custom_drawCustom As Boolean
        Public Property custom_fillColor As Color = Color.Beige
        Public Property custom_borderColor As Color = Color.Black
        Public Property custom_disabledColor As Color = Color.Gray
        ''' <summary>The label acts as a button: it shows the hand cursor.</summary>
        Public Property isButton As Boolean
        Public Property isLightColor As Boolean = True
        ''' <summary>The text is a file path: when too long, its middle is cut ("C:\...\file").</summary>
        Public Property isPath As Boolean
        Public Property wordWrap As Boolean = True
        Public Property shapeStartControl As Control
        Public Property shapeEndControl As Control
        Public Property corrigeFontPorResolucion As Boolean
        Public Property skinElement As skin.skinElements
        Public Property skinIndex As Short
        Public Property toolTip As ToolTip
        Public Property tooltipAuto As Boolean
        Public Property tooltipShow As Boolean
        Public Property tooltipText As String

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Friend Sub actualizaTooltip() Implements conTooltip.actualizaTooltip
            aplicaTooltip(Me, toolTip, propio, tooltipShow, tooltipAuto, tooltipText)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If corrigeFontPorResolucion Then corrigeFont(Me)
            If isButton Then Cursor = Cursors.Hand
            actualizaTooltip()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If tooltipAuto Then actualizaTooltip()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not custom_drawCustom Then
                MyBase.OnPaint(e)
                Return
            End If
            Dim relleno As Color = If(Enabled, If(fillColor.IsEmpty, custom_fillColor, fillColor), custom_disabledColor)
            dibujaFondo(e.Graphics, ClientRectangle, CType(CInt(Shape), controlBackGroundshapes), relleno,
                        If(borderColor.IsEmpty, custom_borderColor, borderColor), drawShadow, abiertos())
            Dim r As Rectangle = ClientRectangle
            If drawShadow Then r.Width -= 3 : r.Height -= 3
            r = New Rectangle(r.X + Padding.Left + 2, r.Y + Padding.Top + 1, r.Width - Padding.Horizontal - 4, r.Height - Padding.Vertical - 2)
            If Image IsNot Nothing Then e.Graphics.DrawImage(Image, alinea(Image.Size, r, ImageAlign))
            Dim f As TextFormatFlags = flagsAlineacion(TextAlign) Or TextFormatFlags.EndEllipsis Or
                If(wordWrap AndAlso Not isPath, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine) Or If(UseMnemonic, TextFormatFlags.Default, TextFormatFlags.NoPrefix)
            TextRenderer.DrawText(e.Graphics, If(isPath, textoRuta(Text, r.Width), Text), Font, r, If(Enabled, ForeColor, SystemColors.GrayText), f)
        End Sub

        ''' <summary>A path too long for the width loses folders from its middle: "C:\...\carpetarchivo".</summary>
        Private Function textoRuta(t As String, ancho As Integer) As String
            If TextRenderer.MeasureText(t, Font).Width <= ancho Then Return t
            Dim sep As Char = If(t.Contains("\"), "\"c, "/"c)
            Dim partes As New List(Of String)(t.Split(sep))
            Do While partes.Count > 2
                partes.RemoveAt(1)
                Dim s As String = partes(0) & sep & "..." & sep & String.Join(sep, partes.Skip(1))
                If TextRenderer.MeasureText(s, Font).Width <= ancho OrElse partes.Count = 2 Then Return s
            Loop
            Return t
        End Function

        ''' <summary>The sides facing the linked labels, which the figure leaves open.</summary>
        Private Function abiertos() As AnchorStyles
            Dim a As AnchorStyles = AnchorStyles.None
            For Each o As Control In {shapeStartControl, shapeEndControl}
                If o Is Nothing OrElse o Is Me OrElse Not o.Visible OrElse o.FindForm() IsNot FindForm() Then Continue For
                Dim yo As Rectangle = RectangleToScreen(ClientRectangle), otro As Rectangle = o.RectangleToScreen(o.ClientRectangle)
                Dim dx As Integer = (otro.Left + otro.Right) \ 2 - (yo.Left + yo.Right) \ 2
                Dim dy As Integer = (otro.Top + otro.Bottom) \ 2 - (yo.Top + yo.Bottom) \ 2
                If Math.Abs(dx) >= Math.Abs(dy) Then
                    a = a Or If(dx > 0, AnchorStyles.Right, AnchorStyles.Left)
                Else
                    a = a Or If(dy > 0, AnchorStyles.Bottom, AnchorStyles.Top)
                End If
            Next
            Return a
        End Function
    End Class

    Public Class panelPlus
        Inherits Panel
    End Class

    ''' <summary>A TableLayoutPanel painting its Shape in fillColor and borderColor (a BackgroundImage, when set, is the background instead).</summary>
    Public Class tableLayoutPanelPlus
        Inherits TableLayoutPanel

        Public Property Shape As controlBackGroundshapes = controlBackGroundshapes.rectangle
        Public Property fillColor As Color = SystemColors.Control
        Public Property borderColor As Color = SystemColors.ActiveBorder
        Public Property skinElement As skin.skinElements
        Public Property skinIndex As Short

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            If BackgroundImage Is Nothing Then dibujaFondo(e.Graphics, ClientRectangle, Shape, fillColor, borderColor)
        End Sub
    End Class

    ''' <summary>A TextBox with a chosen behaviour for the Enter key (validateOnEnterKey).</summary>
    Public Class textboxPlus
        Inherits TextBox

        ''' <summary>What the box takes; both modes take any text.</summary>
        Public Enum inputModes
            normal
            texto
        End Enum

        ''' <summary>
        ''' siempreAceptaIntro and validate_goNextlineOnEnter: Enter belongs to the box (a new line when
        ''' it accepts returns); validate_goNextOnEnter: Enter validates the box and moves the focus to
        ''' the next control; validate_without_goNext: Enter validates and the focus stays.
        ''' </summary>
        Public Enum enterKeyValidation
            siempreAceptaIntro
            validate_goNextOnEnter
            validate_goNextlineOnEnter
            validate_without_goNext
        End Enum

        Private validado As Boolean

        Public Property inputMode As inputModes = inputModes.normal
        Public Property validateOnEnterKey As enterKeyValidation = enterKeyValidation.siempreAceptaIntro

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            If keyData = Keys.Enter Then Return True
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse e.KeyCode <> Keys.Enter OrElse e.Modifiers <> Keys.None Then Return
            Select Case validateOnEnterKey
                Case enterKeyValidation.validate_goNextOnEnter
                    e.SuppressKeyPress = True
                    validado = False
                    Dim f As Form = FindForm()
                    If f IsNot Nothing Then f.SelectNextControl(Me, True, True, True, True)
                    If Not validado Then valida()
                Case enterKeyValidation.validate_without_goNext
                    e.SuppressKeyPress = True
                    valida()
            End Select
        End Sub

        Private Sub valida()
            Dim c As New CancelEventArgs
            OnValidating(c)
            If Not c.Cancel Then OnValidated(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnValidated(e As EventArgs)
            validado = True
            MyBase.OnValidated(e)
        End Sub
    End Class

    Public Class checkBoxPlus
        Inherits CheckBox
        Implements conTooltip

        Private propio As ToolTip
        Public Property corrigeFontPorResolucion As Boolean
        Public Property toolTip As ToolTip
        Public Property tooltipAuto As Boolean
        Public Property tooltipShow As Boolean
        Public Property tooltipText As String

        Friend Sub actualizaTooltip() Implements conTooltip.actualizaTooltip
            aplicaTooltip(Me, toolTip, propio, tooltipShow, tooltipAuto, tooltipText)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If corrigeFontPorResolucion Then corrigeFont(Me)
            actualizaTooltip()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If tooltipAuto Then actualizaTooltip()
        End Sub
    End Class

    ''' <summary>
    ''' A GroupBox; enablePaddingCorrection trims its padding to 1 px so a small box keeps room for
    ''' its content, enableWidthCorrection widens it to show its whole caption.
    ''' </summary>
    Public Class groupBoxPlus
        Inherits GroupBox

        Public Property corrigeFontPorResolucion As Boolean
        Public Property enablePaddingCorrection As Boolean
        Public Property enableWidthCorrection As Boolean

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If corrigeFontPorResolucion Then corrigeFont(Me)
            If enablePaddingCorrection Then Padding = New Padding(1)
            corrigeAncho()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            corrigeAncho()
        End Sub

        Private Sub corrigeAncho()
            If enableWidthCorrection Then MinimumSize = New Size(TextRenderer.MeasureText(Text, Font).Width + 16, MinimumSize.Height)
        End Sub
    End Class

    ''' <summary>A NumericUpDown whose value is set within its range (valor) or together with a new range (setValue).</summary>
    Public Class numericUpDownPlus
        Inherits NumericUpDown

        Private callado As Boolean

        ''' <summary>The value; one set outside Minimum..Maximum is brought to the nearest end.</summary>
        Public Property valor As Decimal
            Get
                Return Value
            End Get
            Set(v As Decimal)
                Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property

        ''' <summary>
        ''' Sets the range and then the value (kept inside the range). ValueChanged is raised once at
        ''' the end, only when the value differs from the one before.
        ''' </summary>
        Public Sub setValue(min As Decimal, max As Decimal, v As Decimal)
            Dim antes As Decimal = Value
            callado = True
            Try
                Minimum = min
                Maximum = Math.Max(min, max)
                valor = v
            Finally
                callado = False
            End Try
            If Value <> antes Then OnValueChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            If Not callado Then MyBase.OnValueChanged(e)
        End Sub
    End Class

    ''' <summary>
    ''' An HScrollBar whose Maximum is the last value the user reaches: the thumb and the arrows cover
    ''' Minimum..Maximum (a plain HScrollBar stops at Maximum - LargeChange + 1).
    ''' </summary>
    Public Class hscrollBarPlus
        Inherits HScrollBar

        Private maximo As Integer = MyBase.Maximum, paso As Integer = MyBase.LargeChange

        Public Sub New()
            MyBase.Maximum = maximo + paso - 1
        End Sub

        Public Shadows Property Maximum As Integer
            Get
                Return maximo
            End Get
            Set(v As Integer)
                maximo = v
                If v < Minimum Then Minimum = v
                MyBase.Maximum = v + paso - 1
                If Value > v Then Value = v
            End Set
        End Property

        Public Shadows Property LargeChange As Integer
            Get
                Return paso
            End Get
            Set(v As Integer)
                MyBase.LargeChange = v
                paso = v
                MyBase.Maximum = maximo + paso - 1
            End Set
        End Property

        ''' <summary>The value, brought inside Minimum..Maximum instead of failing.</summary>
        Public Property safeScrollValue As Integer
            Get
                Return Value
            End Get
            Set(v As Integer)
                Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property
    End Class

    ''' <summary>A ToolStrip painting its background as skin_shape in skin_fillColor and skin_borderColor, item texts in CharacterCasing.</summary>
    Public Class toolstripPlus
        Inherits ToolStrip
        Implements conTooltip

        Private propio As ToolTip
        Public Property CharacterCasing As CharacterCasing = CharacterCasing.Normal
        Public Property corrigeFontPorResolucion As Boolean
        Public Property skin_shape As controlBackGroundshapes = controlBackGroundshapes.rectangle
        Public Property skin_fillColor As Color = Color.GhostWhite
        Public Property skin_borderColor As Color = Color.Black
        Public Property skinElement As skin.skinElements
        Public Property skinIndex As Short
        Public Property toolTip As ToolTip
        Public Property tooltipAuto As Boolean
        Public Property tooltipShow As Boolean
        Public Property tooltipText As String

        Public Sub New()
            MyBase.New()
            Renderer = New pintor(Me)
        End Sub

        Friend Sub actualizaTooltip() Implements conTooltip.actualizaTooltip
            aplicaTooltip(Me, toolTip, propio, tooltipShow, tooltipAuto, tooltipText)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If corrigeFontPorResolucion Then corrigeFont(Me)
            actualizaTooltip()
        End Sub

        Private Class pintor
            Inherits ToolStripProfessionalRenderer
            Private ReadOnly t As toolstripPlus

            Public Sub New(t As toolstripPlus)
                Me.t = t
            End Sub

            Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
                dibujaFondo(e.Graphics, New Rectangle(Point.Empty, e.ToolStrip.Size), t.skin_shape, t.skin_fillColor, t.skin_borderColor)
            End Sub

            Protected Overrides Sub OnRenderToolStripBorder(e As ToolStripRenderEventArgs)
            End Sub

            Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
                e.Text = aplicaCasing(e.Text, t.CharacterCasing)
                MyBase.OnRenderItemText(e)
            End Sub
        End Class
    End Class
End Namespace
