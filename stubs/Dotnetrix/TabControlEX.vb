' Stand-in for the outside library Dotnetrix (its tab controls), written from its callers in
' 002_ECGPro (the designers of FormPrincipal, FormNuevoEstudio and FormOpcionesECG).
Imports System.Drawing.Drawing2D

Namespace Dotnetrix.Controls

    ''' <summary>How the tab headers are drawn: plain boxes, or OneNote-like tabs slanted on the left.</summary>
    Public Enum TabAppearanceEX
        Flat
        OneNote
    End Enum

    Public Class TabPageEX
        Inherits TabPage
    End Class

    ''' <summary>
    ''' A TabControl whose headers it draws itself (unless UseVisualStyles): TabColor behind the tabs,
    ''' SelectedTabColor and SelectedTabFontStyle for the chosen one, HotColor for the text of the tab
    ''' under the mouse when HotTrack is on. Transparent colours leave the system background.
    ''' </summary>
    Public Class TabControlEX
        Inherits TabControl

        Private _ap As TabAppearanceEX = TabAppearanceEX.Flat
        Private _tab As Color = Color.Transparent, _sel As Color = Color.Transparent, _hot As Color = Color.Empty
        Private _estilo As FontStyle = FontStyle.Bold
        Private _visual As Boolean
        Private hotIndex As Integer = -1

        Public Sub New()
            DrawMode = TabDrawMode.OwnerDrawFixed
        End Sub

        Public Shadows Property Appearance As TabAppearanceEX
            Get
                Return _ap
            End Get
            Set(value As TabAppearanceEX)
                _ap = value : Invalidate()
            End Set
        End Property

        Public Property TabColor As Color
            Get
                Return _tab
            End Get
            Set(value As Color)
                _tab = value : Invalidate()
            End Set
        End Property

        Public Property SelectedTabColor As Color
            Get
                Return _sel
            End Get
            Set(value As Color)
                _sel = value : Invalidate()
            End Set
        End Property

        Public Property HotColor As Color
            Get
                Return _hot
            End Get
            Set(value As Color)
                _hot = value : Invalidate()
            End Set
        End Property

        Public Property SelectedTabFontStyle As FontStyle
            Get
                Return _estilo
            End Get
            Set(value As FontStyle)
                _estilo = value : Invalidate()
            End Set
        End Property

        ''' <summary>True lets the system draw the headers; False (the designers' choice) draws them here.</summary>
        Public Property UseVisualStyles As Boolean
            Get
                Return _visual
            End Get
            Set(value As Boolean)
                _visual = value
                DrawMode = If(value, TabDrawMode.Normal, TabDrawMode.OwnerDrawFixed)
            End Set
        End Property

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim i As Integer = -1
            For k As Integer = 0 To TabCount - 1
                If GetTabRect(k).Contains(e.Location) Then i = k
            Next
            If i <> hotIndex Then hotIndex = i : Invalidate()
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            If hotIndex <> -1 Then hotIndex = -1 : Invalidate()
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= TabCount Then Return
            Dim g As Graphics = e.Graphics
            Dim r As Rectangle = GetTabRect(e.Index)
            Dim elegida As Boolean = (e.Index = SelectedIndex)
            Using p As New GraphicsPath
                If _ap = TabAppearanceEX.OneNote Then
                    Dim d As Integer = r.Height \ 2
                    p.AddPolygon({New Point(r.Left, r.Bottom), New Point(r.Left + d, r.Top), New Point(r.Right, r.Top), New Point(r.Right, r.Bottom)})
                Else
                    p.AddRectangle(r)
                End If
                g.SmoothingMode = SmoothingMode.AntiAlias
                Dim fondo As Color = If(elegida, _sel, _tab)
                If fondo.A > 0 Then
                    Using b As New SolidBrush(fondo) : g.FillPath(b, p) : End Using
                End If
                g.DrawPath(SystemPens.ControlDark, p)
            End Using
            Dim texto As Color = ForeColor
            If HotTrack AndAlso e.Index = hotIndex AndAlso Not _hot.IsEmpty Then texto = _hot
            Using f As New Font(Font, If(elegida, _estilo, Font.Style))
                TextRenderer.DrawText(g, TabPages(e.Index).Text, f, r, texto,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End Using
        End Sub
    End Class
End Namespace
