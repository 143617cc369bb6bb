' Lets a Windows Forms screen pick a Microsoft Access database file, open it through OLE DB, list
' its user tables in one grid and list a chosen table's columns with their .NET types in another.
' connectionaccess must run first: it builds the connection string, replaces the shared connection
' cn and fills mytb, which showfieldsaccess then reuses along with the open connection. The two
' dialog methods only write the chosen path into the text box that connectionaccess reads. Caught
' errors are shown in a message box and the connection is closed.
Imports System.Data.OleDb


Public Class ClassAccess
    Public mytb As New DataTable
    Public fieldSchema As New DataTable
    Public connectionstring As String
    ''' <summary>
    ''' Field initializers run in order, so this starts with connectionstring still Nothing;
    ''' connectionaccess replaces it before any query.
    ''' </summary>
    Public cn As New OleDbConnection(connectionstring)

    Public Sub connectionaccess(ByVal chemin As TextBox, ByVal password As TextBox, ByVal chkcodeaccess As CheckBox, ByVal dgvtable As DataGridView)
        Dim cheminfile As String
        Dim password1 As String
        Try
            mytb.Clear()
            dgvtable.Rows.Clear()
            cheminfile = chemin.Text
            password1 = password.Text

            If cheminfile = "" Then
                MsgBox("لم يتم اختيار قاعدة بينات بعد")
                Exit Sub
            End If

            ' A path ending in "accdb" uses the ACE 12.0 provider and anything else uses Jet 4.0.
            ' The checkbox adds the database password, so "x.accdb" unchecked opens with ACE and
            ' no password.
            If chkcodeaccess.Checked = False Then
                If cheminfile.EndsWith("accdb") = True Then
                    connectionstring = String.Format("Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Persist Security info=false;", cheminfile)
                Else
                    connectionstring = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Persist Security info=false;", cheminfile)
                End If
            Else
                If cheminfile.EndsWith("accdb") = True Then
                    connectionstring = String.Format("Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Jet OLEDB:Database Password={1};", cheminfile, password1)
                Else
                    connectionstring = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Jet OLEDB:Database Password={1};", cheminfile, password1)
                End If
            End If


            ' The previous connection is closed before the field is overwritten, so it is not left
            ' open.
            cn.Close()
            cn = New OleDbConnection(connectionstring)
            cn.Open()
            ' The fourth restriction, "TABLE", keeps user tables and drops system tables and
            ' views.
            mytb = cn.GetSchema(("TABLES"), New String(3) {Nothing, Nothing, Nothing, "TABLE"})

            For z As Integer = 0 To mytb.Rows.Count - 1

                ' Index 2 of an OLE DB tables schema row is TABLE_NAME.
                dgvtable.Rows.Add(mytb.Rows(z)(2).ToString)

            Next

        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "Alert")
            cn.Close()
        End Try

    End Sub

    Sub showfieldsaccess(ByVal dgv As DataGridView, ByVal table As String)
        Try
            fieldSchema.Clear()
            dgv.DataSource = Nothing
            dgv.Rows.Clear()


            For Each row In mytb.Rows


                Dim cmd2 As OleDbCommand = cn.CreateCommand()
                ' Doubling "]" escapes the bracketed name, so table "a]b" becomes [a]]b].
                cmd2.CommandText = String.Format("select top 1 * from [{0}]", Replace(table, "]", "]]"))

                Dim reader As OleDbDataReader = cmd2.ExecuteReader(CommandBehavior.KeyInfo)

                ' In this schema table, column 0 is ColumnName and column 5 is DataType.
                fieldSchema = reader.GetSchemaTable()
                reader.Close()

            Next

            For Each field As DataRow In fieldSchema.Rows
                Dim z As Integer
                z = dgv.Rows.Add()

                dgv.Rows(z).Cells(0).Value = field(0).ToString
                ' For example, "System.Int32" is shown as "Int32".
                dgv.Rows(z).Cells(1).Value = field(5).ToString.Replace("System.", "")  'int 32 au 64....

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
            cn.Close()
        End Try

    End Sub

    Public Sub Access_1997_2003(ByVal txtchemin As TextBox)
        Dim dialog As New OpenFileDialog
        With dialog
            .ShowHelp = True
            .Title = "choose database access al version"
            .Filter = "Access 1997-2003 (*.mdb)|*.mdb"
            .ShowDialog()


            If .FileName.Length And .FileName.EndsWith("mdb") Or .FileName.EndsWith("accdb") Then
                txtchemin.Text = .FileName
            End If
        End With

    End Sub

    ''' <summary>
    ''' Works like Access_1997_2003, but the filter offers .accdb files.
    ''' </summary>
    Public Sub Access_2007_2016(ByVal txtchemin As TextBox)
        Dim dialog As New OpenFileDialog
        With dialog
            .ShowHelp = True
            .Title = "choose database access al version"
            .Filter = "Access 2007-2016(*.accdb)|*.accdb"
            .ShowDialog()


            If .FileName.Length And .FileName.EndsWith("mdb") Or .FileName.EndsWith("accdb") Then
                txtchemin.Text = .FileName
            End If
        End With

    End Sub

End Class
