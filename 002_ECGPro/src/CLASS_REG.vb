Imports Microsoft.Win32

''' <summary>
''' Lectura de valores del registro. Where the registry has no processor description (Mono has no
''' HARDWARE key), the processor values are answered from /proc/cpuinfo as Windows stores them.
''' </summary>
Public Class CLASS_REG

    Public ReadOnly HKeyLocalMachine As RegistryKey = Registry.LocalMachine

    Private Const CLAVE_PROCESADOR As String = "hardware\description\system\centralprocessor\"

    ''' <summary>
    ''' Reads the value nombre of the key clave under raiz into valor. False, with valor unchanged,
    ''' when neither the registry nor /proc/cpuinfo has it.
    ''' </summary>
    Public Function ReadValue(ByVal raiz As RegistryKey, ByVal clave As String, ByVal nombre As String, ByRef valor As String) As Boolean
        Try
            Using k As RegistryKey = raiz.OpenSubKey(clave)
                Dim v As Object = If(k Is Nothing, Nothing, k.GetValue(nombre))
                If v IsNot Nothing Then
                    valor = CStr(v)
                    Return True
                End If
            End Using
        Catch ex As Exception
        End Try
        If raiz IsNot HKeyLocalMachine OrElse Not clave.ToLower.StartsWith(CLAVE_PROCESADOR) Then Return False
        Return leeCpuInfo(Val(clave.Substring(CLAVE_PROCESADOR.Length)), nombre.ToLower, valor)
    End Function

    ' ProcessorNameString is cpuinfo's "model name"; ~MHz its "cpu MHz", as a whole number.
    Private Function leeCpuInfo(ByVal cpu As Integer, ByVal nombre As String, ByRef valor As String) As Boolean
        Dim campo As String = If(nombre = "processornamestring", "model name", If(nombre = "~mhz", "cpu mhz", ""))
        If campo = "" OrElse Not IO.File.Exists("/proc/cpuinfo") Then Return False
        Dim n As Integer = -1
        For Each linea As String In IO.File.ReadAllLines("/proc/cpuinfo")
            Dim p As Integer = linea.IndexOf(":"c)
            If p < 0 Then Continue For
            Dim c As String = linea.Substring(0, p).Trim.ToLower
            If c = "processor" Then n += 1
            If n = cpu AndAlso c = campo Then
                valor = linea.Substring(p + 1).Trim
                If campo = "cpu mhz" Then valor = CStr(CInt(Val(valor)))
                Return True
            End If
        Next
        Return False
    End Function

End Class
