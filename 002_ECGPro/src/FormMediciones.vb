' Drives a manual ECG interval-measurement panel for whichever study form opened it, stored in
' callerForm, reading and writing the measurement marks kept on the shared modComunicaciones.ecg
' object. Pressing the measure button zeroes every mark, sets estado_mediciones to its first step
' and switches the caller's gECG canvas into ruler mode. Once measurements exist, the numeric
' controls show each mark as an offset from ecg.medicionesComienzo, and editing one writes the
' absolute position back and redraws. Accept and Cancel both restore the caller's normal
' time-ruler display, re-enable rhythm navigation, clear callerForm and raise MedicionesClosed.
' callerForm must be assigned before PreparaForm runs, or every caller-specific step is skipped.
Imports ownControls.skin
Public Class FormMediciones
    Inherits ownControls.formPlus
#Region "DECLARACIONES"
    ''' <summary>
    ''' Steps of the measurement sequence; within this class only COMIENZO_COMPLEJO is ever
    ''' assigned, when a new measurement starts.
    ''' </summary>
    Public Enum estados
        NADA
        COMIENZO_COMPLEJO
        FIN_COMPLEJO
        INICIO_ONDA_P
        FIN_ONDA_P
        INICIO_ONDA_Q
        PUNTO_R
        PUNTO_J
        INICIO_ONDA_T
        FIN_ONDA_T
        PROXIMO_R
    End Enum
    ''' <summary>
    ''' Public so code outside the form can read the current step; here it is set only in
    ''' BotonMedir_Click.
    ''' </summary>
    Public estado_mediciones As estados
    ''' <summary>
    ''' Raised by both Accept and Cancel, after callerForm has already been cleared, so handlers
    ''' cannot reach the caller through this form.
    ''' </summary>
    Public Event MedicionesClosed()
    ''' <summary>
    ''' Compared by reference against the My.Forms backing fields m_FormVerEstudio and
    ''' m_FormEstudio, which does not create default instances the way reading My.Forms.FormX would.
    ''' If it matches neither, including Nothing, the caller-specific branches do nothing.
    ''' </summary>
    Public callerForm As System.Windows.Forms.Form = Nothing
#End Region

    Public Overrides Sub CargaForm()
        Me.skin = selectedColorSkin
        modMain.CargaFormulario(Me, 0)
        Me.ShowInTaskbar = True
    End Sub
    ''' <summary>
    ''' Sets the button layout, then reflects the shared ecg measurement state: with no measurements
    ''' the button offers to start and the references are disabled; with measurements it offers to
    ''' clear them, shows the rhythm-channel summary and draws the marks on the caller. Any other
    ''' state leaves only the generic button setup.
    ''' </summary>
    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()
        Me.TopMost = True
        Dim areaPantalla As Rectangle = Screen.FromControl(Me).WorkingArea
        ' CInt rounds the third of the screen's working width, e.g. 1366 / 3 = 455.33 gives a
        ' minimum width of 455 pixels with no height limit.
        Me.TableFondo.MinimumSize = New Size(CInt(areaPantalla.Width / 3.0), 0)
        Me.sendToScreenCorner_BottomRight()
        Me.BotonCancelar.Visible = True
        Me.BotonAceptar.Visible = True
        Me.BotonAceptar.Enabled = True
        ' The skip button starts hidden and nothing in this class shows it again.
        Me.BotonSaltear.Visible = False
        Me.BotonMedir.Enabled = True
        Select Case modComunicaciones.ecg.medicionesEstado
            Case Global.ecg.ecg.mediciones_estados.SIN_MEDICIONES
                Me.BotonMedir.Text = modMain.mainStrings.GetString("realizar_mediciones")
                Me.TextMediciones.Text = modMain.mainStrings.GetString("sin_mediciones")
                Me.deshabilitaReferencias()
            Case Global.ecg.ecg.mediciones_estados.CON_MEDICIONES
                Me.BotonMedir.Text = modMain.mainStrings.GetString("borrar_mediciones")
                Me.TextMediciones.Text = modComunicaciones.ecg.mediciones_getString(modComunicaciones.ecg.canalRitmoStr)
                Me.habilitaReferencias()
                ' Navigation on the caller's rhythm graph is turned off before the marks are
                ' drawn; Accept, Cancel and clearing turn it back on.
                If (Me.callerForm Is My.Forms.m_FormVerEstudio) Then
                    FormVerEstudio.gRitmo.navegar = False
                ElseIf (Me.callerForm Is My.Forms.m_FormEstudio) Then
                    FormEstudio.gRitmo.navegar = False
                End If
                Me.dibujaMediciones()
        End Select
    End Sub
    ''' <summary>
    ''' Puts the caller's ECG canvas back in normal viewing mode: 6 mm left margin, a single time
    ''' ruler, no rulers or dimension marks, reapplied amplitude, presentation and speed, redrawn
    ''' titles, navigation re-enabled at position 0. The measurement marks in ecg are not touched,
    ''' so both Accept and Cancel keep them.
    ''' </summary>
    Private Sub BotonAceptar_Click() _
    Handles BotonAceptar.Click
        If (Me.callerForm Is My.Forms.m_FormVerEstudio) Then
            With FormVerEstudio
                .gECG.leftMargin_mm = 6.0!
                .gECG.showRuler = ownControls.canvas.ruler.tipos.TIEMPO_
                .gECG.showAllRulers = False
                .gECG.rulers.Clear()
                .gECG.cotas.Clear()
                .configuraAmplitud()
                .configuraPresentacion()
                .configuraVelocidad()
                modComunicaciones.ecg.dibujaTitulosECG(.gECG, modComunicaciones.ecg.Presentacion, True)
                .gRitmo.navegar = True
                .gRitmo_navegaCurva(0)
            End With
        ElseIf (Me.callerForm Is My.Forms.m_FormEstudio) Then
            With FormEstudio
                .gECG.leftMargin_mm = 6.0!
                .gECG.showRuler = ownControls.canvas.ruler.tipos.TIEMPO_
                .gECG.showAllRulers = False
                .gECG.rulers.Clear()
                .gECG.cotas.Clear()
                .configuraAmplitud()
                .configuraPresentacion()
                .configuraVelocidad()
                modComunicaciones.ecg.dibujaTitulosECG(.gECG, modComunicaciones.ecg.Presentacion, True)
                .gRitmo.navegar = True
                .gRitmo_navegaCurva(0)
            End With
        End If
        ' Cleared before the form is hidden, so any later dibujaMediciones call matches no caller
        ' and draws nothing until a new caller is assigned.
        Me.callerForm = Nothing
        modPantalla.MuestraForm(Nothing, Me)
        RaiseEvent MedicionesClosed()
    End Sub
    ''' <summary>
    ''' Performs exactly the same restore and close steps as BotonAceptar_Click; a change to one
    ''' should usually be made to both.
    ''' </summary>
    Private Sub BotonCancelar_Click() _
    Handles BotonCancelar.Click
        If (Me.callerForm Is My.Forms.m_FormVerEstudio) Then
            With FormVerEstudio
                .gECG.leftMargin_mm = 6.0!
                .gECG.showRuler = ownControls.canvas.ruler.tipos.TIEMPO_
                .gECG.showAllRulers = False
                .gECG.rulers.Clear()
                .gECG.cotas.Clear()
                .configuraAmplitud()
                .configuraPresentacion()
                .configuraVelocidad()
                modComunicaciones.ecg.dibujaTitulosECG(.gECG, modComunicaciones.ecg.Presentacion, True)
                .gRitmo.navegar = True
                .gRitmo_navegaCurva(0)
            End With
        ElseIf (Me.callerForm Is My.Forms.m_FormEstudio) Then
            With FormEstudio
                .gECG.leftMargin_mm = 6.0!
                .gECG.showRuler = ownControls.canvas.ruler.tipos.TIEMPO_
                .gECG.showAllRulers = False
                .gECG.rulers.Clear()
                .gECG.cotas.Clear()
                .configuraAmplitud()
                .configuraPresentacion()
                .configuraVelocidad()
                modComunicaciones.ecg.dibujaTitulosECG(.gECG, modComunicaciones.ecg.Presentacion, True)
                .gRitmo.navegar = True
                .gRitmo_navegaCurva(0)
            End With
        End If
        Me.callerForm = Nothing
        modPantalla.MuestraForm(Nothing, Me)
        RaiseEvent MedicionesClosed()
    End Sub
    ''' <summary>
    ''' The button's own caption acts as its mode: the uppercased text is compared against the
    ''' uppercased localized strings, so changing either string resource or setting other text on
    ''' the button makes the click do nothing.
    ''' </summary>
    Private Sub BotonMedir_Click() _
    Handles BotonMedir.Click
        Select Case Me.BotonMedir.Text.ToUpper
            Case modMain.mainStrings.GetString("realizar_mediciones").ToUpper
                ' While points are being picked, measure and Accept are disabled, leaving Cancel
                ' as the way to close the panel.
                Me.BotonMedir.Enabled = False
                Me.BotonAceptar.Enabled = False
                Me.BotonCancelar.Visible = True
                ' Zero marks a point as unset, matching preparaNumericsReferencias, which only
                ' fills a control whose mark is greater than 0.
                modComunicaciones.ecg.mediciones_inicioOndaP = 0
                modComunicaciones.ecg.mediciones_finOndaP = 0
                modComunicaciones.ecg.mediciones_inicioOndaQ = 0
                modComunicaciones.ecg.mediciones_puntoR = 0
                modComunicaciones.ecg.mediciones_puntoJ = 0
                modComunicaciones.ecg.mediciones_inicioOndaT = 0
                modComunicaciones.ecg.mediciones_finOndaT = 0
                modComunicaciones.ecg.mediciones_proximoPuntoR = 0
                Me.estado_mediciones = estados.COMIENZO_COMPLEJO
                Me.TextMediciones.Text = modMain.mainStrings.GetString("seleccione_comienzo_complejo")
                If (Me.callerForm Is My.Forms.m_FormVerEstudio) Then
                    With FormVerEstudio
                        ' The caller's canvas switches from the time ruler to X_VALUE rulers with
                        ' all rulers shown, and its save button is enabled.
                        .gECG.rulers.Clear()
                        .gECG.showRuler = ownControls.canvas.ruler.tipos.X_VALUE
                        .gECG.showAllRulers = True
                        .BotonGuardar.Enabled = True
                    End With
                ElseIf (Me.callerForm Is My.Forms.m_FormEstudio) Then
                    With FormEstudio
                        .gECG.rulers.Clear()
                        .gECG.showRuler = ownControls.canvas.ruler.tipos.X_VALUE
                        .gECG.showAllRulers = True
                        .BotonGuardar.Enabled = True
                    End With
                End If
            ' Clearing disables the references and wipes the stored measurements, then restores
            ' the caller's canvas as Accept does, and also enables its save button. The caption is
            ' reset last, so the next click starts a new measurement.
            Case modMain.mainStrings.GetString("borrar_mediciones").ToUpper
                Me.deshabilitaReferencias()
                modComunicaciones.ecg.mediciones_clear()
                If (Me.callerForm Is My.Forms.m_FormVerEstudio) Then
                    With FormVerEstudio
                        .gECG.showRuler = ownControls.canvas.ruler.tipos.TIEMPO_
                        .gECG.rulers.Clear()
                        .gECG.cotas.Clear()
                        .gECG.showAllRulers = False
                        .gRitmo.navegar = True
                        .configuraAmplitud()
                        .configuraPresentacion()
                        .configuraVelocidad()
                        modComunicaciones.ecg.dibujaTitulosECG(.gECG, modComunicaciones.ecg.Presentacion, True)
                        .gRitmo_navegaCurva(0)
                        .BotonGuardar.Enabled = True
                    End With
                ElseIf (Me.callerForm Is My.Forms.m_FormEstudio) Then
                    With FormEstudio
                        .gECG.showRuler = ownControls.canvas.ruler.tipos.TIEMPO_
                        .gECG.rulers.Clear()
                        .gECG.cotas.Clear()
                        .gECG.showAllRulers = False
                        .gRitmo.navegar = True
                        .configuraAmplitud()
                        .configuraPresentacion()
                        .configuraVelocidad()
                        modComunicaciones.ecg.dibujaTitulosECG(.gECG, modComunicaciones.ecg.Presentacion, True)
                        .gRitmo_navegaCurva(0)
                        .BotonGuardar.Enabled = True
                    End With
                End If
                Me.BotonMedir.Text = modMain.mainStrings.GetString("realizar_mediciones")
                Me.TextMediciones.Text = modMain.mainStrings.GetString("sin_mediciones")
        End Select
    End Sub
    ''' <summary>
    ''' Passes a dummy ruler at (0, 0) with continuar False to the caller's own gECG_rulerAdded
    ''' handler, the same entry point used when a ruler is added on the canvas.
    ''' </summary>
    Private Sub BotonSaltear_Click() _
Handles BotonSaltear.Click
        Dim continuar As Boolean = False
        Dim dummy As New ownControls.canvas.ruler
        dummy.X = 0
        dummy.Y = 0
        If (Me.callerForm Is My.Forms.m_FormVerEstudio) Then
            FormVerEstudio.gECG_rulerAdded(dummy, continuar)
        ElseIf (Me.callerForm Is My.Forms.m_FormEstudio) Then
            FormEstudio.gECG_rulerAdded(dummy, continuar)
        End If
    End Sub
    ''' <summary>
    ''' Repeats the bottom-right placement from PreparaForm once the form is actually on screen.
    ''' </summary>
    Private Sub FormMediciones_Shown(sender As Object, e As EventArgs) _
    Handles Me.Shown
        Me.sendToScreenCorner_BottomRight()
    End Sub
    ''' <summary>
    ''' The two reference methods differ only in TableReferencias.Enabled. That flag also gates the
    ''' time rulers drawn by dibujaMediciones, and both methods refill the numeric controls from the
    ''' current marks.
    ''' </summary>
    Public Sub deshabilitaReferencias()
        Me.TableReferencias.Enabled = False
        Me.preparaNumericsReferencias()
    End Sub
    Public Sub habilitaReferencias()
        Me.TableReferencias.Enabled = True
        Me.preparaNumericsReferencias()
    End Sub
    ''' <summary>
    ''' Converts each absolute mark into a position inside the measurement window. The minimum is
    ''' always 1, the maximum is fin minus comienzo, and the value is the mark minus comienzo.
    ''' Example: comienzo 1000, fin 1500 and puntoR 1230 give a range of 1 to 500 with the value
    ''' 230. An unset mark, or a window without both ends above 0, gives 0, 0, 0.
    ''' </summary>
    Private Sub preparaNumericsReferencias()
        If (CLng(ecg.medicionesComienzo) > 0 And CLng(ecg.medicionesFin) > 0) Then
            Dim comienzo As Integer = CInt(ecg.medicionesComienzo)
            Dim fin As Integer = CInt(ecg.medicionesFin)
            If (CLng(ecg.mediciones_inicioOndaP) > 0) Then
                ' comienzo - comienzo + 1 always evaluates to 1.
                Me.NumericInicioOndaP.setValue(New Decimal(comienzo - comienzo + 1), New Decimal(fin - comienzo), New Decimal(CLng(ecg.mediciones_inicioOndaP) - comienzo))
            Else
                Me.NumericInicioOndaP.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            End If
            If (CLng(ecg.mediciones_finOndaP) > 0) Then
                Me.NumericFinOndaP.setValue(New Decimal(comienzo - comienzo + 1), New Decimal(fin - comienzo), New Decimal(CLng(ecg.mediciones_finOndaP) - comienzo))
            Else
                Me.NumericFinOndaP.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            End If
            If (CLng(ecg.mediciones_inicioOndaQ) > 0) Then
                Me.NumericInicioOndaQ.setValue(New Decimal(comienzo - comienzo + 1), New Decimal(fin - comienzo), New Decimal(CLng(ecg.mediciones_inicioOndaQ) - comienzo))
            Else
                Me.NumericInicioOndaQ.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            End If
            If (CLng(ecg.mediciones_puntoR) > 0) Then
                Me.NumericPuntoR.setValue(New Decimal(comienzo - comienzo + 1), New Decimal(fin - comienzo), New Decimal(CLng(ecg.mediciones_puntoR) - comienzo))
            Else
                Me.NumericPuntoR.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            End If
            If (CLng(ecg.mediciones_puntoJ) > 0) Then
                Me.NumericPuntoJ.setValue(New Decimal(comienzo - comienzo + 1), New Decimal(fin - comienzo), New Decimal(CLng(ecg.mediciones_puntoJ) - comienzo))
            Else
                Me.NumericPuntoJ.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            End If
            If (CLng(ecg.mediciones_inicioOndaT) > 0) Then
                Me.NumericInicioOndaT.setValue(New Decimal(comienzo - comienzo + 1), New Decimal(fin - comienzo), New Decimal(CLng(ecg.mediciones_inicioOndaT) - comienzo))
            Else
                Me.NumericInicioOndaT.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            End If
            If (CLng(ecg.mediciones_finOndaT) > 0) Then
                Me.NumericFinOndaT.setValue(New Decimal(comienzo - comienzo + 1), New Decimal(fin - comienzo), New Decimal(CLng(ecg.mediciones_finOndaT) - comienzo))
            Else
                Me.NumericFinOndaT.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            End If
            If (CLng(ecg.mediciones_proximoPuntoR) > 0) Then
                Me.NumericProximoR.setValue(New Decimal(comienzo - comienzo + 1), New Decimal(fin - comienzo), New Decimal(CLng(ecg.mediciones_proximoPuntoR) - comienzo))
            Else
                Me.NumericProximoR.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            End If
        Else
            Me.NumericInicioOndaP.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            Me.NumericFinOndaP.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            Me.NumericInicioOndaQ.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            Me.NumericPuntoR.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            Me.NumericPuntoJ.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            Me.NumericInicioOndaT.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            Me.NumericFinOndaT.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
            Me.NumericProximoR.setValue(Decimal.Zero, Decimal.Zero, Decimal.Zero)
        End If
    End Sub
    ''' <summary>
    ''' Inverse of preparaNumericsReferencias: the absolute mark is comienzo plus the control value,
    ''' e.g. 1000 + 230 = 1230. A value of 0 is ignored, so zeroing the controls never overwrites a
    ''' stored mark.
    ''' </summary>
    Private Sub NumericInicioOndaP_ValueChanged(sender As Object, e As EventArgs) _
    Handles NumericInicioOndaP.ValueChanged
        If (Me.NumericInicioOndaP.valor > 0) Then
            modComunicaciones.ecg.mediciones_inicioOndaP = CUInt(ecg.medicionesComienzo + Me.NumericInicioOndaP.valor)
            Me.dibujaMediciones()
        End If
    End Sub
    Private Sub NumericFinOndaP_ValueChanged(sender As Object, e As EventArgs) _
    Handles NumericFinOndaP.ValueChanged
        If (Me.NumericFinOndaP.valor > 0) Then
            modComunicaciones.ecg.mediciones_finOndaP = CUInt(ecg.medicionesComienzo + Me.NumericFinOndaP.valor)
            Me.dibujaMediciones()
        End If
    End Sub
    Private Sub NumericInicioOndaQ_ValueChanged(sender As Object, e As EventArgs) _
    Handles NumericInicioOndaQ.ValueChanged
        If (Me.NumericInicioOndaQ.valor > 0) Then
            modComunicaciones.ecg.mediciones_inicioOndaQ = CUInt(ecg.medicionesComienzo + Me.NumericInicioOndaQ.valor)
            Me.dibujaMediciones()
        End If
    End Sub
    Private Sub NumericPuntoR_ValueChanged(sender As Object, e As EventArgs) _
    Handles NumericPuntoR.ValueChanged
        If (Me.NumericPuntoR.valor > 0) Then
            ' CType to UInt32 is the same conversion as the CUInt used by the other handlers.
            modComunicaciones.ecg.mediciones_puntoR = CType(ecg.medicionesComienzo + Me.NumericPuntoR.valor, UInt32)
            Me.dibujaMediciones()
        End If
    End Sub
    Private Sub NumericPuntoJ_ValueChanged(sender As Object, e As EventArgs) _
    Handles NumericPuntoJ.ValueChanged
        If (Me.NumericPuntoJ.valor > 0) Then
            modComunicaciones.ecg.mediciones_puntoJ = CUInt(ecg.medicionesComienzo + Me.NumericPuntoJ.valor)
            Me.dibujaMediciones()
        End If
    End Sub
    Private Sub NumericInicioOndaT_ValueChanged(sender As Object, e As EventArgs) _
    Handles NumericInicioOndaT.ValueChanged
        If (Me.NumericInicioOndaT.valor > 0) Then
            modComunicaciones.ecg.mediciones_inicioOndaT = CUInt(ecg.medicionesComienzo + Me.NumericInicioOndaT.valor)
            Me.dibujaMediciones()
        End If
    End Sub
    Private Sub NumericFinOndaT_ValueChanged(sender As Object, e As EventArgs) _
    Handles NumericFinOndaT.ValueChanged
        If (Me.NumericFinOndaT.valor > 0) Then
            modComunicaciones.ecg.mediciones_finOndaT = CUInt(ecg.medicionesComienzo + Me.NumericFinOndaT.valor)
            Me.dibujaMediciones()
        End If
    End Sub
    ''' <summary>
    ''' Same offset-to-absolute conversion as the other handlers, for the next R point.
    ''' </summary>
    Private Sub NumericProximoR_ValueChanged(sender As Object, e As EventArgs) _
    Handles NumericProximoR.ValueChanged
        If (Me.NumericProximoR.valor > 0) Then
            modComunicaciones.ecg.mediciones_proximoPuntoR = CUInt(ecg.medicionesComienzo + Me.NumericProximoR.valor)
            Me.dibujaMediciones()
        End If
    End Sub
    ''' <summary>
    ''' Redraws so the time rulers appear or disappear at once.
    ''' </summary>
    Private Sub CheckReglasTiempo_CheckedChanged(sender As Object, e As EventArgs) _
    Handles CheckReglasTiempo.CheckedChanged
        Me.dibujaMediciones()
    End Sub
    ''' <summary>
    ''' Draws the stored marks for the rhythm channel on the caller's ECG canvas. Time rulers are
    ''' requested only when the reference table is enabled and the time-rules box is checked. With
    ''' no matching caller nothing is drawn.
    ''' </summary>
    Private Sub dibujaMediciones()
        If (Me.callerForm Is My.Forms.m_FormVerEstudio) Then
            With FormVerEstudio
                ecg.mediciones_draw(.gECG, modComunicaciones.ecg.canalRitmoStr, 0.5!, True, Me.TableReferencias.Enabled And Me.CheckReglasTiempo.Checked)
            End With
        ElseIf (Me.callerForm Is My.Forms.m_FormEstudio) Then
            With FormEstudio
                ecg.mediciones_draw(.gECG, modComunicaciones.ecg.canalRitmoStr, 0.5!, True, Me.TableReferencias.Enabled And Me.CheckReglasTiempo.Checked)
            End With
        End If
    End Sub

End Class
