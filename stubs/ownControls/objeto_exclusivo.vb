' Stand-in for the outside library ownControls (objeto_exclusivo, the questionnaire answers), written
' from its callers in 002_ECGPro (modCuestionario, FormNuevoEstudio, FormPrincipal, modPrinterPlus).
Imports System.Xml.Linq

Namespace ownControls

    ''' <summary>
    ''' One answer of a questionnaire ("DIABETES", "PESO: 12", "OTROS: ..."): an invariant key, the name
    ''' shown, a value, and the names of the options it cannot be given together with (options: every
    ''' answer lists "no", so choosing one drops "no" and choosing "no" drops them all). alwaysValue
    ''' asks for a value when chosen; multiple lets the option be chosen more than once. A list of
    ''' answers is stored in a study's field as XML (arrayToXml) and read back (xmlToArray).
    ''' </summary>
    Public Class objeto_exclusivo
        Public invariantName As String
        Public name As String
        Public value As String
        Public options As New List(Of String)
        Public alwaysValue As Boolean
        Public multiple As Boolean

        Public Sub New(invariantName As String, name As String, value As String, options As String(), alwaysValue As Boolean, multiple As Boolean)
            Me.invariantName = If(invariantName, "")
            Me.name = If(name, "")
            Me.value = If(value, "")
            If options IsNot Nothing Then Me.options.AddRange(options)
            Me.alwaysValue = alwaysValue
            Me.multiple = multiple
        End Sub

        Public Overrides Function ToString() As String
            Return If(String.IsNullOrEmpty(value), name, name & ": " & value)
        End Function

        Public Function clone() As objeto_exclusivo
            Return New objeto_exclusivo(invariantName, name, value, options.ToArray, alwaysValue, multiple)
        End Function

        ''' <summary>True when one names the other among its excluded options (by key or shown name, any case).</summary>
        Public Function excluye(otro As objeto_exclusivo) As Boolean
            Dim nombra = Function(a As objeto_exclusivo, b As objeto_exclusivo) a.options.Any(
                Function(o) String.Equals(o, b.invariantName, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(o, b.name, StringComparison.OrdinalIgnoreCase))
            Return nombra(Me, otro) OrElse nombra(otro, Me)
        End Function

        ''' <summary>Fills listaOpciones with the options of datos still to choose: those not in listaCuestionario, and those chosen any number of times.</summary>
        Public Shared Sub loadOptions(listaOpciones As ListBox, listaCuestionario As ListBox, datos As List(Of objeto_exclusivo))
            Dim elegidos = listaCuestionario.Items.OfType(Of objeto_exclusivo).Select(Function(o) o.invariantName).ToList
            listaOpciones.BeginUpdate()
            listaOpciones.Items.Clear()
            For Each d In datos
                If d.multiple OrElse Not elegidos.Contains(d.invariantName) Then listaOpciones.Items.Add(d)
            Next
            listaOpciones.EndUpdate()
        End Sub

        ''' <summary>
        ''' Adds item to the answers, first removing the answers it excludes (and, unless it may be
        ''' chosen many times, an earlier answer of the same option); then selects it and refreshes
        ''' the options. Returns True when it replaced any answer.
        ''' </summary>
        Public Shared Function addOption(listaOpciones As ListBox, listaCuestionario As ListBox, item As objeto_exclusivo, datos As List(Of objeto_exclusivo)) As Boolean
            Dim fuera = listaCuestionario.Items.OfType(Of objeto_exclusivo).Where(
                Function(o) item.excluye(o) OrElse (Not item.multiple AndAlso o.invariantName = item.invariantName)).ToList
            For Each o In fuera
                listaCuestionario.Items.Remove(o)
            Next
            listaCuestionario.SelectedIndex = listaCuestionario.Items.Add(item)
            loadOptions(listaOpciones, listaCuestionario, datos)
            Return fuera.Count > 0
        End Function

        Public Shared Function arrayToXml(items As objeto_exclusivo()) As String
            Dim x As New XElement("opciones")
            For Each o In If(items, New objeto_exclusivo() {})
                x.Add(New XElement("opcion", New XAttribute("invariantName", o.invariantName), New XAttribute("name", o.name),
                                   New XAttribute("value", If(o.value, "")), New XAttribute("alwaysValue", o.alwaysValue),
                                   New XAttribute("multiple", o.multiple), o.options.Select(Function(s) New XElement("excluye", s))))
            Next
            Return x.ToString(SaveOptions.DisableFormatting)
        End Function

        ''' <summary>The answers stored by arrayToXml; none for an empty text or one that is not such XML.</summary>
        Public Shared Function xmlToArray(xml As String) As objeto_exclusivo()
            If String.IsNullOrWhiteSpace(xml) Then Return {}
            Try
                Return XElement.Parse(xml).Elements("opcion").Select(
                    Function(e) New objeto_exclusivo(CStr(e.Attribute("invariantName")), CStr(e.Attribute("name")), CStr(e.Attribute("value")),
                                                     e.Elements("excluye").Select(Function(s) s.Value).ToArray,
                                                     CBool(If(CStr(e.Attribute("alwaysValue")), "False")), CBool(If(CStr(e.Attribute("multiple")), "False")))).ToArray
            Catch ex As Exception
                Return {}
            End Try
        End Function

        ''' <summary>One text per stored answer ("NAME" or "NAME: value"); a stored text that is not XML comes back as it is.</summary>
        Public Shared Function xmlToTexts(xml As String) As String()
            Dim a = xmlToArray(xml)
            If a.Length = 0 AndAlso Not String.IsNullOrWhiteSpace(xml) AndAlso Not xml.TrimStart.StartsWith("<") Then Return {xml}
            Return a.Select(Function(o) o.ToString).ToArray
        End Function

        ''' <summary>The stored answers in one line, separated by commas; siVacio when there are none.</summary>
        Public Shared Function xmlToText(xml As String, siVacio As String) As String
            Dim t = xmlToTexts(xml)
            Return If(t.Length = 0, siVacio, String.Join(", ", t))
        End Function
    End Class
End Namespace
