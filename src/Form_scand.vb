' Lets the user choose an Access database type and file, test an OLE DB connection to it, and pass
' the file name on to Form_therd. Butshow hands txtpath to a ClassAccess method picked by the
' chosen type. Buttestcon builds a Jet or ACE connection string from the type's list index. ButOK
' writes the file name into one of two Form_therd labels and swaps the forms.
Imports Sunisoft.IrisSkin
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb

Public Class Form_scand
    Dim clconaccess As New ClassAccess
    Dim clconaccess2 As New ClassAccess2

    ''' <summary>
    ''' Handles both ButOK and Button2. Form_therd.database2 decides which label gets the name. Only
    ''' the file name is kept, so C:\data\a.mdb shows as a.mdb. This form is hidden rather than
    ''' closed, because closing it runs FormClosed, which exits the application.
    ''' </summary>
    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click, Button2.Click


        If txtpath.Text = "" Then
            MsgBox("لم تقم باختيار قاعدة البيانات بعد")
            Exit Sub
        End If


        If Form_therd.database2 = True Then
            Form_therd.datatow.Text = IO.Path.GetFileName(txtpath.Text)
        Else
            Form_therd.dataone.Text = IO.Path.GetFileName(txtpath.Text)
        End If

        Form_therd.Show()
        Me.Hide()


    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

    Private Sub Checkuser_and_pass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Checkuser_and_pass.CheckedChanged
        ' The user and password boxes are editable only while the box is checked. Buttestcon reads
        ' txtpass only in that case and never reads txtuser.
        If Checkuser_and_pass.Checked = True Then
            txtpass.Enabled = True
            txtuser.Enabled = True
        Else
            txtpass.Enabled = False
            txtuser.Enabled = False
        End If
    End Sub

    Private Sub Butshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butshow.Click


        ' An index of -1 means no database type has been chosen yet.
        If txtdatatype.SelectedIndex = -1 Then
            MsgBox("قم بأختيار نوع قاعدة البيانات اولا")
            Exit Sub
        End If


        ' This compares the item's display text, so any item other than this exact text takes the
        ' 2007-2016 branch.
        If txtdatatype.Text = "Access 1997-2003" Then
            clconaccess.Access_1997_2003(txtpath)
        Else
            clconaccess.Access_2007_2016(txtpath)
        End If

    End Sub
    Private Sub Buttestcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttestcon.Click

        Try

            ' Index 0 uses the Jet 4.0 provider and index 1 the ACE 12.0 provider; any other index
            ' opens nothing. With credentials, User Id is fixed to Admin and the password goes
            ' into the Jet database password key.
            If txtdatatype.SelectedIndex = 0 Then
                If Checkuser_and_pass.Checked = True Then

                    Dim Connection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & txtpath.Text & ";" & "User Id=Admin;" & "Jet OLEDB:Database Password=" & txtpass.Text & "; ")
                    Connection.Open()
                    If Connection.State = ConnectionState.Open Then
                        MsgBox("تم الإتصال بيجاح")
                        Connection.Close()
                    End If
                Else
                    Dim Connection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & txtpath.Text & ";")
                    Connection.Open()
                    If Connection.State = ConnectionState.Open Then
                        MsgBox("تم الإتصال بيجاح")
                        Connection.Close()
                    End If
                End If
            End If

            If txtdatatype.SelectedIndex = 1 Then
                If Checkuser_and_pass.Checked = True Then

                    Dim Connection As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source= " & txtpath.Text & ";" & "User Id=Admin;" & "Jet OLEDB:Database Password=" & txtpass.Text & ";")
                    Connection.Open()
                    If Connection.State = ConnectionState.Open Then
                        MsgBox("تم الإتصال بيجاح")
                        Connection.Close()
                    End If
                Else
                    Dim Connection As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source= " & txtpath.Text & "; ")
                    Connection.Open()
                    If Connection.State = ConnectionState.Open Then
                        MsgBox("تم الإتصال بيجاح")
                        Connection.Close()
                    End If
                End If
            End If

        Catch ex As Exception
            ' A failed Open throws, and the message is shown here instead of ending the program.
            MsgBox(ex.Message)

        End Try
    End Sub


    Private Sub Form_scand_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' This ends the whole program, including Form_therd, which may still be open.
        Application.Exit()


    End Sub

    Private Sub Form_scand_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Both this form and Form_therd are registered, so both take the Longhorn.ssk skin from
        ' the startup folder.
        Dim skinEngine As New SkinEngine

        skinEngine.SerialNumber = "YOUR_IRISSKIN_SERIAL_NUMBER"
        skinEngine.SkinFile = Application.StartupPath & "\Longhorn.ssk"

        skinEngine.AddForm(Me)
        skinEngine.AddForm(Form_therd)


    End Sub
End Class
