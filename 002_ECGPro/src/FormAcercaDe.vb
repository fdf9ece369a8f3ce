''' <summary>
''' About window for the application. CargaForm sets the title, skin, screen fit and background,
''' then registers the form with ECGPro. PreparaForm runs the base preparation and fills labels with
''' the version, the OS name, the first processor's name and speed read from the registry, and the
''' installed RAM. F1 and F9 act as the Back and Exit buttons. Closing the window is cancelled
''' unless salirDelPrograma returns True.
''' </summary>
Public Class FormAcercaDe
    '===============================================
    Public Overrides Sub CargaForm()
        Me.Text = My.Application.Info.AssemblyName.ToUpper
        MyBase.skin = ECGPro.selectedColorSkin
        Me.fitScreen()
        Me.TableFondo.BackgroundImage = My.Resources.bitmap_fondo_vet
        ECGPro.CargaFormulario(Me, 0)
        Me.ShowInTaskbar = True
    End Sub
    '===============================================
    Public Overrides Sub PreparaForm()
        ' Base preparation runs first, so the label text set below is applied on top of it.
        MyBase.PreparaForm()
        updateText(Me.LabelVersion, ECGPro.version.Trim)
        updateText(Me.LabelOS, My.Computer.Info.OSFullName.Trim)
        Dim reg As New CLASS_REG
        Dim strMhz As String
        Dim textoCPU As String
        Try
            ' Reads the processor name of the first CPU key under HKEY_LOCAL_MACHINE. strMhz
            ' receives the name here and is reused for the speed below.
            reg.ReadValue(reg.HKeyLocalMachine _
                          , "hardware\description\system\centralprocessor\0" _
                          , "processornamestring", strMhz)
            textoCPU = strMhz
            reg.ReadValue(reg.HKeyLocalMachine _
                           , "hardware\description\system\centralprocessor\0" _
                           , "~mhz", strMhz)
            ' Appends the speed in brackets, for example a name followed by " (3400Mhz)".
            textoCPU = textoCPU & " (" & strMhz & "Mhz)"
            updateText(Me.LabelPC, textoCPU.Trim)

            strMhz = My.Computer.Info.TotalPhysicalMemory
            Dim memoriaMBytes As Long
            ' Megabytes rounded to a whole Long: 8589934592 bytes / 1024 /
            ' 1024 = 8192, shown as "8192.00 Mbytes (8.00 Gbytes)".
            memoriaMBytes = Val(strMhz) / 1024
            ' Each division is assigned back to a Long, so it is rounded twice.
            memoriaMBytes = memoriaMBytes / 1024

            textoCPU = "RAM: " & Format(memoriaMBytes, "#.00") _
                & " Mbytes (" & Format(memoriaMBytes / 1024, "#.00") & " Gbytes)"
            ' If any registry or memory read throws, the handler below ends the method and the
            ' remaining labels keep their earlier text.
            updateText(Me.LabelPC2, textoCPU.Trim)
        Catch ex As Exception

        End Try
    End Sub

    '=================================================

    Private Sub FormAcercaDe_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        restaurar(Me)
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keys are ignored while the form is fully transparent.
        If Me.Opacity = 0 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.F1
                ' F1 counts as Back only while that button is enabled and visible.
                If Me.BotonVolver.Enabled And Me.BotonVolver.Visible _
                    Then Me.BotonVolver_Click() : Exit Sub
            Case Keys.F9
                If Me.BotonSalir.Enabled And Me.BotonSalir.Visible _
                     Then Me.BotonSalir_Click() : Exit Sub
            Case Else
                Exit Sub
        End Select
    End Sub
    '========================================================================

    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The window closes only when salirDelPrograma returns True.
        e.Cancel = Not salirDelPrograma()
    End Sub
    '************************************************************************

    Private Sub BotonVolver_Click() Handles BotonVolver.Click
        ' The main form is prepared before it is shown, so it appears with fresh content.
        FormPrincipal.PreparaForm()
        MuestraForm(FormPrincipal, Me)
    End Sub

    Private Sub BotonSalir_Click() Handles BotonSalir.Click
        If MsgBox(mainStrings.GetString("confirma_salir"), MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                  mainStrings.GetString("salir_programa").ToUpper) _
        = MsgBoxResult.Yes Then
            EndProgram()
        End If
    End Sub

    Private Sub BotonAyuda_Click() Handles BotonAyuda.Click
        Dim file As String = My.Application.Info.DirectoryPath & "\help\EcgProVet.chm"
        ' Opens the help file in the program's help folder at its table of contents.
        Help.ShowHelp(Me, file, HelpNavigator.TableOfContents, "")
        Exit Sub
    End Sub

    Private Sub BotonVolver_Click(sender As Object, e As EventArgs) Handles BotonVolver.Click

    End Sub

    Private Sub BotonSalir_Click(sender As Object, e As EventArgs) Handles BotonSalir.Click

    End Sub
End Class
