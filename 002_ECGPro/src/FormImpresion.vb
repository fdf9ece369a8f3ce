' Print-options dialog: on load it copies the shared imprime_* flags into the checkboxes, and each
' checkbox change writes back to its flag once loading has finished. Accepting reads the
' orientation checkbox and, depending on opcionImpresion, prints the full study, the single-sheet
' study or the quick study, then closes with OK. alsoPrint lets a caller skip the printing itself
' and is reset to True whenever the form closes.
Imports ownControls

Public Class FormImpresion
    Inherits formPlus
    Public alsoPrint As Boolean = True

    Public Overrides Sub CargaForm()
        MyBase.skin = selectedColorSkin
        CargaFormulario(Me, 0)
        ShowInTaskbar = False
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' loaded is cleared while the checkboxes are set, so their CheckedChanged handlers do not
        ' write these same values back into the shared flags.
        loaded = False

        CheckEstudioUnaHoja.Checked = imprime_EstudioUnaHoja
        CheckInfoPaciente.Checked = imprime_InfoPaciente
        CheckInfoEstudio.Checked = imprime_InfoEstudio
        CheckMarcas.Checked = imprime_Marcas
        CheckMediciones.Checked = imprime_Mediciones
        CheckResultados.Checked = imprime_Resultados

        loaded = True
    End Sub

    Private Sub BotonOk_Click() Handles Boton1.Click
        ' NO_ASSIGNED is only a starting value, because both branches below replace it with
        ' landscape or portrait before any print call.
        Dim orientacion As ownControls.printer.ESTADOS_LANDSCAPE = ownControls.printer.ESTADOS_LANDSCAPE.NO_ASSIGNED
        If CheckApaisada.Checked Then
            orientacion = ownControls.printer.ESTADOS_LANDSCAPE.landscape
        Else
            orientacion = ownControls.printer.ESTADOS_LANDSCAPE.portrait
        End If
        Select Case opcionImpresion
            Case opcionesImpresion.ESTUDIO
                If CheckEstudioUnaHoja.Checked = False Then
                    If alsoPrint Then
                        estudioCompleto_imprimir(False, orientacion, "")
                        ' A PDF is made only when impresoraSiempreGeneraPdf is set; it uses the
                        ' same orientation as the print.
                        If impresoraSiempreGeneraPdf Then
                            generarPdf(estudioImpresion, orientacion, Me)
                        End If
                    End If
                Else
                    ' This changes the shared opcionImpresion itself, so the caller sees
                    ' ESTUDIO_UNA_HOJA afterwards even when alsoPrint is False.
                    opcionImpresion = opcionesImpresion.ESTUDIO_UNA_HOJA
                    If alsoPrint Then
                        estudioUnaHoja_imprimir(False, orientacion, "")
                        If impresoraSiempreGeneraPdf Then
                            generarPdf(estudioImpresion, orientacion, Me)
                        End If
                    End If
                End If
            Case opcionesImpresion.ESTUDIO_RAPIDO
                If alsoPrint Then
                    ' The quick-study path makes no PDF here, whatever impresoraSiempreGeneraPdf
                    ' holds.
                    estudioRapido_imprimir(False, orientacion, "")
                End If
            ' MEDIDOR does nothing here, yet the dialog still returns OK.
            Case opcionesImpresion.MEDIDOR
        End Select
        DialogResult = DialogResult.OK
    End Sub

    Private Sub BotonCancel_Click() Handles Boton2.Click
        DialogResult = DialogResult.Cancel
    End Sub
    Private Sub FormImpresion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Because of this reset, a caller's False lasts for one showing only.
        alsoPrint = True
    End Sub
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keys are ignored while the form is fully transparent.
        If Opacity = 0 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Enter
                BotonOk_Click()
            Case Keys.Escape
                BotonCancel_Click()
        End Select
    End Sub

    Private Sub CheckEstudioUnaHoja_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEstudioUnaHoja.CheckedChanged
        If loaded Then
            ' Writes happen only after OnLoad has finished; the other checkbox handlers below
            ' follow the same rule.
            imprime_EstudioUnaHoja = CheckEstudioUnaHoja.Checked
        End If
    End Sub

    Private Sub CheckInfoPaciente_CheckedChanged(sender As Object, e As EventArgs) Handles CheckInfoPaciente.CheckedChanged
        If loaded Then
            imprime_InfoPaciente = CheckInfoPaciente.Checked
        End If
    End Sub

    Private Sub CheckInfoEstudio_CheckedChanged(sender As Object, e As EventArgs) Handles CheckInfoEstudio.CheckedChanged
        If loaded Then
            imprime_InfoEstudio = CheckInfoEstudio.Checked
        End If
    End Sub

    Private Sub CheckMarcas_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMarcas.CheckedChanged
        If loaded Then
            imprime_Marcas = CheckMarcas.Checked
        End If
    End Sub

    Private Sub CheckResultados_CheckedChanged(sender As Object, e As EventArgs) Handles CheckResultados.CheckedChanged
        If loaded Then
            imprime_Resultados = CheckResultados.Checked
        End If
    End Sub

    Private Sub CheckMediciones_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMediciones.CheckedChanged
        If loaded Then
            imprime_Mediciones = CheckMediciones.Checked
        End If
    End Sub
End Class
