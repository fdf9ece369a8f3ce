' Lets the user choose the mains frequency and the mains, baseline and low-pass filters, which are
' shared settings, then close the dialog with OK or Cancel. Each button handler builds a list of
' options and shows it through modPantalla.MiCombo with the current choice preselected. It then
' writes the chosen value back to the shared setting and calls PreparaForm to refresh the labels.
' PreparaForm also normalises the settings: any frequency other than 60Hz becomes 50Hz, and the
' baseline and low-pass filters are switched on. The caller reads DialogResult to learn whether
' the user accepted.
Imports ownControls

Public Class FormOpcionesFiltro

    Structure str_estado
        Dim valor As Object
    End Structure

    Dim estado_opciones As str_estado

    ''' <summary>
    ''' Takes the skin from the currently selected colour scheme, loads the form through
    ''' modMain.CargaFormulario and keeps the dialog off the taskbar.
    ''' </summary>
    Public Overrides Sub CargaForm()
        skin = modColores.selectedColorSkin
        modMain.CargaFormulario(Me, 0)
        ShowInTaskbar = False
    End Sub

    ''' <summary>
    ''' Every handler calls this after a change, so the labels always mirror the shared settings.
    ''' Values outside the expected cases are coerced, with the frequency set to 50Hz and filter
    ''' flags set to no, so no label shows an undefined state. Filter labels show the localised,
    ''' upper-cased text looked up by the stored filter name.
    ''' </summary>
    Public Overrides Sub PreparaForm()
        MyBase.PreparaForm()
        ' Both filters are forced on each time the form is prepared, whatever was stored before.
        fil_lineaBasal = enumSiNo.si
        fil_pasabajos = enumSiNo.si
        Select Case freq_linea
            Case frecuencias_linea._60HZ
                modPantalla.updateText(LabelFreqLinea, "60Hz")
            Case Else
                freq_linea = frecuencias_linea._50HZ
                modPantalla.updateText(LabelFreqLinea, "50Hz")
        End Select
        Select Case fil_linea
            Case enumSiNo.si
                modPantalla.updateText(LabelFilLinea, modMain.filtrosStrings.GetString(fil_linea_name.ToUpper).ToUpper)
            Case Else
                fil_linea = enumSiNo.no
                modPantalla.updateText(LabelFilLinea, modMain.mainStrings.GetString("desactivado").ToUpper)
        End Select
        Select Case fil_lineaBasal
            Case enumSiNo.si
                modPantalla.updateText(LabelFilLineaBasal, modMain.filtrosStrings.GetString(fil_lineaBasal_name.ToUpper).ToUpper)
            Case Else
                fil_lineaBasal = enumSiNo.no
                modPantalla.updateText(LabelFilLineaBasal, modMain.mainStrings.GetString("desactivado").ToUpper)
        End Select
        Select Case fil_pasabajos
            Case enumSiNo.si
                modPantalla.updateText(LabelFilPasabajos, modMain.filtrosStrings.GetString(fil_pasabajos_name.ToUpper).ToUpper)
            Case Else
                fil_pasabajos = enumSiNo.no
                modPantalla.updateText(LabelFilPasabajos, modMain.mainStrings.GetString("desactivado").ToUpper)
        End Select
    End Sub

    Private Sub Boton1_Click() Handles Boton1.Click
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Boton2_Click() Handles Boton2.Click
        DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Escape cancels and Enter accepts, through the same handlers as the buttons. Keys are ignored
    ''' while the form is fully transparent (Opacity 0).
    ''' </summary>
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If Not Me.Opacity = 0 Then
            Select Case e.KeyCode
                Case Keys.Escape
                    Boton2_Click()
                Case Keys.Enter
                    Boton1_Click()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen list index directly as freq_linea, so the list order must match the
    ''' numeric values of frecuencias_linea. A result outside 0 to Count-1, such as -1, leaves the
    ''' setting unchanged, and picking the current value skips the refresh.
    ''' </summary>
    Private Sub BotonFreqLinea_Click() Handles BotonFreqLinea.Click
        Dim listaOpciones As New List(Of String)
        listaOpciones.Add("50Hz")
        listaOpciones.Add("60Hz")
        Dim opcionInicial As String
        Select Case freq_linea
            Case frecuencias_linea._60HZ
                opcionInicial = "60Hz"
            Case Else
                freq_linea = frecuencias_linea._50HZ
                opcionInicial = "50Hz"
        End Select
        Dim selectedOption As Integer = modPantalla.MiCombo(listaOpciones.ToArray, opcionInicial, "EMPTY", True)
        If selectedOption < listaOpciones.Count And selectedOption > -1 Then
            If Not selectedOption = freq_linea Then
                freq_linea = selectedOption
                PreparaForm()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists 'desactivado' first, then the mains filters for the current frequency, so the two
    ''' lists are offset by one.
    ''' </summary>
    Private Sub BotonFilLinea_Click() Handles BotonFilLinea.Click
        Dim textoOpcionActual As String
        Dim listaOpciones As New List(Of String) 'muestra las opciones
        Dim listaFiltros As New List(Of String) 'son las opciones que muestran
        listaFiltros.Clear()
        listaOpciones.Clear()
        listaOpciones.Add(modMain.mainStrings.GetString("desactivado").ToUpper)
        ' Any frequency other than 60Hz is treated as 50Hz and written back, as in PreparaForm.
        Select Case freq_linea
            Case frecuencias_linea._60HZ
                For Each filtro As filtro In equipo.Filtros60Hz
                    listaFiltros.Add(filtro.nombre)
                    listaOpciones.Add(modMain.filtrosStrings.GetString(filtro.nombre.ToUpper).ToUpper)
                Next
            Case Else
                freq_linea = frecuencias_linea._50HZ
                For Each filtro As filtro In equipo.Filtros50Hz
                    listaFiltros.Add(filtro.nombre)
                    listaOpciones.Add(modMain.filtrosStrings.GetString(filtro.nombre.ToUpper).ToUpper)
                Next
        End Select
        ' Preselects the current filter by its localised name, or 'desactivado' when filtering is
        ' off.
        Select Case fil_linea
            Case enumSiNo.si
                textoOpcionActual = modMain.filtrosStrings.GetString(fil_linea_name).ToUpper
            Case Else
                fil_linea = enumSiNo.no
                textoOpcionActual = modMain.mainStrings.GetString("desactivado").ToUpper
        End Select
        Dim selectedOption As Integer = modPantalla.MiCombo(listaOpciones.ToArray, textoOpcionActual, "EMPTY", True)
        If selectedOption < listaOpciones.Count And selectedOption > -1 Then
            ' Index 0 switches filtering off. Index i selects listaFiltros(i - 1), so with three
            ' filters a pick of 2 selects the second one.
            If selectedOption = 0 Then
                If Not fil_linea = enumSiNo.no Then
                    fil_linea = enumSiNo.no
                    PreparaForm()
                End If
            Else
                ' Applies the pick if it names a different filter, compared case-insensitively, or
                ' if filtering was off. The name is stored upper-cased.
                If Not listaFiltros(selectedOption - 1).ToUpper = fil_linea_name.ToUpper Or fil_linea = enumSiNo.no Then
                    fil_linea = enumSiNo.si
                    fil_linea_name = listaFiltros(selectedOption - 1).ToUpper
                    PreparaForm()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This list holds only filter names with no 'desactivado' entry. fil_lineaBasal is set to si
    ''' before the lookup, so the current baseline filter is always the one preselected.
    ''' </summary>
    Private Sub BotonFilLineaBasal_Click() Handles BotonFilLineaBasal.Click

        Dim textoOpcionActual As String
        Dim listaOpciones As New List(Of String) 'muestra las opciones
        Dim listaFiltros As New List(Of String) 'son las opciones que muestran
        listaFiltros.Clear()
        listaOpciones.Clear()
        fil_lineaBasal = enumSiNo.si

        For Each filtro In equipo.FiltrosLineaBasal
            listaFiltros.Add(filtro.nombre)
            listaOpciones.Add(modMain.filtrosStrings.GetString(filtro.nombre.ToUpper).ToUpper)

        Next
        Select Case fil_lineaBasal
            Case enumSiNo.si
                textoOpcionActual = modMain.filtrosStrings.GetString(fil_lineaBasal_name).ToUpper
            Case Else
                fil_lineaBasal = enumSiNo.no
                textoOpcionActual = modMain.mainStrings.GetString("desactivado").ToUpper
        End Select
        Dim selectedOption As Integer = modPantalla.MiCombo(listaOpciones.ToArray, textoOpcionActual, "EMPTY", True)
        If selectedOption < listaOpciones.Count And selectedOption > -1 Then
            If selectedOption = 0 And False Then
                If Not fil_lineaBasal = enumSiNo.no Then
                    fil_lineaBasal = enumSiNo.no
                    PreparaForm()
                End If
            Else
                ' For every valid pick this branch runs. Adding one here and subtracting one below
                ' cancel out, so pick i selects listaFiltros(i); for example, pick 0 selects the
                ' first baseline filter.
                selectedOption += 1
                ' Updates only when the name differs from the stored one, compared upper-cased, or
                ' when the flag reads no.
                If Not listaFiltros(selectedOption - 1).ToUpper = fil_lineaBasal_name.ToUpper Or fil_lineaBasal = enumSiNo.no Then
                    fil_lineaBasal = enumSiNo.si
                    fil_lineaBasal_name = listaFiltros(selectedOption - 1).ToUpper
                    PreparaForm()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as the baseline handler, applied to the low-pass filter list and the
    ''' fil_pasabajos settings.
    ''' </summary>
    Private Sub BotonFilTremor_Click() Handles BotonFilTremor.Click

        Dim textoOpcionActual As String
        Dim listaOpciones As New List(Of String) 'muestra las opciones
        Dim listaFiltros As New List(Of String) 'son las opciones que muestran
        listaFiltros.Clear()
        listaOpciones.Clear()
        ' Forcing the flag on before the lookup makes the current low-pass filter name the
        ' preselected option.
        fil_pasabajos = enumSiNo.si

        For Each filtro In equipo.FiltrosPasabajos
            listaFiltros.Add(filtro.nombre)
            listaOpciones.Add(modMain.filtrosStrings.GetString(filtro.nombre.ToUpper).ToUpper)

        Next
        Select Case fil_pasabajos
            Case enumSiNo.si
                textoOpcionActual = modMain.filtrosStrings.GetString(fil_pasabajos_name).ToUpper
            Case Else
                fil_pasabajos = enumSiNo.no
                textoOpcionActual = modMain.mainStrings.GetString("desactivado").ToUpper
        End Select
        Dim selectedOption As Integer = modPantalla.MiCombo(listaOpciones.ToArray, textoOpcionActual, "EMPTY", True)
        If selectedOption < listaOpciones.Count And selectedOption > -1 Then
            If selectedOption = 0 And False Then
                If Not fil_pasabajos = enumSiNo.no Then
                    fil_pasabajos = enumSiNo.no
                    PreparaForm()
                End If
            Else
                ' The net index is unchanged: pick 1 selects listaFiltros(1), the second low-pass
                ' filter.
                selectedOption += 1
                If Not listaFiltros(selectedOption - 1).ToUpper = fil_pasabajos_name.ToUpper Or fil_pasabajos = enumSiNo.no Then
                    fil_pasabajos = enumSiNo.si
                    fil_pasabajos_name = listaFiltros(selectedOption - 1).ToUpper
                    PreparaForm()
                End If
            End If


        End If
    End Sub

End Class
