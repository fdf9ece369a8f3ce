Imports System.Drawing.Printing

''' <summary>
''' La impresora configurada, el informe que se va a imprimir y las partes elegidas en
''' FormImpresion.
''' </summary>
Module modImpresion

    Public Enum opcionesImpresion
        ESTUDIO
        ESTUDIO_UNA_HOJA
        ESTUDIO_RAPIDO
        MEDIDOR
        PAGINA_PRUEBA
    End Enum

    Public impresora As ownControls.printerPlus     'creada en setControlsConfig
    Public opcionImpresion As opcionesImpresion = opcionesImpresion.ESTUDIO
    Public estudioImpresion As estudio              'estudio del informe ESTUDIO y ESTUDIO_UNA_HOJA

    ' Parts of the report chosen in FormImpresion; they last while the program runs.
    Public imprime_EstudioUnaHoja As Boolean = False
    Public imprime_InfoPaciente As Boolean = True
    Public imprime_InfoEstudio As Boolean = True
    Public imprime_Marcas As Boolean = True
    Public imprime_Mediciones As Boolean = True
    Public imprime_Resultados As Boolean = True

    ''' <summary>
    ''' Canvas on which the ECG engine draws the traces of a report: black on white paper.
    ''' </summary>
    Public gEcgPrint As ownControls.canvas = New ownControls.canvas With {
        .colorFondo = Color.White, .colorDibujoDefault = Color.Black, .colorTextos = Color.Black,
        .colorRejillas = Color.FromArgb(240, 150, 150), .colorSubrejillas = Color.FromArgb(250, 215, 215)}

    ''' <summary>
    ''' Applies the stored printer (impresoraNombre, or the system's default printer when it is
    ''' empty or no longer installed) and orientation (impresoraLandscape) to impresora. With avisar,
    ''' a missing printer or a failure is told to the user.
    ''' </summary>
    Public Sub configuraImpresora(ByVal avisar As Boolean)
        If impresora Is Nothing Then impresora = New ownControls.printerPlus(impresoraLandscape)
        Try
            If PrinterSettings.InstalledPrinters.Count = 0 Then
                If avisar Then MsgBox(mainStrings.GetString("no_impresoras"), MsgBoxStyle.Exclamation, mainStrings.GetString("informacion").ToUpper)
                Exit Sub
            End If
            If impresoraNombre <> "" Then impresora.printerSettings.PrinterName = impresoraNombre
            If Not impresora.printerSettings.IsValid Then impresora.printerSettings = New PrinterSettings
            Dim ps As PageSettings = impresora.pageSettings
            ps.Landscape = impresoraLandscape
            impresora.pageSettings = ps
        Catch ex As Exception
            If avisar Then MsgBox(mainStrings.GetString("error_configurando_impresora"), MsgBoxStyle.Exclamation, mainStrings.GetString("_error").ToUpper)
        End Try
    End Sub

End Module

Partial Class FormImpresion
    ' False while OnLoad restores the check boxes from the imprime_ choices.
    Private loaded As Boolean = False
End Class
