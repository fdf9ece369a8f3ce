Imports System.IO

''' <summary>
''' Starts the program once for all the tests, the way My.MyApplication does, with its data
''' folder in a new temporary folder (first start, no settings).
''' </summary>
<SetUpFixture>
Public Class Programa

    Public Shared DataDir As String

    ''' <summary>The program's default form instances, as its own code names them.</summary>
    Friend Shared ReadOnly Property Forms As Global.ECGPro.My.MyProject.MyForms
        Get
            Return Global.ECGPro.My.MyProject.Forms
        End Get
    End Property

    <OneTimeSetUp>
    Public Sub Arranca()
        DataDir = Path.Combine(Path.GetTempPath(), "ecgpro-tests-" & Guid.NewGuid.ToString("N"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", DataDir)
        modMain.iniciaPrograma()
        Forms.FormPrincipal.Show()
        ModalAnswerer.WaitFor(Function() Forms.FormPrincipal.Opacity = 1)
    End Sub

    <OneTimeTearDown>
    Public Sub Termina()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            f.Dispose()
        Next
        Try
            Directory.Delete(DataDir, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
