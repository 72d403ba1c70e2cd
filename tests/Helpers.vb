Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

' The forms and the globals of Module1 are shared by the whole program, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test starts in a fresh folder holding a db1.mdb made from src/db1.sql, where the
' program's DataBase finds it.
Public MustInherit Class FreshDatabase
    Private Shared ReadOnly script As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db1.sql"))

    Protected Sub New()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Exec(script)
    End Sub

    Protected Shared Function Exec(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using conn As New SqliteConnection("Data Source=db1.mdb"), cmd As SqliteCommand = conn.CreateCommand()
            conn.Open()
            cmd.CommandText = sql
            For Each v As Object In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Presses the toolbar button with this caption, as a click on it does.
    Protected Shared Sub Press(ByVal form As Form, ByVal caption As String)
        Dim bar As ToolBar = form.Controls.Find("ToolBar1", False)(0)
        For Each b As ToolBarButton In bar.Buttons
            If b.Text = caption Then Invoke(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(b))
        Next
    End Sub

    ' Releases the mouse over a cell of the given row, as a click on it does.
    Protected Shared Sub ClickRow(ByVal grid As DataGrid, ByVal row As Integer)
        Dim r As Rectangle = grid.GetCellBounds(row, 1)
        Invoke(grid, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, r.X + 2, r.Y + 2, 0))
    End Sub

    Private Shared Sub Invoke(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    Protected Shared Function Field(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return form.Controls.Find(name, True)(0)
    End Function
End Class

' Runs an action and answers every modal window it opens: a message box is read and closed,
' any other dialog is handed to answer (if given) and closed.
Public Class Dialogs
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Forms As New List(Of Form)

    Public Sub New(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub() Reply(answer)
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub

    Private Sub Reply(ByVal answer As Action(Of Form))
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Dim f As Form = Application.OpenForms(i)
            If Not (f.Modal And f.Visible) Or Forms.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
            Else
                Forms.Add(f)
                If answer IsNot Nothing Then answer(f)
            End If
            f.Close()
        Next
    End Sub
End Class
