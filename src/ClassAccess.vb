Imports System.Data.OleDb
Imports System.Data.SqlClient


Public Class ClassAccess
    Public mytb As New DataTable
    Public xyz As New DataTable
    Public connectionstring As String
    Public cn As New OleDbConnection(connectionstring)

    Public Sub connectionaccess(ByVal chemin As TextBox, ByVal password As TextBox, ByVal chkcodeaccess As CheckBox, ByVal dgvtable As DataGridView)
        Dim x As String
        Dim y As String
        Dim list As String
        Try
            ' Clearing first stops a reconnect from appending to the previous table list.
            mytb.Clear()
            dgvtable.Rows.Clear()
            x = chemin.Text
            y = password.Text
            list = "MS Access -file: " & x

            If x = "" Then
                MsgBox("لم يتم اختيار قاعدة بينات بعد")
                Exit Sub
            End If

            ' The password is sent only when the checkbox is ticked.
            If chkcodeaccess.Checked = False Then
                ' The extension picks the provider: ACE 12.0 for .accdb, and Jet 4.0 for any other
                ' path.
                If x.EndsWith("accdb") = True Then
                    connectionstring = String.Format("Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Persist Security info=false;", x)
                Else
                    connectionstring = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Persist Security info=false;", x)
                End If
            Else
                If x.EndsWith("accdb") = True Then
                    connectionstring = String.Format("Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Jet OLEDB:Database Password={1};", x, y)
                Else
                    connectionstring = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Jet OLEDB:Database Password={1};", x, y)
                End If
            End If


            cn.Close()
            cn = New OleDbConnection(connectionstring)
            cn.Open()
            ' The fourth restriction filters TABLE_TYPE to "TABLE", so views and system tables are
            ' left out. Column 2 of each returned row is TABLE_NAME.
            mytb = cn.GetSchema(("TABLES"), New String(3) {Nothing, Nothing, Nothing, "TABLE"})

            For z As Integer = 0 To mytb.Rows.Count - 1

                dgvtable.Rows.Add(mytb.Rows(z)(2).ToString)

            Next

        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "Alert")
            cn.Close()
        End Try

    End Sub

    Sub showfieldsaccess(ByVal dgv As DataGridView, ByVal table As String)
        Try
            xyz.Clear()
            ' Unbinding must come before Rows.Clear, because a DataGridView throws when rows are
            ' cleared while it is data-bound.
            dgv.DataSource = Nothing
            dgv.Rows.Clear()
            Dim xz As String = table


            For Each row In mytb.Rows


                Dim cmd2 As OleDbCommand = cn.CreateCommand()
                ' Doubling "]" keeps a table name that contains a closing bracket inside the
                ' bracketed identifier. TOP 1 is used because only the column schema is needed,
                ' not the data.
                cmd2.CommandText = String.Format("select top 1 * from [{0}]", Replace(xz, "]", "]]"))

                Dim reader23 As OleDbDataReader = cmd2.ExecuteReader(CommandBehavior.KeyInfo)

                xyz = reader23.GetSchemaTable()
                reader23.Close()

            Next

            For Each ER As DataRow In xyz.Rows
                Dim z As Integer
                z = dgv.Rows.Add()

                dgv.Rows(z).Cells(0).Value = ER(0).ToString
                ' Column 5 of the schema table is DataType, so "System.Int32" is shown as "Int32".
                dgv.Rows(z).Cells(1).Value = ER(5).ToString.Replace("System.", "")  'int 32 au 64....

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
            cn.Close()
        End Try

    End Sub

    Public Sub Access_1997_2003(ByVal txtchemin As TextBox)
        Dim x23 As New OpenFileDialog
        With x23
            .ShowHelp = True
            .Title = "choose database access al version"
            .Filter = "Access 1997-2003 (*.mdb)|*.mdb"
            .ShowDialog()


            If .FileName.Length And CInt(.FileName.EndsWith("mdb")) Or CInt(.FileName.EndsWith("accdb")) Then
                txtchemin.Text = .FileName
            End If
        End With

    End Sub

    Public Sub Access_2007_2016(ByVal txtchemin As TextBox)
        Dim x23 As New OpenFileDialog
        With x23
            .ShowHelp = True
            .Title = "choose database access al version"
            .Filter = "Access 2007-2016(*.accdb)|*.accdb"
            .ShowDialog()


            If .FileName.Length And CInt(.FileName.EndsWith("mdb")) Or CInt(.FileName.EndsWith("accdb")) Then
                txtchemin.Text = .FileName
            End If
        End With

    End Sub

End Class
