''' <summary>
''' Stores one clinical-history entry for a patient: its date, the owning idPaciente and free text,
''' as named columns behind typed properties. Construction binds the dbManager and then registers
''' the columns, the same pattern estudio and paciente follow, and the base columns are added before
''' these three.
''' </summary>
<System.Serializable>
<System.Xml.Serialization.XmlRoot("historiaClinica", [Namespace]:="", IsNullable:=False)>
Public Class historiaClinica
    Inherits database.databaseReady

    Public Sub New(ByVal database As database.dbManager)
        MyBase.New()
        Me.db = database
        Me.initColumns()
    End Sub
    Protected Overrides Sub initColumns()
        MyBase.initColumns()

        MyBase.columns_add("fecha", modMain.mainStrings.GetString("fecha"), database.enums.datatypes.fecha_hora, Nothing, "", Nothing)
        ' idPaciente is registered with -1 as its initial value, matching the id columns in
        ' estudio.
        MyBase.columns_add("idPaciente", modMain.mainStrings.GetString("idPaciente"), database.enums.datatypes._long, -1, "", Nothing)
        MyBase.columns_add("texto", modMain.mainStrings.GetString("texto"), database.enums.datatypes.texto_largo, "", "", Nothing)
    End Sub

    Public Property fecha As Date
        Get
            Return CDate(Me.get_column_value("fecha"))
        End Get
        Set(value As Date)
            Me.set_column_value("fecha", value)
        End Set
    End Property
    Public Property idPaciente As Long
        Get
            Return CLng(Me.get_column_value("idPaciente"))
        End Get
        Set(value As Long)
            Me.set_column_value("idPaciente", value)
        End Set
    End Property
    Public Property texto As String
        Get
            Return CStr(Me.get_column_value("texto"))
        End Get
        Set(value As String)
            Me.set_column_value("texto", value)
        End Set
    End Property

    ''' <summary>
    ''' Produces the id and the date on separate lines, followed by one trailing newline. The texto
    ''' column is not included. CStr renders fecha in the current culture's date format.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim toRet As String
        toRet = CStr(Me.id) & vbNewLine & CStr(Me.fecha) & vbNewLine & toRet
        Return toRet
    End Function
End Class
