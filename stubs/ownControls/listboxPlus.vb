' Stand-in for the outside library ownControls (listboxPlus), written from its callers in 002_ECGPro
' (FormPrincipal, FormBasePacientes, FormBaseProf, FormNuevoEstudio, modCuestionario, modDatabase).
Namespace ownControls

    ''' <summary>
    ''' An owner-drawn list. Items are shown by their text, one line per text line: a text of three or
    ''' more lines starts with a key (an id, a field name) that is not shown. With ResaltaTitulo the
    ''' first shown line of a multi-line item is the title, in bold. Rows alternate BackColor and
    ''' BackColor2; with ShowSelect the selected row takes SelectColor; with MuestraColor an item
    ''' that is a Color shows a swatch. Double click or Enter on an item raises Editar in EditMode,
    ''' ShowFull otherwise.
    ''' </summary>
    Public Class listboxPlus
        Inherits ListBox

        Private Const MAX_LINEAS As Integer = 4
        Private _back2 As Color = Color.White, _sel As Color = Color.CornflowerBlue
        Private _resalta, _muestraColor As Boolean, _showSelect As Boolean = True
        Private negrita As Font

        ''' <summary>An item was chosen for editing (EditMode on).</summary>
        Public Event Editar(ByRef objeto As Object)
        ''' <summary>An item was chosen to be seen whole (EditMode off).</summary>
        Public Event ShowFull(ByRef objeto As Object)

        Public Property EditMode As Boolean
        Public Property corrigeFontPorResolucion As Boolean
        Public Property skinElement As skin.skinElements
        Public Property skinIndex As Short

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawVariable
        End Sub

        Public Property BackColor2 As Color
            Get
                Return _back2
            End Get
            Set(value As Color)
                _back2 = value : Invalidate()
            End Set
        End Property

        Public Property SelectColor As Color
            Get
                Return _sel
            End Get
            Set(value As Color)
                _sel = value : Invalidate()
            End Set
        End Property

        Public Property ResaltaTitulo As Boolean
            Get
                Return _resalta
            End Get
            Set(value As Boolean)
                _resalta = value : Invalidate()
            End Set
        End Property

        Public Property MuestraColor As Boolean
            Get
                Return _muestraColor
            End Get
            Set(value As Boolean)
                _muestraColor = value : Invalidate()
            End Set
        End Property

        Public Property ShowSelect As Boolean
            Get
                Return _showSelect
            End Get
            Set(value As Boolean)
                _showSelect = value : Invalidate()
            End Set
        End Property

        ''' <summary>Redraws every item from its current text (after an item object changed), keeping the selection.</summary>
        Public Sub refrescar()
            Dim i As Integer = SelectedIndex
            BeginUpdate()
            If DataSource Is Nothing Then
                For k As Integer = 0 To Items.Count - 1
                    Items(k) = Items(k)
                Next
            Else
                RefreshItems()
            End If
            If i < Items.Count AndAlso SelectedIndex <> i Then SelectedIndex = i
            EndUpdate()
            Invalidate()
        End Sub

        Private Function lineas(index As Integer) As String()
            Dim l() As String = GetItemText(Items(index)).Replace(vbCrLf, vbLf).Split(CChar(vbLf))
            If l.Length >= 3 Then l = l.Skip(1).ToArray
            If l.Length > MAX_LINEAS Then l = l.Take(MAX_LINEAS).ToArray
            Return l
        End Function

        Protected Overrides Sub OnMeasureItem(e As MeasureItemEventArgs)
            MyBase.OnMeasureItem(e)
            If e.Index >= 0 AndAlso e.Index < Items.Count Then e.ItemHeight = Math.Min(255, lineas(e.Index).Length * Font.Height + 4)
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            If negrita IsNot Nothing Then negrita.Dispose() : negrita = Nothing
            MyBase.OnFontChanged(e)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If corrigeFontPorResolucion Then controlDrawingFunctions.corrigeFont(Me)
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= Items.Count Then Return
            Dim g As Graphics = e.Graphics
            Dim elegido As Boolean = _showSelect AndAlso (e.State And DrawItemState.Selected) <> 0
            Using b As New SolidBrush(If(elegido, _sel, If(e.Index Mod 2 = 0, BackColor, _back2)))
                g.FillRectangle(b, e.Bounds)
            End Using
            Dim r As Rectangle = Rectangle.Inflate(e.Bounds, -3, -2)
            Dim item As Object = Items(e.Index)
            If _muestraColor AndAlso TypeOf item Is Color Then
                Dim cuadro As New Rectangle(r.X, r.Y, Font.Height, Font.Height)
                Using b As New SolidBrush(CType(item, Color)) : g.FillRectangle(b, cuadro) : End Using
                g.DrawRectangle(Pens.Black, cuadro)
                r.X += cuadro.Width + 4 : r.Width -= cuadro.Width + 4
            End If
            If negrita Is Nothing Then negrita = New Font(Font, FontStyle.Bold)
            Dim l() As String = lineas(e.Index)
            Dim texto As Color = If(Enabled, ForeColor, SystemColors.GrayText)
            For i As Integer = 0 To l.Length - 1
                Dim f As Font = If(_resalta AndAlso i = 0 AndAlso l.Length > 1, negrita, Font)
                TextRenderer.DrawText(g, l(i), f, New Rectangle(r.X, r.Y + i * Font.Height, r.Width, Font.Height), texto,
                                      TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
            Next
            If elegido AndAlso (e.State And DrawItemState.Focus) <> 0 Then ControlPaint.DrawFocusRectangle(g, e.Bounds)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            eligeItem()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso Not e.Handled Then eligeItem()
        End Sub

        Private Sub eligeItem()
            If SelectedIndex < 0 Then Return
            Dim o As Object = SelectedItem
            If EditMode Then RaiseEvent Editar(o) Else RaiseEvent ShowFull(o)
        End Sub
    End Class
End Namespace
