''' <summary>
''' Holds the raw study payload as a blob column plus its time, in the same column-backed style as
''' estudio, and can write that payload out to a file. ToString returns a fixed label.
''' </summary>
<System.Serializable>
<System.Xml.Serialization.XmlRoot("estudioData", [Namespace]:="", IsNullable:=False)>
Public Class estudio_data
    Inherits database.databaseReady

    Public Sub New(ByVal database As database.dbManager)
        MyBase.New()
        Me.db = database
        Me.initColumns()
    End Sub
    Protected Overrides Sub initColumns()
        MyBase.initColumns()

        MyBase.columns_add("hora", modMain.mainStrings.GetString("hora"), database.enums.datatypes.fecha_hora, Nothing, "", Nothing)
        MyBase.columns_add("data", modMain.mainStrings.GetString("data"), database.enums.datatypes.blob, Nothing, "", Nothing)
    End Sub

    Public Property hora As Date
        Get
            Return CDate(Me.get_column_value("hora"))
        End Get
        Set(value As Date)
            Me.set_column_value("hora", value)
        End Set
    End Property
    Public Property data As Byte()
        Get
            Return CType(Me.get_column_value("data"), Byte())
        End Get
        Set(value As Byte())
            Me.set_column_value("data", value)
        End Set
    End Property
    ''' <summary>
    ''' Writes the bytes exactly as stored, with no length prefix, and FileMode.Create replaces any
    ''' existing file. data must not be Nothing, since BinaryWriter.Write rejects a null array. The
    ''' Finally block closes the writer and the stream even when writing throws.
    ''' </summary>
    Public Sub saveToFile(ByVal archivo As String)
        Dim file As System.IO.FileStream
        file = New System.IO.FileStream(archivo, System.IO.FileMode.Create)
        Dim sw As System.IO.BinaryWriter = New System.IO.BinaryWriter(file)
        Try
            sw.Write(Me.data)

            sw.Flush()
        Finally
            sw.Close()
            file.Close()
        End Try
    End Sub

    Public Overrides Function ToString() As String
        Return "ESTUDIO"
    End Function
End Class
