Imports System.Reflection

''' <summary>
''' Test helper: answers the modal windows (MsgBox and dialogs) that a job opens, the topmost
''' first, from a timer on the UI thread, and keeps the text each one showed. A handler may answer
''' a window itself (fill a dialog, click a button) and return True; otherwise the window closes
''' with Answer.
''' </summary>
Public Class ModalAnswerer
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Public Handler As Func(Of Form, Boolean)
    Private WithEvents tick As New Timer With {.Interval = 150}

    Public Sub New(Optional answer As DialogResult = DialogResult.OK, Optional handler As Func(Of Form, Boolean) = Nothing)
        Me.Answer = answer
        Me.Handler = handler
        tick.Start()
    End Sub

    ' Windows whose answer is under way: a handler may open, or meet, another modal window, which
    ' the next tick answers while this one waits.
    Private ReadOnly enCurso As New List(Of Form)

    Private Sub tick_Tick(sender As Object, e As EventArgs) Handles tick.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(w) w.Modal AndAlso w.Visible AndAlso Not enCurso.Contains(w))
        If f Is Nothing Then Exit Sub
        enCurso.Add(f)
        Try
            Seen.Add(TextOf(f))
            If Handler Is Nothing OrElse Not Handler(f) Then
                f.DialogResult = Answer
                f.Close()
            End If
        Finally
            enCurso.Remove(f)
        End Try
    End Sub

    ''' <summary>A message box's message, or else the window's title.</summary>
    Public Shared Function TextOf(f As Form) As String
        Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If fi IsNot Nothing Then Return CStr(fi.GetValue(f))
        Return f.Text
    End Function

    ''' <summary>Pumps messages until the condition holds or the time runs out.</summary>
    Public Shared Function WaitFor(condition As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim t As Date = Now
        Do Until condition()
            If Now.Subtract(t).TotalMilliseconds > ms Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        tick.Stop()
        tick.Dispose()
    End Sub
End Class
