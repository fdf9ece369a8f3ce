' Stand-in for the outside library ownControls (its helper functions), written from its callers in
' 002_ECGPro (modConfig, paciente, profesional, FormBasePacientes).
Imports System.Globalization
Imports System.IO
Imports System.Reflection

Namespace ownControls

    ''' <summary>A module: the callers name its members through _functions or, importing ownControls, alone.</summary>
    Public Module _functions

        ''' <summary>True when the folder exists or could be created; False when it cannot be made.</summary>
        Public Function checkExistsCreateDir(dir As String) As Boolean
            Try
                If String.IsNullOrWhiteSpace(dir) Then Return False
                If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
                Return Directory.Exists(dir)
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Appends s to toRet, with the separator between when toRet already has text; an empty s adds nothing.</summary>
        Public Sub addStringIfNotEmpty(ByRef toRet As String, s As String, separador As String)
            If String.IsNullOrEmpty(s) Then Return
            If String.IsNullOrEmpty(toRet) Then toRet = s Else toRet &= separador & s
        End Sub

        ''' <summary>A typed number as Single, with either "," or "." as the decimal mark ("2,5" and "2.5" give 2.5); 0 when it is no number.</summary>
        Public Function stringToSingle(s As Object) As Single
            Dim v As Single
            If Single.TryParse(CStr(If(s, "")).Trim.Replace(","c, "."c), NumberStyles.Float, CultureInfo.InvariantCulture, v) Then Return v
            Return 0
        End Function
    End Module

    ''' <summary>Copies every public read-write property (without index) of a T onto another T.</summary>
    Public Class propertiesCopier(Of T)
        Private Shared ReadOnly props As PropertyInfo() = GetType(T).GetProperties(BindingFlags.Public Or BindingFlags.Instance).
            Where(Function(p) p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters.Length = 0).ToArray

        Public Sub copy(origen As T, destino As T)
            For Each p In props
                p.SetValue(destino, p.GetValue(origen, Nothing), Nothing)
            Next
        End Sub
    End Class
End Namespace
