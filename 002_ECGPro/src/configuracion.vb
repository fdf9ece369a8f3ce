''' <summary>
''' One stored setting of a database, a name and its text value (e.g. DATA_DB_NAME), kept in the
''' dbinfo table of the main and data databases.
''' </summary>
<System.Serializable>
<System.Xml.Serialization.XmlRoot("configuracion", [Namespace]:="", IsNullable:=False)>
Public Class configuracion
    Inherits database.databaseReady

    Public Sub New(ByVal database As database.dbManager)
        MyBase.New()
        Me.db = database
        Me.initColumns()
    End Sub
    Protected Overrides Sub initColumns()
        MyBase.initColumns()

        ' Settings are never shown in an editing list, so the titles are the column names.
        MyBase.columns_add("nombre", "nombre", database.enums.datatypes.texto, "", "", Nothing)
        MyBase.columns_add("valor", "valor", database.enums.datatypes.texto_largo, "", "", Nothing)
    End Sub

    Public Property nombre As String
        Get
            Return CStr(Me.get_column_value("nombre"))
        End Get
        Set(value As String)
            Me.set_column_value("nombre", value)
        End Set
    End Property
    Public Property valor As String
        Get
            Return CStr(Me.get_column_value("valor"))
        End Get
        Set(value As String)
            Me.set_column_value("valor", value)
        End Set
    End Property
End Class
