' Stand-in for the maker's keyCode library (not available), written from its callers in
' 001_App's mainForm. The string functions do their real work; ValidateKeyCode is the keycode
' check and stays in force: this stand-in always refuses, and ExtractKeyFBits, reached only
' behind it, enables nothing.
Namespace keyCode

    Public Class StrFuncs
        Private Const BASE32_ALPHABET As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ234567"

        ''' <summary>The keycode as typed, without its dashes.</summary>
        Public Shared Function RemoveDashes(ByVal s As Object) As String
            Return Replace(CStr(s), "-", "")
        End Function

        ''' <summary>Base-32 text (A-Z, 2-7) to a byte string: one character per decoded byte.</summary>
        Public Shared Function Base32Dec(ByVal s As String) As String
            Dim result As New System.Text.StringBuilder()
            Dim buffer As Integer = 0, bits As Integer = 0
            For Each c As Char In UCase(s).TrimEnd("="c)
                Dim v As Integer = BASE32_ALPHABET.IndexOf(c)
                If v < 0 Then Return ""
                buffer = ((buffer << 5) Or v) And &HFFFF
                bits += 5
                If bits >= 8 Then
                    bits -= 8
                    result.Append(ChrW((buffer >> bits) And &HFF))
                End If
            Next
            Return result.ToString()
        End Function

        ''' <summary>A byte string to hexadecimal text, two upper-case digits per byte.</summary>
        Public Shared Function BinStrToHexStr(ByVal s As String) As String
            Dim result As New System.Text.StringBuilder()
            For Each c As Char In s
                result.Append((AscW(c) And &HFF).ToString("X2"))
            Next
            Return result.ToString()
        End Function
    End Class

    Public Class KeyCode
        ''' <summary>The keycode check: the stand-in has no keys and always refuses.</summary>
        Public Shared Function ValidateKeyCode(ByVal keyHex As String, ByRef codedId As Object, ByRef ourCode As String) As Boolean
            Return False
        End Function

        ''' <summary>Feature bits of a valid keycode; no keycode is valid here, so none are enabled.</summary>
        Public Shared Function ExtractKeyFBits(ByVal keyHex As String, ByRef codedId As Object, ByRef ourCode As String) As Integer
            Return 0
        End Function
    End Class

End Namespace
