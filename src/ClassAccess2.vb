' Lists the tables of an Access database file and then the columns of a chosen table in
' DataGridViews, over one OLE DB connection held in cnn. connectionaccess2 must run first, since
' it opens cnn and fills mytb2, and showfieldsaccess2 reads both.
Imports System.Data.OleDb

Public Class ClassAccess2
    Public mytb2 As New DataTable
    Public fieldSchema2 As New DataTable
    Public connectionstring2 As String
    Public cnn As New OleDbConnection(connectionstring2)

    Public Sub connectionaccess2(chemin As TextBox, password As TextBox, chkcodeaccess As CheckBox, dgvtable As DataGridView)
        ' Only OleDbException is caught, so any other exception passes to the caller.
        Try
            mytb2.Clear()
            dgvtable.Rows.Clear()
            Dim cheminfile As String = chemin.Text
            Dim password1 As String = password.Text
            If cheminfile = "" Then
                MsgBox("لم يتم اختيار قاعدة بينات بعد")
                Exit Sub
            End If
            If Not chkcodeaccess.Checked Then
                ' The provider is chosen by extension alone: a path ending in accdb gets ACE 12.0,
                ' and anything else gets Jet 4.0.
                If cheminfile.EndsWith("accdb") Then
                    connectionstring2 = String.Format("Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Persist Security info=false;", cheminfile)
                Else
                    connectionstring2 = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Persist Security info=false;", cheminfile)
                End If
            Else
                If cheminfile.EndsWith("accdb") Then
                    connectionstring2 = String.Format("Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Jet OLEDB:Database Password={1};", cheminfile, password1)
                Else
                    connectionstring2 = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Jet OLEDB:Database Password={1};", cheminfile, password1)
                End If
            End If
            ' The old connection is closed before it is replaced so that reconnecting does not
            ' leave the previous file open.
            cnn.Close()
            cnn = New OleDbConnection(connectionstring2)
            cnn.Open()
            ' The restriction slots are catalog, schema, table name and table type. Only the type
            ' is set, so the result holds user tables, and column 2 holds each one's name.
            Dim tableRes As String() = New String(3) {}
            tableRes(3) = "TABLE"
            mytb2 = cnn.GetSchema("TABLES", tableRes)
            For i As Integer = 0 To mytb2.Rows.Count - 1
                dgvtable.Rows.Add(mytb2.Rows(i)(2).ToString())
            Next i
        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "Alert")
            cnn.Close()
        End Try
    End Sub
    Public Sub showfieldsaccess2(dgv As DataGridView, table As String)
        Try
            fieldSchema2.Clear()
            dgv.DataSource = Nothing
            dgv.Rows.Clear()
            ' If mytb2 has no rows, fieldSchema2 stays cleared and no fields are listed.
            For Each row As Object In mytb2.Rows
                Dim command As OleDbCommand = cnn.CreateCommand()
                ' Brackets quote the name, and each ] is doubled, so a]b becomes [a]]b]. TOP 1
                ' keeps the read small because only the schema is used.
                command.CommandText = String.Format("select top 1 * from [{0}]", Replace(table, "]", "]]"))
                Dim reader As OleDbDataReader = command.ExecuteReader(CommandBehavior.KeyInfo)
                ' Each schema row describes one column: ordinal 0 is ColumnName and ordinal 5 is
                ' DataType.
                fieldSchema2 = reader.GetSchemaTable()
                reader.Close()
            Next row
            For Each field As DataRow In fieldSchema2.Rows
                Dim idx As Integer = dgv.Rows.Add()
                dgv.Rows(idx).Cells(0).Value = field.Item(0).ToString()
                ' For example, System.Int32 is shown as Int32.
                dgv.Rows(idx).Cells(1).Value = field.Item(5).ToString().Replace("System.", "")
            Next field
        Catch ex As Exception
            MsgBox(ex.Message)
            cnn.Close()
        End Try
    End Sub
End Class
