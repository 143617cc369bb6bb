Imports System.Reflection
Imports Compare_Database
Imports Mono.Data.Sqlite

' The program's forms share default instances and Windows Forms wants one thread at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: a temporary folder for SQLite databases, fresh default forms for each test,
''' and the means to answer the program's modal boxes and raise the events a user's click raises.
''' </summary>
Public MustInherit Class FormsTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        CloseForms()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>Disposes this thread's default forms, which Application.OpenForms would keep.</summary>
    Protected Shared Sub CloseForms()
        Forms.Form_start = Nothing
        Forms.Form_Report = Nothing
        Forms.Form_therd = Nothing
        Forms.Form_scand = Nothing
    End Sub

    Friend Shared ReadOnly Property Forms As Compare_Database.My.MyProject.MyForms
        Get
            Return Compare_Database.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Makes an SQLite database, the OleDb stand-in's storage, from SQL statements.</summary>
    Protected Function MakeDatabase(name As String, ParamArray statements As String()) As String
        Dim file As String = Path.Combine(Folder, name)
        Using connection As New SqliteConnection("Data Source=" & file)
            connection.Open()
            For Each statement As String In statements
                Using command As SqliteCommand = connection.CreateCommand()
                    command.CommandText = statement
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Runs the action and answers each modal box that it opens with the result. Returns each box's
    ''' message, or for a file dialog its title and filter, after handing the dialog to onDialog.
    ''' </summary>
    Protected Shared Function Answering(result As DialogResult, action As Action, Optional onDialog As Action(Of FileDialog) = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso answered.Add(f)).ToList()
                        Dim dialog As FileDialog = FieldsOf(box).OfType(Of FileDialog)().FirstOrDefault()
                        If dialog Is Nothing Then
                            messages.Add(FieldsOf(box).OfType(Of String)().FirstOrDefault())
                        Else
                            messages.Add(dialog.Title & "|" & dialog.Filter)
                            If onDialog IsNot Nothing Then onDialog(dialog)
                        End If
                        box.DialogResult = result
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return messages
    End Function

    Private Shared Function FieldsOf(box As Form) As IEnumerable(Of Object)
        Return From field In box.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) Select field.GetValue(box)
    End Function

    ''' <summary>Raises an event as Windows Forms does, through the control's protected On method.</summary>
    Protected Shared Sub Raise(control As Control, onMethod As String, e As EventArgs)
        control.GetType().GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Protected Shared Sub ClickCell(grid As DataGridView, row As Integer)
        grid.CurrentCell = grid.Item(0, row)
        Raise(grid, "OnCellClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    Protected Shared Function Column(grid As DataGridView, index As Integer) As String()
        Return (From row As DataGridViewRow In grid.Rows Select Cell = row.Cells(index).Value.ToString()).ToArray()
    End Function
End Class
