Imports ownControls
Imports System.Windows.Forms

''' <summary>
''' Botón en la barra de tareas de la pantalla que modPantalla.minimizar saca de la vista. It is
''' never seen (opacity 0); activating it activates that screen, whose Activated handler calls
''' modPantalla.restaurar, bringing it back and hiding this form.
''' </summary>
Public Class FORM_DUMMY
    Inherits formPlus

    Public Overrides Sub CargaForm()
        Me.Text = My.Application.Info.AssemblyName.ToUpper
        CargaFormulario(Me, 0)
        Me.ShowInTaskbar = True
    End Sub

    Private Sub FORM_DUMMY_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        For Each f As Form In Application.OpenForms
            If f IsNot Me AndAlso f.Visible AndAlso TypeOf f Is formPlus _
                AndAlso Not Screen.AllScreens.Any(Function(s) s.Bounds.IntersectsWith(f.Bounds)) Then
                f.Activate()
                Exit For
            End If
        Next
    End Sub

End Class
