' Stand-in for the outside library ownControls (formPlus, the base of every form), written from its
' callers in 002_ECGPro (every form, modPantalla: cambiarIdioma, minimizar, restaurar, MiCombo...).
Imports System.ComponentModel
Imports System.Reflection

Namespace ownControls

    ''' <summary>
    ''' The program's form. CargaForm runs once, before the first PreparaForm (the callers prepare a form
    ''' before they first show it, drawing on it) or else on Load; callers run PreparaForm each time before they
    ''' show it; showAsDialog shows it modally. Every formPlus made is kept in formList so that a
    ''' language change reaches all of them (actualizaIdioma). KeyPreview is on: the forms answer
    ''' their function keys in their own KeyDown.
    ''' </summary>
    Public Class formPlus
        Inherits Form

        Public Shared formList As New List(Of formPlus)

        Private cargado As Boolean
        Private fuera As Boolean, lugarAntes As Point, estadoAntes As FormWindowState
        Private arrastre As Point?

        ''' <summary>When True the form is dragged by pressing the mouse anywhere on its own surface.</summary>
        Public Property Moveable As Boolean
        ''' <summary>When True, maximizing fits the form to the screen's working area instead.</summary>
        Public Property interceptMaximize As Boolean

        Public Sub New()
            KeyPreview = True
            formList.Add(Me)
            AddHandler Disposed, Sub() formList.Remove(Me)
        End Sub

        ''' <summary>One-time setup; runs before the first PreparaForm or, if none came first, on the first Load.</summary>
        Public Overridable Sub CargaForm()
        End Sub

        ''' <summary>Readies the form before it is shown: the focus goes back to the form itself.</summary>
        Public Overridable Sub PreparaForm()
            carga()
            ActiveControl = Nothing
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            carga()
            MyBase.OnLoad(e)
        End Sub

        Private Sub carga()
            If Not cargado Then
                cargado = True
                CargaForm()
            End If
        End Sub

        ''' <summary>
        ''' Shows the form modally (hiding it first if it was open) and returns how it closed. A form not
        ''' loaded yet runs CargaForm before its window exists: under Mono a dialog whose CargaForm changes
        ''' ShowInTaskbar during its modal Load re-creates its window and leaves the old one on screen.
        ''' </summary>
        Public Function showAsDialog() As DialogResult
            If Visible Then Hide()
            If Not cargado Then cargado = True : CargaForm()
            Return ShowDialog()
        End Function

        ''' <summary>A dialog whose designer starts it transparent becomes opaque once on screen.</summary>
        Protected Overrides Sub OnShown(e As EventArgs)
            MyBase.OnShown(e)
            If Modal AndAlso Opacity < 1 Then Opacity = 1
        End Sub

        Private _skin As skin = ownControls.skin.colorSkin_standard

        ''' <summary>The colour skin; the forms set modColores.selectedColorSkin, which colours their controls.</summary>
        Public Property skin As skin
            Get
                Return _skin
            End Get
            Set(value As skin)
                _skin = value
                value.aplica(Controls)
            End Set
        End Property

        ''' <summary>
        ''' Re-reads the form's localized resources in the current UI culture: the designer's
        ''' ApplyResources again for the form ("$this"), every control and toolstrip item by Name, and
        ''' the tooltips. The form keeps its place and size. A form without resources is left as it is.
        ''' </summary>
        Public Sub actualizaIdioma()
            Dim rm As New ComponentResourceManager(Me.GetType())
            Try
                If rm.GetResourceSet(Globalization.CultureInfo.InvariantCulture, True, True) Is Nothing Then Return
            Catch ex As Resources.MissingManifestResourceException
                Return
            End Try
            Dim lugar As Rectangle = Bounds, estado As FormWindowState = WindowState
            Dim tips As List(Of ToolTip) = (From f In Me.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                                            Where GetType(ToolTip).IsAssignableFrom(f.FieldType)
                                            Select CType(f.GetValue(Me), ToolTip)).Where(Function(t) t IsNot Nothing).ToList
            SuspendLayout()
            rm.ApplyResources(Me, "$this")
            aplicaRecursos(rm, Controls, tips)
            ResumeLayout(True)
            WindowState = estado
            If estado = FormWindowState.Normal Then Bounds = lugar
        End Sub

        Private Sub aplicaRecursos(rm As ComponentResourceManager, cs As Control.ControlCollection, tips As List(Of ToolTip))
            For Each c As Control In cs
                If c.Name <> "" Then
                    rm.ApplyResources(c, c.Name)
                    Dim t As String = rm.GetString(c.Name & ".ToolTip")
                    If t IsNot Nothing Then tips.ForEach(Sub(tt) tt.SetToolTip(c, t))
                End If
                If TypeOf c Is ToolStrip Then
                    For Each it As ToolStripItem In DirectCast(c, ToolStrip).Items
                        If it.Name <> "" Then rm.ApplyResources(it, it.Name)
                    Next
                End If
                If TypeOf c Is conTooltip Then DirectCast(c, conTooltip).actualizaTooltip()
                aplicaRecursos(rm, c.Controls, tips)
            Next
        End Sub

        ''' <summary>Fills the working area of the form's screen.</summary>
        Public Sub fitScreen()
            Dim area As Rectangle = Screen.FromControl(Me).WorkingArea
            WindowState = FormWindowState.Normal
            Bounds = area
        End Sub

        ''' <summary>Moves the form off every screen, remembering where it was (see getInScreen).</summary>
        Public Sub sendOutScreen()
            If fuera Then Return
            lugarAntes = Location : estadoAntes = WindowState : fuera = True
            WindowState = FormWindowState.Normal
            Dim v As Rectangle = SystemInformation.VirtualScreen
            Location = New Point(v.Left - Width - 10, v.Top - Height - 10)
        End Sub

        ''' <summary>Brings back a form sent out by sendOutScreen; otherwise does nothing.</summary>
        Public Sub getInScreen()
            If Not fuera Then Return
            fuera = False
            Location = lugarAntes
            WindowState = estadoAntes
        End Sub

        Public Sub sendToScreenCorner_BottomRight()
            Dim area As Rectangle = Screen.FromControl(Me).WorkingArea
            Location = New Point(area.Right - Width, area.Bottom - Height)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If interceptMaximize AndAlso WindowState = FormWindowState.Maximized Then fitScreen()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If Moveable AndAlso e.Button = MouseButtons.Left Then arrastre = e.Location
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If arrastre.HasValue Then Location = New Point(Left + e.X - arrastre.Value.X, Top + e.Y - arrastre.Value.Y)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            arrastre = Nothing
        End Sub
    End Class
End Namespace
