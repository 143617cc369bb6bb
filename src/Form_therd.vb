''' <summary>
''' Compares the tables and fields of two databases, called A and B, and builds a text report. On
''' load, A's tables fill DataGridView2 and the first table's fields fill DataGridView3. ButOK sets
''' database2 and reopens Form_scand so a second path can be entered; the next Activated event then
''' loads B into DataGridView4 and DataGridView1 and compares table names. Clicking an A table shows
''' its fields, and clicking a B table compares the fields of the two current tables. Each result
''' goes into TextOther and into string fields that ButSave writes to files, while cell background
''' colors carry the match state from one loop to the next.
''' </summary>
Public Class Form_therd

    ''' <summary>
    ''' clconaccess only ever fills the A-side grids (DataGridView2 tables, DataGridView3 fields),
    ''' and clconaccess2 only the B-side grids (DataGridView4 tables, DataGridView1 fields).
    ''' </summary>
    Dim clconaccess As New ClassAccess
    Dim clconaccess2 As New ClassAccess2
    ''' <summary>
    ''' database2 gates the B load in Activated. The eight strings collect report sections: samTable
    ''' and samFilde hold matches, dfrTable and dfrFilde hold misses in both directions, oldTable
    ''' and oldFilde hold only A-side misses, and newTable and newFilde hold only B-side misses.
    ''' They are only appended with +=, so each further comparison adds to the text already there.
    ''' </summary>
    Public database2 As Boolean = False, samTable As String = "", dfrTable As String = "", samFilde As String = "", dfrFilde As String = "", newTable As String = "", oldTable As String = "", newFilde As String = "", oldFilde As String = ""


    ''' <summary>
    ''' The clicked cell's text is used as the table name. This replaces DataGridView3 with that A
    ''' table's fields, which a later click in DataGridView4 compares against.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellClick

        clconaccess.showfieldsaccess(DataGridView3, DataGridView2.CurrentCell.Value.ToString)

    End Sub

    ''' <summary>
    ''' Activated fires whenever the form regains focus, so the work is gated by database2. It runs
    ''' once after each ButOK press and is switched off again at the end.
    ''' </summary>
    Private Sub Form_therd_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If database2 = True Then

            ' This reuses the same Form_scand inputs as the A load, which by now hold what the
            ' user entered after ButOK.
            clconaccess2.connectionaccess2(Form_scand.txtpath, Form_scand.txtpass, Form_scand.Checkuser_and_pass, DataGridView4)
            ' When B has no tables, the fields grid is only cleared.
            clconaccess2.showfieldsaccess2(DataGridView1, If(DataGridView4.Rows.Count > 0, DataGridView4.Item(0, 0).Value.ToString, ""))
            ' TextOther is overwritten with = here, but the string fields are appended to, so a
            ' second run leaves earlier text in the saved files.
            TextOther.Text = dataone.Text + " --> A" + Environment.NewLine
            TextOther.Text += datatow.Text + " --> B" + Environment.NewLine
            samTable += dataone.Text + " --> A" + Environment.NewLine + datatow.Text + " --> B" + Environment.NewLine
            dfrTable += dataone.Text + " --> A" + Environment.NewLine + datatow.Text + " --> B" + Environment.NewLine
            samFilde += dataone.Text + " --> A" + Environment.NewLine + datatow.Text + " --> B" + Environment.NewLine
            dfrFilde += dataone.Text + " --> A" + Environment.NewLine + datatow.Text + " --> B" + Environment.NewLine
            newTable += dataone.Text + " --> A" + Environment.NewLine + datatow.Text + " --> B" + Environment.NewLine
            oldTable += dataone.Text + " --> A" + Environment.NewLine + datatow.Text + " --> B" + Environment.NewLine
            newFilde += dataone.Text + " --> A" + Environment.NewLine + datatow.Text + " --> B" + Environment.NewLine
            oldFilde += dataone.Text + " --> A" + Environment.NewLine + datatow.Text + " --> B" + Environment.NewLine

            ' The heading lines are written both to TextOther and to the matching report strings,
            ' so the screen and the saved files share the same layout.
            TextOther.Text += Environment.NewLine + "---------- مقارنة الجداول ----------" + Environment.NewLine

            TextOther.Text += Environment.NewLine + "الجداول المتطابقة" + Environment.NewLine
            samTable += Environment.NewLine + "---------- مقارنة الجداول ----------" + Environment.NewLine + Environment.NewLine + "الجداول المتطابقة" + Environment.NewLine

            ' CornflowerBlue on both cells marks a name match. The two loops below list any cell
            ' without it as missing from the other side. Duplicate names add one line per matching
            ' pair. An A cell's color from an earlier B is cleared first.
            For a As Integer = 0 To DataGridView2.Rows.Count - 1
                DataGridView2.Item(0, a).Style.BackColor = Color.Empty
                For b As Integer = 0 To DataGridView4.Rows.Count - 1
                    ' Names are compared by exact string equality. For example, with A tables
                    ' {Orders, Items} and B tables {Items, Users}, only the Items cells turn blue
                    ' and one "A.Items = B.Items" line is written; the loops below then report
                    ' Orders as not in B and Users as not in A.
                    If DataGridView2.Item(0, a).Value.ToString = DataGridView4.Item(0, b).Value.ToString Then

                        DataGridView4.Item(0, b).Style.BackColor = Color.CornflowerBlue
                        DataGridView2.Item(0, a).Style.BackColor = Color.CornflowerBlue

                        TextOther.Text += "A." + DataGridView2.Item(0, a).Value.ToString + " = B." + DataGridView4.Item(0, b).Value.ToString + Environment.NewLine
                        samTable += "A." + DataGridView2.Item(0, a).Value.ToString + " = B." + DataGridView4.Item(0, b).Value.ToString + Environment.NewLine
                    End If
                Next b
            Next a

            TextOther.Text += Environment.NewLine + " جداول غير موجوده " + Environment.NewLine
            dfrTable += Environment.NewLine + " جداول غير موجوده " + Environment.NewLine
            newTable += Environment.NewLine + " جداول غير موجوده " + Environment.NewLine
            oldTable += Environment.NewLine + " جداول غير موجوده " + Environment.NewLine

            ' This must run after the matching loop, because the only record of a match is the
            ' CornflowerBlue color set there.
            For a As Integer = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Item(0, a).Style.BackColor <> Color.CornflowerBlue Then

                    TextOther.Text += "A." + DataGridView2.Item(0, a).Value.ToString + "  not in   B" + Environment.NewLine
                    dfrTable += "A." + DataGridView2.Item(0, a).Value.ToString + "  not in   B" + Environment.NewLine
                    oldTable += "A." + DataGridView2.Item(0, a).Value.ToString + "  not in   B" + Environment.NewLine

                End If
            Next a

            For a As Integer = 0 To DataGridView4.Rows.Count - 1
                If DataGridView4.Item(0, a).Style.BackColor <> Color.CornflowerBlue Then

                    TextOther.Text += "B." + DataGridView4.Item(0, a).Value.ToString + "  not in   A" + Environment.NewLine
                    dfrTable += "B." + DataGridView4.Item(0, a).Value.ToString + "  not in   A" + Environment.NewLine
                    newTable += "B." + DataGridView4.Item(0, a).Value.ToString + "  not in   A" + Environment.NewLine

                End If
            Next a

            TextOther.Text += Environment.NewLine + "---------- مقارنة الحقول ----------" + Environment.NewLine
            TextOther.Text += " A للمقارنة بين الحقول قم بأختيار الجدول من " + Environment.NewLine
            TextOther.Text += " بالضغط عليه لتطهر حقوله " + Environment.NewLine
            TextOther.Text += " B ثم قم بالضغط على الجدول من " + Environment.NewLine
            TextOther.Text += "  لتتم عملية المقارنة " + Environment.NewLine

            ' Clearing the flag stops later activations, such as returning from a message box or
            ' Form_Report, from reloading B and appending the table comparison again.
            database2 = False

        End If

    End Sub

    Private Sub Form_therd_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' A is loaded only when Form_scand's Butshow is visible, so the state of that form decides
        ' whether this one starts with data.
        If Form_scand.Butshow.Visible = True Then
            clconaccess.connectionaccess(Form_scand.txtpath, Form_scand.txtpass, Form_scand.Checkuser_and_pass, DataGridView2)

            ' When A has no tables, the fields grid is only cleared.
            clconaccess.showfieldsaccess(DataGridView3, If(DataGridView2.Rows.Count > 0, DataGridView2.Item(0, 0).Value.ToString, ""))

        End If
    End Sub

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        ' The flag is set before Form_scand is shown, so that when this form is activated again
        ' the B load runs. Lab2's text changes so the second path prompt reads differently from
        ' the first.
        database2 = True
        Form_scand.Lab2.Text = "مـسـار الـقـاعـدة الجديدة"
        Form_scand.Show()

    End Sub

    Private Sub DataGridView4_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        ' With no table in A or in B there is nothing to compare.
        If DataGridView4.Rows.Count > 0 And DataGridView2.Rows.Count > 0 Then
            ' When the two selected table names differ, the user must confirm. Cancel, which is
            ' the default button, leaves without comparing or writing anything.
            If DataGridView4.CurrentCell.Value.ToString <> DataGridView2.CurrentCell.Value.ToString Then
                If MessageBox.Show("لقد قمت بإختيار جدولين مختلفين بالاسم. هل تريد المتابعة", "تنبية", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                Else
                    Exit Sub

                End If
            End If
            ' DataGridView3 still holds the fields of whichever A table was last clicked, or of
            ' the first table from load. The comparison is between that list and the B table
            ' chosen here.
            clconaccess2.showfieldsaccess2(DataGridView1, DataGridView4.CurrentCell.Value.ToString)
            TextOther.Text += Environment.NewLine + "-------------------------------------" + Environment.NewLine
            TextOther.Text += "A." + DataGridView2.CurrentCell.Value.ToString + "  With  B." + DataGridView4.CurrentCell.Value.ToString + Environment.NewLine + Environment.NewLine
            samFilde += Environment.NewLine + "-------------------------------------" + Environment.NewLine + "A." + DataGridView2.CurrentCell.Value.ToString + "  With  B." + DataGridView4.CurrentCell.Value.ToString + Environment.NewLine + Environment.NewLine
            dfrFilde += Environment.NewLine + "-------------------------------------" + Environment.NewLine + "A." + DataGridView2.CurrentCell.Value.ToString + "  With  B." + DataGridView4.CurrentCell.Value.ToString + Environment.NewLine + Environment.NewLine
            oldFilde += Environment.NewLine + "-------------------------------------" + Environment.NewLine + "A." + DataGridView2.CurrentCell.Value.ToString + "  With  B." + DataGridView4.CurrentCell.Value.ToString + Environment.NewLine + Environment.NewLine
            newFilde += Environment.NewLine + "-------------------------------------" + Environment.NewLine + "A." + DataGridView2.CurrentCell.Value.ToString + "  With  B." + DataGridView4.CurrentCell.Value.ToString + Environment.NewLine + Environment.NewLine
            ' The A fields keep their colors from the last compare until they are cleared here.
            For b As Integer = 0 To DataGridView3.Rows.Count - 1
                DataGridView3.Item(0, b).Style.BackColor = Color.Empty
                DataGridView3.Item(1, b).Style.BackColor = Color.Empty
            Next b
            ' Each B field row is checked against every A field row. Both column 0 and column 1
            ' must be equal to color both cells blue. If only column 0 is equal, the column 1
            ' cells are colored red and column 0 stays uncolored.
            For a As Integer = 0 To DataGridView1.Rows.Count - 1
                For b As Integer = 0 To DataGridView3.Rows.Count - 1
                    If DataGridView1.Item(0, a).Value.ToString = DataGridView3.Item(0, b).Value.ToString And DataGridView1.Item(1, a).Value.ToString = DataGridView3.Item(1, b).Value.ToString Then

                        DataGridView3.Item(0, b).Style.BackColor = Color.CornflowerBlue
                        DataGridView1.Item(0, a).Style.BackColor = Color.CornflowerBlue
                        DataGridView3.Item(1, b).Style.BackColor = Color.CornflowerBlue
                        DataGridView1.Item(1, a).Style.BackColor = Color.CornflowerBlue

                    End If


                    ' When a name repeats in several rows, one cell can be set both blue and red
                    ' within this loop, and the later assignment wins. For example, A has (ID, x)
                    ' and B has (ID, y): the column 1 cells turn red and the pair is reported as a
                    ' name match with a difference in column 1.
                    If DataGridView1.Item(0, a).Value.ToString = DataGridView3.Item(0, b).Value.ToString And DataGridView1.Item(1, a).Value.ToString <> DataGridView3.Item(1, b).Value.ToString Then

                        DataGridView3.Item(1, b).Style.BackColor = Color.Red
                        DataGridView1.Item(1, a).Style.BackColor = Color.Red

                    End If

                Next b
            Next a

            TextOther.Text += Environment.NewLine + "---------- مقارنة الحـقول ----------" + Environment.NewLine + Environment.NewLine + "الحـقول المتطابقة" + Environment.NewLine
            samFilde += Environment.NewLine + Environment.NewLine + "الحـقول المتطابقة" + Environment.NewLine
            ' Only a blue pair counts as an exact match, and the names in it are equal, so B's
            ' name is printed on both sides of "=". Red rows get a separate line with the same
            ' names and an added note.
            For a As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Item(0, a).Style.BackColor = Color.CornflowerBlue And DataGridView1.Item(1, a).Style.BackColor = Color.CornflowerBlue Then
                    TextOther.Text += "A." + DataGridView1.Item(0, a).Value.ToString + " = B." + DataGridView1.Item(0, a).Value.ToString + Environment.NewLine
                    samFilde += "A." + DataGridView1.Item(0, a).Value.ToString + " = B." + DataGridView1.Item(0, a).Value.ToString + Environment.NewLine
                End If
                If DataGridView1.Item(1, a).Style.BackColor = Color.Red Then
                    TextOther.Text += "  ومختلفان في نوع البيانات  A." + DataGridView1.Item(0, a).Value.ToString + " = B." + DataGridView1.Item(0, a).Value.ToString + Environment.NewLine
                    samFilde += "  ومختلفان في نوع البيانات  A." + DataGridView1.Item(0, a).Value.ToString + " = B." + DataGridView1.Item(0, a).Value.ToString + Environment.NewLine
                End If
            Next a
            TextOther.Text += Environment.NewLine + " حقول غير موجوده " + Environment.NewLine
            dfrFilde += Environment.NewLine + " حقول غير موجوده " + Environment.NewLine
            oldFilde += Environment.NewLine + " حقول غير موجوده " + Environment.NewLine
            newFilde += Environment.NewLine + " حقول غير موجوده " + Environment.NewLine
            ' A field is listed as missing only if its name cell is not blue and its column 1 cell
            ' is not red. Red rows are name matches with a different column 1, so they stay out of
            ' this list. The B table name in the line comes from the current cell of
            ' DataGridView4.
            For a As Integer = 0 To DataGridView3.Rows.Count - 1
                If DataGridView3.Item(0, a).Style.BackColor <> Color.CornflowerBlue And DataGridView3.Item(1, a).Style.BackColor <> Color.Red Then


                    TextOther.Text += "A." + DataGridView3.Item(0, a).Value.ToString + "  not in  B." + DataGridView4.CurrentCell.Value.ToString + Environment.NewLine
                    dfrFilde += "A." + DataGridView3.Item(0, a).Value.ToString + "  not in  B." + DataGridView4.CurrentCell.Value.ToString + Environment.NewLine
                    oldFilde += "A." + DataGridView3.Item(0, a).Value.ToString + "  not in  B." + DataGridView4.CurrentCell.Value.ToString + Environment.NewLine
                End If
            Next a


            ' This is the mirror of the A loop. It uses the colors set on DataGridView1 and names
            ' the current A table from DataGridView2.
            For a As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Item(0, a).Style.BackColor <> Color.CornflowerBlue And DataGridView1.Item(1, a).Style.BackColor <> Color.Red Then


                    TextOther.Text += "B." + DataGridView1.Item(0, a).Value.ToString + "  not in  A." + DataGridView2.CurrentCell.Value.ToString + Environment.NewLine
                    dfrFilde += "B." + DataGridView1.Item(0, a).Value.ToString + "  not in  A." + DataGridView2.CurrentCell.Value.ToString + Environment.NewLine
                    newFilde += "B." + DataGridView1.Item(0, a).Value.ToString + "  not in  A." + DataGridView2.CurrentCell.Value.ToString + Environment.NewLine
                End If
            Next a

        End If

    End Sub

    Private Sub Form_therd_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form ends the whole application, including Form_scand and any open report.
        Application.Exit()

    End Sub

    Private Sub ButPrint_Click(sender As Object, e As EventArgs) Handles ButPrint.Click
        ' Form_Report is opened only when TextOther has text; otherwise a message is shown and
        ' nothing opens.
        If TextOther.Text = "" Then
            MsgBox("لم يتم كتابة شي لطباعته")
            Exit Sub
        End If
        Form_Report.Show()
    End Sub

    Private Sub ButSave_Click(sender As Object, e As EventArgs) Handles ButSave.Click
        ' The folder is named from the two labels, inside My_Work under the startup path. If the
        ' folder already exists, only a message is shown and no file is written or replaced.
        Dim folderPath As String = Application.StartupPath + "\My_Work\" + dataone.Text + "_With_" + datatow.Text
        If IO.Directory.Exists(folderPath) Then
            MessageBox.Show(" المجلد موجود مسبقا " + IO.Path.GetFileName(folderPath), "تنبية", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        Else
            ' CreateDirectory also creates My_Work if it does not exist yet.
            IO.Directory.CreateDirectory(folderPath)

            ' Four files are written from samTable, dfrTable, samFilde and dfrFilde as they stand
            ' at this moment. FileMode.Create truncates any existing file, StreamWriter uses UTF-8
            ' by default, and closing each writer also closes its FileStream.
            Dim Fs1 As New IO.FileStream(folderPath + "\الجداول المتطابقة.txt", IO.FileMode.Create)
            Dim Sw1 As New IO.StreamWriter(Fs1)
            Sw1.Write(samTable)
            Sw1.Close()
            Dim Fs2 As New IO.FileStream(folderPath + "\الجداول غير المتطابقة.txt", IO.FileMode.Create)
            Dim Sw2 As New IO.StreamWriter(Fs2)
            Sw2.Write(dfrTable)
            Sw2.Close()
            Dim Fs3 As New IO.FileStream(folderPath + "\الحقول المتطابقة.txt", IO.FileMode.Create)
            Dim Sw3 As New IO.StreamWriter(Fs3)
            Sw3.Write(samFilde)
            Sw3.Close()
            Dim Fs4 As New IO.FileStream(folderPath + "\الحقول غير المتطابقة.txt", IO.FileMode.Create)
            Dim Sw4 As New IO.StreamWriter(Fs4)
            Sw4.Write(dfrFilde)
            Sw4.Close()

            MessageBox.Show(" تم إنشاء المجلد والملفات بنجاح " + IO.Path.GetFileName(folderPath), "إنشاء", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        End If
    End Sub

End Class
