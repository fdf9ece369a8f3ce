' Provides the general settings screen: interface language, printer and page orientation, an
' always-generate-PDF option, and a page header image kept as a bitmap file in CFG_DIR. A handler
' that changes a setting sets the shared unsaved flag and then calls PreparaForm, which reloads
' every label from the current values and enables Save only while unsaved is True. Save writes the
' configuration through modConfig.writeConfig and clears the flag. Changes to the printer or
' header image also call modImpresion.configuraImpresora(True). To move to another screen, the
' code prepares the target form first and then passes it to modPantalla.MuestraForm.
Imports System.IO
Imports System.Drawing.Imaging

Public Class FormConfigGeneral
    Inherits ownControls.formPlus

    Public Overrides Sub CargaForm()
        Me.Text = My.Application.Info.AssemblyName.ToUpper
        Me.skin = modColores.selectedColorSkin
        Me.fitScreen()
        Me.TableFondo.BackgroundImage = My.Resources.bitmap_fondo_vet
        modMain.CargaFormulario(Me, 0)
        Me.ShowInTaskbar = True
        ' Loading ends with configuraImpresora(False), while the handlers that change printing
        ' settings call it with True.
        modImpresion.configuraImpresora(False)
    End Sub

    Public Overrides Sub PreparaForm()

        MyBase.PreparaForm()

        modPantalla.updateText(LabelIdioma, idioma.ToUpper)

        ' Labels show the localized yes or no text in upper case, never the raw boolean.
        If impresoraSiempreGeneraPdf = True Then
            modPantalla.updateText(LabelImprimirSiemprePdf, mainStrings.GetString("si").ToUpper)
        Else
            modPantalla.updateText(LabelImprimirSiemprePdf, mainStrings.GetString("no").ToUpper)
        End If

        ' Whether a header image is set depends only on the file existing on disk, and the clear
        ' button is enabled only when there is a file to delete.
        If File.Exists(CFG_DIR & "imagenEncabezado.bmp") Then
            modPantalla.updateText(LabelImagenEncabezado, mainStrings.GetString("imagen").ToUpper)
            Me.BotonClrEncabezadoPagina.Enabled = True
        Else
            modPantalla.updateText(LabelImagenEncabezado, mainStrings.GetString("ninguno_seleccionado").ToUpper)
            Me.BotonClrEncabezadoPagina.Enabled = False
        End If

        ' BotonConfigGeneral is always disabled on this form, whatever the saved state.
        Me.BotonGuardar.Enabled = unsaved
        Me.BotonConfigGeneral.Enabled = False
    End Sub

    Private Sub FormAcercaDe_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        modPantalla.restaurar(Me)
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keys are ignored while the form is fully transparent, and each shortcut fires only when
        ' its button is enabled and visible, so F1, F2, F4 and F9 follow the same rules as clicks.
        If Me.Opacity = 0 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.F1
                If Me.BotonVolver.Enabled = True And Me.BotonVolver.Visible = True Then BotonVolver_Click()
            Case Keys.F2
                If Me.BotonGuardar.Enabled = True And Me.BotonGuardar.Visible = True Then BotonGuardar_Click()
            Case Keys.F4
                If Me.BotonConfigDB.Enabled = True And Me.BotonConfigDB.Visible = True Then BotonConfigDB_Click()
            Case Keys.F9
                If Me.BotonSalir.Enabled = True And Me.BotonSalir.Visible = True Then BotonSalir_Click()
        End Select
    End Sub

    Private Sub BotonVolver_Click() Handles BotonVolver.Click
        FormPrincipal.PreparaForm()
        modPantalla.MuestraForm(FormPrincipal, Me)
    End Sub

    Private Sub BotonGuardar_Click() Handles BotonGuardar.Click
        modConfig.writeConfig()
        modConfig.unsaved = False
        Me.PreparaForm()
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled unless salirDelPrograma returns True.
        e.Cancel = Not salirDelPrograma()
    End Sub

    Private Sub BotonSalir_Click() Handles BotonSalir.Click
        If MsgBox(mainStrings.GetString("confirma_salir"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, mainStrings.GetString("salir_programa").ToUpper) = MsgBoxResult.Yes Then
            EndProgram()
        End If
    End Sub

    Private Sub BotonConfigDB_Click() Handles BotonConfigDB.Click
        Cursor.Current = Cursors.WaitCursor
        ' Shows the wait cursor for a fixed half second, then prepares the database form before it
        ' is displayed.
        Threading.Thread.Sleep(500)
        FormConfigDB.PreparaForm()
        Cursor.Current = Cursors.Default
        modPantalla.MuestraForm(FormConfigDB, Me)
    End Sub

    Private Sub BotonIdioma_Click() Handles BotonIdioma.Click
        Dim selectedIdioma As String

        selectedIdioma = CStr(modPantalla.MiCombo(idiomas.ToArray, idioma, "EMPTY", False))
        ' The comparison ignores case, so choosing "ES" while idioma is "es" changes nothing and
        ' leaves unsaved untouched.
        If selectedIdioma.ToUpper <> idioma.ToUpper Then
            unsaved = True
            idioma = selectedIdioma
            ' The new language is applied before PreparaForm, so the refreshed labels use the
            ' newly chosen strings.
            modPantalla.setIdioma(idioma)
            Me.PreparaForm()
        End If
    End Sub

    Private Sub BotonImpresora_Click() Handles BotonImpresora.Click
        Dim respuesta As ownControls.printerPlus.respuestasShowPrintDialog
        Dim SelectedLandScape As ownControls.printer.ESTADOS_LANDSCAPE

        ' Converts the stored boolean into the orientation enum that showPrintDialog expects.
        If impresoraLandscape = True Then
            SelectedLandScape = ownControls.printer.ESTADOS_LANDSCAPE.landscape
        Else
            SelectedLandScape = ownControls.printer.ESTADOS_LANDSCAPE.portrait
        End If

        respuesta = impresora.showPrintDialog(impresoraNombre, False, SelectedLandScape, Nothing)

        If respuesta = ownControls.printerPlus.respuestasShowPrintDialog.ok Then

            ' In a single-line If, both statements after Then are conditional, so unsaved is set
            ' and Save enabled only when the chosen printer or orientation differs from the stored
            ' one.
            If impresoraNombre <> impresora.printerSettings.PrinterName Then modConfig.unsaved = True : BotonGuardar.Enabled = True
            If impresoraLandscape <> impresora.printerSettings.DefaultPageSettings.Landscape Then modConfig.unsaved = True : BotonGuardar.Enabled = True

            impresoraNombre = impresora.printerSettings.PrinterName
            impresoraLandscape = impresora.printerSettings.DefaultPageSettings.Landscape

            modImpresion.configuraImpresora(True)
        End If
    End Sub

    Private Sub BotonPaginaPrueba_Click() Handles BotonPaginaPrueba.Click
        Dim ps As Printing.PageSettings
        ' Applies the stored orientation to the printer's page settings before the test page is
        ' printed.
        ps = impresora.pageSettings
        ps.Landscape = impresoraLandscape
        impresora.pageSettings = ps
        opcionImpresion = opcionesImpresion.PAGINA_PRUEBA
        paginaPrueba_imprimir()
    End Sub

    Private Sub BotonEncabezadoPagina_Click() Handles BotonEncabezadoPagina.Click
        With Me.Open1
            .CheckFileExists = True
            .CheckPathExists = True
            ' The dialog result is not checked: the file name is cleared first, so a cancelled
            ' dialog leaves it empty and the block is skipped.
            .FileName = ""
            .Multiselect = False

            Dim _respuesta As DialogResult = .ShowDialog()
            If .FileName <> "" Then
                Try
                    ' Any image Bitmap can load is saved again as BMP under the fixed name. If
                    ' loading fails, the catch block shows a message and the old header file is
                    ' kept, because the delete never runs.
                    Using bm As New Bitmap(.FileName)
                        If File.Exists(CFG_DIR & "imagenEncabezado.bmp") Then
                            File.Delete(CFG_DIR & "imagenEncabezado.bmp")
                        End If
                        bm.Save(CFG_DIR & "imagenEncabezado.bmp", ImageFormat.Bmp)
                    End Using

                    ' Refreshes the label and button state, then reconfigures the printer so the
                    ' new header is used.
                    PreparaForm()
                    modImpresion.configuraImpresora(True)
                Catch ex As Exception
                    Dim mb As MsgBoxResult
                    mb = MsgBox(mainStrings.GetString("archivo_imagen_invalido"), MsgBoxStyle.Exclamation, mainStrings.GetString("_error"))
                End Try
            End If
        End With

    End Sub

    Private Sub BotonClrEncabezadoPagina_Button() Handles BotonClrEncabezadoPagina.Click
        If File.Exists(CFG_DIR & "imagenEncabezado.bmp") Then
            File.Delete(CFG_DIR & "imagenEncabezado.bmp")
        End If
        ' After the delete, PreparaForm finds no file and disables this button again.
        PreparaForm()
        modImpresion.configuraImpresora(True)
    End Sub


    Private Sub BotonImprimirSiemprePdf_Click() Handles BotonImprimirSiemprePdf.Click

        Dim nuevoValor As String
        Dim valores As New List(Of String)

        ' The options are the localized NO and SI in upper case, the same strings PreparaForm
        ' displays.
        valores.Add(mainStrings.GetString("no").ToUpper)
        valores.Add(mainStrings.GetString("si").ToUpper)

        Dim valorActual As String
        If impresoraSiempreGeneraPdf = True Then
            valorActual = mainStrings.GetString("si").ToUpper
        Else
            valorActual = mainStrings.GetString("no").ToUpper
        End If
        nuevoValor = CStr(modPantalla.MiCombo(valores.ToArray, valorActual, "EMPTY", False))

        ' The choice is mapped back to the boolean by matching those localized strings, so with
        ' the flag False (showing NO), picking SI sets it True and marks the settings unsaved.
        If nuevoValor <> valorActual Then
            modConfig.unsaved = True
            Select Case nuevoValor.ToUpper
                Case mainStrings.GetString("si").ToUpper
                    impresoraSiempreGeneraPdf = True
                Case mainStrings.GetString("no").ToUpper
                    impresoraSiempreGeneraPdf = False
            End Select
            PreparaForm()
        End If

    End Sub

    ''' <summary>
    ''' A second handler bound to the same Click event, with the standard event signature; its body
    ''' is empty, so it adds no behaviour.
    ''' </summary>
    Private Sub BotonImprimirSiemprePdf_Click(sender As Object, e As EventArgs) Handles BotonImprimirSiemprePdf.Click

    End Sub
End Class
