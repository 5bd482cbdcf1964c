Imports System.Reflection
Imports Mono.Data.Sqlite

''' <summary>
''' What the tests share: a database made from src/schema.sql and named in My.Settings, the files
''' beside the program, and a watcher that reads and closes the program's message boxes, answers
''' its input boxes and records the errors that reach Application.ThreadException.
''' </summary>
Public Module Helpers

    Public Function NewDatabase() As String
        ' GetTempFileName creates an empty file, so each test gets its own fresh database; setting
        ' DataBasePath before a form is created makes that form connect to it.
        Dim database As String = Path.GetTempFileName()
        Query(database, File.ReadAllText(Path.Combine(TestContext.CurrentContext.TestDirectory, "schema.sql")))
        My.Settings.DataBasePath = database
        Return database
    End Function

    Public Function Query(database As String, sql As String, ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using conn As New SqliteConnection("Data Source=" & database), command As New SqliteCommand(sql, conn)
            For Each value In values
                command.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            conn.Open()
            ' Statements that return no rows leave the table empty, so Query also serves inserts
            ' and the schema.
            table.Load(command.ExecuteReader())
        End Using
        Return table
    End Function

    Public Function Beside(name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>
    ''' GetItemText gives the text the list shows, so items of any type compare as strings.
    ''' </summary>
    Public Function Texts(items As IEnumerable, control As ListControl) As String()
        Return items.Cast(Of Object).Select(Function(item) control.GetItemText(item)).ToArray()
    End Function
End Module

Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As Queue(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, also inside a modal message box's loop, so
    ''' polling every 50 ms can close boxes opened from within PerformClick.
    ''' </summary>
    Private WithEvents Watch As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(ParamArray answers() As String)
        Me.Answers = New Queue(Of String)(answers)
        AddHandler Application.ThreadException, AddressOf Failed
    End Sub

    Private Sub Failed(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Messages.Add(e.Exception.Message)
    End Sub

    Private Sub Watch_Tick(sender As Object, e As EventArgs) Handles Watch.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
            ' Message boxes are found by this type name and read through its private field, so the
            ' check depends on that implementation's internals.
            If form.GetType().Name = "MessageBoxForm" Then
                Messages.Add(form.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form))
                form.Close()
            ElseIf form.GetType() Is GetType(Form) AndAlso Answers.Count > 0 Then
                ' Visual Basic's InputBox
                form.Controls.OfType(Of TextBox).Single().Text = Answers.Dequeue()
                ' Each answer fills one input box and is confirmed, in the order given; with the
                ' queue empty an input box is left open.
                form.AcceptButton.PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Watch.Dispose()
        RemoveHandler Application.ThreadException, AddressOf Failed
    End Sub
End Class
