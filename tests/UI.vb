Imports System.Threading

' Runs the tests one after another: the forms share the program's global state (V_CONN, ...).
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers for the program's forms: pumps the message loop, and answers the message boxes
''' that the program shows, one answer each in the order given, recording their texts.
''' </summary>
Public Class UI
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private ReadOnly actions As New Queue(Of Action(Of Form))
    Private WithEvents tmr As New System.Windows.Forms.Timer With {.Interval = 50}

    ''' <summary>
    ''' Mono's file dialog reopens the folder that it showed last, kept in ~/.mono/mwf_config; when
    ''' an earlier run's folder is gone, it stops on an error before the test can answer it.
    ''' </summary>
    Shared Sub New()
        IO.File.Delete(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".mono", "mwf_config"))
    End Sub

    ''' <summary>Every message box gets the next answer, or OK when none is left.</summary>
    Public Sub New(ByVal ParamArray answer() As DialogResult)
        For Each a In answer : answers.Enqueue(a) : Next
        tmr.Start()
    End Sub

    ''' <summary>Each modal form that opens (not a message box) is handed to the next action.</summary>
    Public Sub OnDialog(ByVal act As Action(Of Form))
        actions.Enqueue(act)
    End Sub

    Private ReadOnly handled As New HashSet(Of Form)

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Visible OrElse Not f.Modal OrElse handled.Contains(f) Then Continue For
            handled.Add(f)
            If f.GetType.Name = "MessageBoxForm" Then
                Messages.Add(MessageText(f))
                f.DialogResult = If(answers.Count > 0, answers.Dequeue, DialogResult.OK)
            ElseIf actions.Count > 0 Then
                actions.Dequeue()(f)
            End If
        Next
    End Sub

    Private Shared Function MessageText(ByVal f As Form) As String
        Dim fld = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fld Is Nothing, f.Text, CStr(fld.GetValue(f)))
    End Function

    ''' <summary>Pumps the message loop until the condition holds or the time is up.</summary>
    Public Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim sw = Stopwatch.StartNew
        Do Until condition()
            If sw.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Stop()
        tmr.Dispose()
    End Sub
End Class
