''' <summary>
''' Holds shared directory path settings, a text placement choice, and a parser that turns a
''' comma-separated ARGB string into a Color.
''' </summary>
Module modRecursos

    Public CFG_DIR As String
    Public TMP_DIR As String
    Public DATABASE_DIR As String
    Public DEFAULT_DATABASE_DIR As String

    Enum textPosition
        TOP_LEFT
        BOTTOM_CENTER
        CENTER_CENTER
    End Enum

    ''' <summary>
    ''' Fields are read in alpha, red, green, blue order, so "128,255,0,0" gives half-transparent
    ''' red; Val reads each field's leading number, so "12px" counts as 12.
    ''' </summary>
    Public Function stringToColor(t As String) As Color
        Dim alfa As Integer, rojo As Integer, verde As Integer, azul As Integer
        Dim p() As String = Split(t, ",", , vbTextCompare)
        Try
            ' Missing fields stay 0: "255,10,20" gives blue 0.
            alfa = CInt(Val(p(0))) : rojo = CInt(Val(p(1))) : verde = CInt(Val(p(2))) : azul = CInt(Val(p(3)))
        Catch ex As Exception
        End Try
        ' Values outside 0-255 leave the default colour.
        Try
            stringToColor = Color.FromArgb(alfa, rojo, verde, azul)
        Catch ex As ArgumentException
        End Try
    End Function

End Module
