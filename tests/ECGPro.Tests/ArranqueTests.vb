Imports System.IO

''' <summary>The start, and the rules it rests on.</summary>
<TestFixture>
Public Class ArranqueTests

    <Test>
    Public Sub FirstStartOpensTheMainWindowAndCreatesDatabaseAndSettings()
        ' Nothing here starts the program: the assertions read what the start before the tests
        ' left in Programa.DataDir.
        Assert.That(Programa.Forms.FormPrincipal.Visible, [Is].True)
        Dim dbDir As String = Path.Combine(Programa.DataDir, "ECGPro", "database")
        Assert.That(File.Exists(Path.Combine(dbDir, "ECGPROVET.mdb")))
        ' The data database is named after the main one plus an underscore and twelve digits, and
        ' exactly one such file must exist.
        Assert.That(Directory.GetFiles(dbDir, "ECGPROVET_*.ddb").Select(Function(f) Path.GetFileName(f)),
                    Has.Exactly(1).Matches("^ECGPROVET_\d{12}\.ddb$"))
        Assert.That(File.ReadAllText(Path.Combine(Programa.DataDir, "ECGPro", "config", "config.ini")), Does.Contain("BASE_PRINCIPAL=ECGPROVET"))
        Assert.That(modComunicaciones.equipo, [Is].SameAs(modComunicaciones._ecgvet01))
    End Sub

    <Test>
    Public Sub ConfigRoundTripsThroughTheFile()
        Dim antes As String = velocidad
        Try
            ' Only velocidad is restored to its earlier value; the Finally writes fixed values for
            ' the other settings back to the file.
            velocidad = "50" : presentacion = "3x4" : impresoraLandscape = True : freq_linea = frecuencias_linea._60HZ
            fil_pasabajos_name = "40Hz"
            writeConfig()
            ' Setting different values before readConfig makes each assertion prove that the value
            ' came back from the file.
            velocidad = "" : presentacion = "" : impresoraLandscape = False : freq_linea = frecuencias_linea._50HZ
            fil_pasabajos_name = ""
            readConfig()
            Assert.That({velocidad, presentacion, fil_pasabajos_name}, [Is].EqualTo({"50", "3x4", "40Hz"}))
            Assert.That(impresoraLandscape, [Is].True)
            Assert.That(freq_linea, [Is].EqualTo(frecuencias_linea._60HZ))
        Finally
            velocidad = antes : presentacion = "7x1" : impresoraLandscape = False : freq_linea = frecuencias_linea._50HZ
            fil_pasabajos_name = "35Hz"
            writeConfig()
        End Try
    End Sub

    <Test>
    Public Sub SecondStartOpensTheSameDatabases()
        Dim antes As String() = Directory.GetFiles(DATABASE_DIR)
        ' With the names cleared, readConfig must supply them, and opening must create no file, so
        ' the folder listing stays equal.
        DB_principal = "" : DB_data = ""
        readConfig()
        Assert.That(InicializaBases(False, False), [Is].True)
        Assert.That(Directory.GetFiles(DATABASE_DIR), [Is].EquivalentTo(antes))
        Assert.That(dataDatabase.databaseName, [Is].EqualTo(Path.GetFileName(antes.First(Function(f) f.EndsWith(".ddb")))))
    End Sub

    <Test>
    Public Sub NewDatabaseFolderGetsNewDatabases()
        Dim dirAntes As String = DATABASE_DIR, principal As String = DB_principal, data As String = DB_data
        ' The folder ends in a backslash because database paths are built by joining DATABASE_DIR
        ' and a file name.
        Dim nuevo As String = Path.Combine(Programa.DataDir, "otra") & "\"
        Try
            Directory.CreateDirectory(nuevo)
            DATABASE_DIR = nuevo : DB_principal = "" : DB_data = ""
            Assert.That(InicializaBases(True, False), [Is].True)
            Assert.That(Directory.GetFiles(nuevo).Select(Function(f) Path.GetExtension(f)), [Is].EquivalentTo({".mdb", ".ddb"}))
        Finally
            DATABASE_DIR = dirAntes : DB_principal = principal : DB_data = data
            ' Reopens the first folder so later tests see the original databases.
            InicializaBases(True, False)
        End Try
    End Sub

End Class
