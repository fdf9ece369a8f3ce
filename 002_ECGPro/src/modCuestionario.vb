''' <summary>
''' Builds the option list for a questionnaire section and loads it into two listboxes.
''' preparaOpcionesCuestionario matches the section name against localized titles, picks a builder
''' and hands its list to objeto_exclusivo.loadOptions. An unknown name just empties the options
''' list. Each builder returns a fresh list, sorted by name, with fixed entries placed at the front.
''' </summary>
Module modCuestionario
    Sub preparaOpcionesCuestionario(ByVal nombre As String, ByRef listaOpciones As ownControls.listboxPlus, ByRef listaCuestionario As ownControls.listboxPlus)
        Dim datos As List(Of ownControls.objeto_exclusivo) = Nothing
        ' Both sides are upper-cased, so "Paciente" and "PACIENTE" match the same localized title.
        Select Case nombre.ToUpper
            Case mainStrings.GetString("antecedentes").ToUpper
                datos = antecedentes()
            Case mainStrings.GetString("tratamiento_actual").ToUpper
                datos = medicacion()
            Case mainStrings.GetString("paciente").ToUpper
                datos = datos_paciente()
        End Select
        If datos IsNot Nothing Then
            ownControls.objeto_exclusivo.loadOptions(listaOpciones, listaCuestionario, datos)
        Else
            listaOpciones.Items.Clear()
        End If
    End Sub

    Function antecedentes() As List(Of ownControls.objeto_exclusivo)
        Dim tmpret As New List(Of ownControls.objeto_exclusivo)
        ' Adds one entry per resource string, with its key as the identifier and its upper-cased
        ' text as the name.
        For Each d In antecedentesStrings.GetStringsKeysAndValues
            tmpret.Add(New ownControls.objeto_exclusivo(d.Key, d.Value.ToUpper, "", {mainStrings.GetString("no")}, False, False))
        Next
        ' Sorting happens before the inserts, so "no" stays first and "otros" second whatever the
        ' alphabet gives.
        tmpret.Sort(Function(x, y) x.name.CompareTo(y.name))
        tmpret.Insert(0, New ownControls.objeto_exclusivo("no", mainStrings.GetString("no").ToUpper, "", Nothing, False, False))
        tmpret.Insert(1, New ownControls.objeto_exclusivo("otros", mainStrings.GetString("otros").ToUpper, "", {mainStrings.GetString("no")}, True, True))
        Return tmpret
    End Function

    Function medicacion() As List(Of ownControls.objeto_exclusivo)
        Dim tmpret As New List(Of ownControls.objeto_exclusivo)
        ' Follows antecedentes exactly, but reads the medication strings.
        For Each d In medicacionStrings.GetStringsKeysAndValues
            tmpret.Add(New ownControls.objeto_exclusivo(d.Key, d.Value.ToUpper, "", {mainStrings.GetString("no")}, False, False))
        Next
        tmpret.Sort(Function(x, y) x.name.CompareTo(y.name))
        tmpret.Insert(0, New ownControls.objeto_exclusivo("no", mainStrings.GetString("no").ToUpper, "", Nothing, False, False))
        tmpret.Insert(1, New ownControls.objeto_exclusivo("otros", mainStrings.GetString("otros").ToUpper, "", {mainStrings.GetString("no")}, True, True))
        Return tmpret
    End Function

    Function datos_paciente() As List(Of ownControls.objeto_exclusivo)
        Dim tmpret As New List(Of ownControls.objeto_exclusivo)
        ' The list was just created, so this test always passes and both entries are always added.
        If tmpret.Count = 0 Then
            tmpret.Add(New ownControls.objeto_exclusivo("peso", mainStrings.GetString("peso").ToUpper, "", Nothing, True, False))
            tmpret.Add(New ownControls.objeto_exclusivo("talla", mainStrings.GetString("talla").ToUpper, "", Nothing, True, False))
            tmpret.Sort(Function(x, y) x.name.CompareTo(y.name))
            ' "otros" goes ahead of the sorted peso and talla entries, giving three entries in
            ' all.
            tmpret.Insert(0, New ownControls.objeto_exclusivo("otros", mainStrings.GetString("otros").ToUpper, "", {mainStrings.GetString("no")}, True, True))
        End If
        Return tmpret
    End Function
End Module
