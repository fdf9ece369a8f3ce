' A modal dialog for editing ECG display settings: each option button builds a list of choices,
' lets the user pick one through MiCombo, writes the pick straight into the matching shared
' setting and then calls PreparaForm so every label is rebuilt from the current settings. Enter
' and Escape are routed to the same handlers as the OK and Cancel buttons, which close the dialog
' by setting DialogResult.
Imports System.Windows.Forms
Imports equipos
Imports ownControls
Imports fileWork

Public Class FormOpcionesECG
    Inherits formPlus

#Region "ESTADO DEL FORMULARIO"
    ''' <summary>
    ''' Status codes paired with an arbitrary value in str_estado; estado_opciones holds one such
    ''' pair for this form.
    ''' </summary>
    Public Enum estados As Integer
        PROCESANDO = 0
        TERMINADO = 1
        CANCELADO = 2
    End Enum

    Public Structure str_estado
        Public info As estados
        Public valor As Object
    End Structure

    Private estado_opciones As str_estado

#End Region


    ' INICIALIZACION FORMULARIO
    Public Overrides Sub CargaForm()
        Me.skin = selectedColorSkin

        Call modMain.CargaFormulario(Me, 0)
        Me.ShowInTaskbar = False
    End Sub

    Public Overrides Sub PreparaForm()
        ' The base preparation runs first, and then the labels are overwritten. Each picker calls
        ' this method after a change, so the labels always show the values just stored.
        MyBase.PreparaForm()
        ' PREPARA EL FORMULARIO
        ' Actualizamos parametros de textos
        Call updateText(LabelPresentacion, presentacion)
        Call updateText(LabelRitmo, canal_ritmo)
        Call updateText(LabelVel, velocidad & " " & mainStrings.GetString("mm_seg"))
        Call updateText(LabelAmp, amplitud & " " & mainStrings.GetString("cm_mv"))
        Call updateText(LabelColorECG, mainStrings.GetString(colorECG).ToUpper)
        ' Any nonzero sonidoQRS shows SI, although the picker below only ever stores 0 or 1.
        If sonidoQRS = 0 Then
            Call updateText(LabelBeep, mainStrings.GetString("no").ToUpper)
        Else
            Call updateText(LabelBeep, mainStrings.GetString("si").ToUpper)
        End If
        If mostrarLatidos = 0 Then
            Call updateText(LabelLatidos, mainStrings.GetString("no").ToUpper)
        Else
            Call updateText(LabelLatidos, mainStrings.GetString("si").ToUpper)
        End If
    End Sub

    Private Sub Boton1_Click() Handles Boton1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Boton2_Click() Handles Boton2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        '  TECLAS DE FUNCION DEL FORMULARIO
        If Me.Opacity = 0 Then Return
        Select Case e.KeyCode
            Case Keys.Enter
                Boton1_Click()
            Case Keys.Escape
                Boton2_Click()
        End Select
    End Sub

    Private Sub BotonVelocidad_Click() Handles BotonVelocidad.Click
        Dim opciones As New List(Of String)
        For Each s As String In ecg.velocidades
            opciones.Add(s & " " & mainStrings.GetString("mm_seg"))
        Next
        ' The current value is formatted exactly like the options so that it can match one of them
        ' as the preselected entry. The returned index is checked against 0..Count-1, and any
        ' other result leaves velocidad unchanged; with three speeds, for example, a result of 2
        ' picks the third.
        Dim res As Integer = MiCombo(opciones.ToArray, velocidad & " " & mainStrings.GetString("mm_seg"), "EMPTY", True)
        If res < ecg.velocidades.Count And res > -1 Then
            velocidad = ecg.velocidades.Item(res)
            Call Me.PreparaForm()
        End If
    End Sub

    Private Sub BotonAmplitud_Click() Handles BotonAmplitud.Click
        Dim opciones As New List(Of String)
        For Each s As String In ecg.amplitudes
            opciones.Add(s & " " & mainStrings.GetString("cm_mv"))
        Next
        ' The same pattern as for speed: the index maps straight back into ecg.amplitudes because
        ' the options were built from it in the same order.
        Dim res As Integer = MiCombo(opciones.ToArray, amplitud & " " & mainStrings.GetString("cm_mv"), "EMPTY", True)
        If res < ecg.amplitudes.Count And res > -1 Then
            amplitud = ecg.amplitudes.Item(res)
            Call Me.PreparaForm()
        End If
    End Sub

    Private Sub BotonPresentacion_Click() Handles BotonPresentacion.Click
        Dim opciones As New List(Of String)
        For Each s As String In ecg.presentaciones
            opciones.Add(s)
        Next
        ' The options are copied one-to-one from ecg.presentaciones, so the index can be read back
        ' from the local list.
        Dim res As Integer = MiCombo(opciones.ToArray, presentacion, "EMPTY", True)
        If res < opciones.Count And res > -1 Then
            presentacion = opciones.Item(res)
            Call Me.PreparaForm()
        End If
    End Sub

    Private Sub BotonRitmo_Click() Handles BotonRitmo.Click
        Dim opciones As New List(Of String)
        opciones.Clear()
        opciones.Add("I")
        opciones.Add("II")
        opciones.Add("III")
        opciones.Add("avR")
        opciones.Add("avL")
        opciones.Add("avF")
        opciones.Add("V")

        ' The lead names are fixed here, and the chosen text itself becomes canal_ritmo.
        Dim res As Integer = MiCombo(opciones.ToArray, canal_ritmo, "EMPTY", True)
        If res < opciones.Count And res > -1 Then
            canal_ritmo = opciones.Item(res)
            Call Me.PreparaForm()
        End If
    End Sub

    Private Sub BotonBeep_Click() Handles BotonBeep.Click
        Dim opciones As New List(Of String)
        opciones.Clear()
        opciones.Add(mainStrings.GetString("no").ToUpper)
        opciones.Add(mainStrings.GetString("si").ToUpper)
        Dim selecc As String
        If sonidoQRS = 0 Then
            selecc = mainStrings.GetString("no").ToUpper
        Else
            selecc = mainStrings.GetString("si").ToUpper
        End If


        Dim res As Integer = MiCombo(opciones.ToArray, selecc, "EMPTY", True)
        If res < opciones.Count And res > -1 Then
            ' The index doubles as the flag value, because the options are ordered NO then SI:
            ' picking SI gives 1 and NO gives 0.
            sonidoQRS = CByte(res)
            Call Me.PreparaForm()
        End If
    End Sub

    Private Sub BotonLatidos_Click() Handles BotonLatidos.Click
        Dim opciones As New List(Of String)
        opciones.Clear()
        opciones.Add(mainStrings.GetString("no").ToUpper)
        opciones.Add(mainStrings.GetString("si").ToUpper)
        Dim selecc As String
        If mostrarLatidos = 0 Then
            selecc = mainStrings.GetString("no").ToUpper
        Else
            selecc = mainStrings.GetString("si").ToUpper
        End If

        Dim res As Integer = MiCombo(opciones.ToArray, selecc, "EMPTY", True)
        If res < opciones.Count And res > -1 Then
            ' Stored as 0 or 1 by position, exactly as for sonidoQRS.
            mostrarLatidos = CByte(res)
            Call Me.PreparaForm()
        End If
    End Sub

    Private Sub BotonColorECG_Click() Handles BotonColorECG.Click
        Dim opciones As New List(Of String)
        opciones.Add(mainStrings.GetString("negro").ToUpper)
        opciones.Add(mainStrings.GetString("rojo").ToUpper)
        opciones.Add(mainStrings.GetString("verde").ToUpper)
        ' Any value other than ROJO or VERDE (compared in upper case) is replaced by NEGRO first,
        ' so the preselection lookup always uses a known colour key.
        Select Case colorECG.ToUpper
            Case "ROJO"
            Case "VERDE"
            Case Else
                colorECG = "NEGRO"
        End Select

        Dim res As Integer = MiCombo(opciones.ToArray, mainStrings.GetString(colorECG).ToUpper, "EMPTY", True)
        If res < opciones.Count And res > -1 Then
            ' Index to key follows the option order: 0 NEGRO, 1 ROJO, 2 VERDE. The stored key is
            ' what PreparaForm passes to GetString for the label.
            Select Case res
                Case 1
                    colorECG = "ROJO"
                Case 2
                    colorECG = "VERDE"
                Case Else
                    colorECG = "NEGRO"
            End Select

            Call Me.PreparaForm()
        End If
    End Sub

End Class
