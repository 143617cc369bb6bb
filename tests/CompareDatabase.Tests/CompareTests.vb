Imports Compare_Database

''' <summary>
''' J4 test connection, J5 enter the first database, J6 its fields, J7 the second database and the
''' table comparison, J8 the field comparison, J9 saving and J10 printing the report: on two SQLite
''' databases.
''' </summary>
Public Class CompareTests
    Inherits FormsTest

    Private Shared ReadOnly NL As String = Environment.NewLine
    Private ReadOnly OldDatabase As String
    Private ReadOnly NewDatabase As String
    ''' <summary>
    ''' Field initializers run after FormsTest's constructor has cleared the default forms, so each
    ''' test gets a new Form_scand here.
    ''' </summary>
    Private ReadOnly scand As Form_scand = Forms.Form_scand

    Public Sub New()
        ' The file names make the save folder's name, so they are unique to each test.
        Dim stamp As String = Path.GetFileName(Folder)
        ' A: Customers has three fields, Orders matches B's, OldOnly exists only here, and the
        ' view Report is expected to be left out of the table list. SQLite keeps Access type names
        ' such as COUNTER as declared types.
        OldDatabase = MakeDatabase("old" & stamp & ".mdb",
            "create table Customers(ID COUNTER, Name TEXT(50), Born DATETIME)",
            "create table Orders(ID COUNTER, Total DOUBLE)",
            "insert into Orders(Total) values(9.5)",
            "create table OldOnly(X INTEGER)",
            "create view Report as select * from Customers")
        ' B differs from A on purpose: Customers.Name becomes INTEGER, Born is gone and Email is
        ' added, NewOnly exists only here, and Orders is created last yet is expected to be listed
        ' after NewOnly by name.
        NewDatabase = MakeDatabase("new" & stamp & ".mdb",
            "create table Customers(ID COUNTER, Name INTEGER, Email TEXT(80))",
            "insert into Customers(Name) values(1)",
            "create table NewOnly(Y TEXT)",
            "create table Orders(ID COUNTER, Total DOUBLE)")
        scand.Show()
        ' Index 0 is the .mdb type, whose browse filter is *.mdb in StartTests.
        scand.txtdatatype.SelectedIndex = 0
    End Sub

    Private Function EnterOldDatabase() As Form_therd
        scand.txtpath.Text = OldDatabase
        scand.ButOK.PerformClick()
        ' ButOK is expected to hide Form_scand and show the default Form_therd, which is returned
        ' for the assertions.
        Return Forms.Form_therd
    End Function

    Private Function EnterNewDatabase() As Form_therd
        Dim therd As Form_therd = EnterOldDatabase()
        ChooseSecondDatabase(therd, NewDatabase)
        Return therd
    End Function

    Private Sub ChooseSecondDatabase(therd As Form_therd, file As String)
        ' Form_therd's ButOK goes back to Form_scand for the second path;
        ' EnteringTheNewDatabaseComparesTheTables checks that its label changes.
        therd.ButOK.PerformClick()
        scand.txtpath.Text = file
        scand.ButOK.PerformClick()
        ' The window manager activates the shown window; the test raises that event itself.
        Raise(therd, "OnActivated", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes to the database from another connection, which a reader left open by the program
    ''' would block.
    ''' </summary>
    Private Sub WriteFromAnotherProgram(file As String)
        ' file is already a full path inside Folder, so Path.Combine in MakeDatabase returns it
        ' unchanged and the table is added to the program's own database.
        MakeDatabase(file, "create table Added(X INTEGER)")
    End Sub

    Private Shared Sub CompareFirstTables(therd As Form_therd)
        ' Row 0 of both table grids is Customers, since both lists are sorted by name, so this
        ' compares A.Customers with B.Customers.
        ClickCell(therd.DataGridView2, 0)
        ClickCell(therd.DataGridView4, 0)
    End Sub

    <Fact>
    Public Sub TestConnectionReportsSuccessOrTheProvidersError()
        scand.txtpath.Text = OldDatabase
        ' With the .mdb type and an existing file, exactly one box, the success message, is
        ' expected.
        Assert.Equal({"تم الإتصال بيجاح"}, Answering(DialogResult.OK, AddressOf scand.Buttestcon.PerformClick))

        Dim missing As String = Path.Combine(Folder, "missing.accdb")
        ' Index 1 is the .accdb type; with the password box checked the stub still reads only Data
        ' Source, so the box shows its missing-file message unchanged.
        scand.txtdatatype.SelectedIndex = 1
        scand.Checkuser_and_pass.Checked = True
        scand.txtpath.Text = missing
        Assert.Equal({"Could not find file '" & missing & "'."}, Answering(DialogResult.OK, AddressOf scand.Buttestcon.PerformClick))
    End Sub

    <Fact>
    Public Sub EnteringTheOldDatabaseListsItsTablesAndTheFirstTablesFields()
        ' OK with an empty path shows one box and must not open the comparison window.
        Assert.Equal({"لم تقم باختيار قاعدة البيانات بعد"}, Answering(DialogResult.OK, AddressOf scand.ButOK.PerformClick))
        Assert.False(Forms.Form_therd.Visible)

        Dim therd As Form_therd = EnterOldDatabase()

        Assert.True(therd.Visible)
        Assert.False(scand.Visible)
        Assert.Equal(Path.GetFileName(OldDatabase), therd.dataone.Text)
        ' Sorted by name, and the view Report is not among them.
        Assert.Equal({"Customers", "OldOnly", "Orders"}, Column(therd.DataGridView2, 0))
        Assert.Equal({"ID", "Name", "Born"}, Column(therd.DataGridView3, 0))
        ' The second column holds the .NET type name that the reader reports, so COUNTER reads as
        ' Int64.
        Assert.Equal({"Int64", "String", "DateTime"}, Column(therd.DataGridView3, 1))
    End Sub

    <Fact>
    Public Sub ClickingAnOldTableShowsItsFields()
        Dim therd As Form_therd = EnterOldDatabase()

        ' Row 2 is Orders, after Customers and OldOnly.
        ClickCell(therd.DataGridView2, 2)

        Assert.Equal({"ID", "Total"}, Column(therd.DataGridView3, 0))
        Assert.Equal({"Int64", "Double"}, Column(therd.DataGridView3, 1))
        ' Placed after both the table list and the field list were read, so a reader left open by
        ' either fails here.
        WriteFromAnotherProgram(OldDatabase)
    End Sub

    <Fact>
    Public Sub EnteringTheNewDatabaseComparesTheTables()
        Dim therd As Form_therd = EnterNewDatabase()

        ' The second ButOK switches Form_scand's label to the text for the new database.
        Assert.Equal("مـسـار الـقـاعـدة الجديدة", scand.Lab2.Text)
        Assert.Equal(Path.GetFileName(NewDatabase), therd.datatow.Text)
        Assert.Equal({"Customers", "NewOnly", "Orders"}, Column(therd.DataGridView4, 0))
        Assert.Equal({"ID", "Name", "Email"}, Column(therd.DataGridView1, 0))
        ' Each report begins with a heading before these lines, hence EndsWith. Matching tables
        ' follow A's order, A-only tables come before B-only ones, and the not-in lines keep their
        ' double spaces.
        Dim matching As String = "A.Customers = B.Customers" & NL & "A.Orders = B.Orders" & NL
        Dim oldOnly As String = "A.OldOnly  not in   B" & NL
        Dim newOnly As String = "B.NewOnly  not in   A" & NL
        Assert.EndsWith("الجداول المتطابقة" & NL & matching, therd.samTable)
        Assert.EndsWith(oldOnly & newOnly, therd.dfrTable)
        Assert.EndsWith(" جداول غير موجوده " & NL & oldOnly, therd.oldTable)
        Assert.EndsWith(" جداول غير موجوده " & NL & newOnly, therd.newTable)
        ' The full report holds the matching lines, a blank line, the missing-tables heading, then
        ' A-only before B-only.
        Assert.Contains(matching & NL & " جداول غير موجوده " & NL & oldOnly & newOnly, therd.TextOther.Text)
        WriteFromAnotherProgram(NewDatabase)

        ' A second B without Orders: A.Orders, matched by the first B, is now missing.
        ChooseSecondDatabase(therd, MakeDatabase("other.mdb", "create table Customers(ID COUNTER)"))
        ' The last section now names both A tables absent from the new B, in A's order, so the
        ' comparison is run again against it.
        Assert.EndsWith(" جداول غير موجوده " & NL & oldOnly & "A.Orders  not in   B" & NL, therd.oldTable)
    End Sub

    <Fact>
    Public Sub ClickingTwoTablesComparesTheirFields()
        Dim therd As Form_therd = EnterNewDatabase()
        ClickCell(therd.DataGridView2, 0)
        Dim report As String = therd.TextOther.Text

        ' Customers against Orders have different names: one box is expected, and Cancel leaves
        ' the report and B's cell colors as they were.
        Assert.Equal(1, Answering(DialogResult.Cancel, Sub() ClickCell(therd.DataGridView4, 2)).Count)
        Assert.Equal(report, therd.TextOther.Text)
        Assert.Equal(Color.Empty, therd.DataGridView1.Item(0, 0).Style.BackColor)

        ' Same-named tables are compared without asking.
        Assert.Empty(Answering(DialogResult.Cancel, Sub() ClickCell(therd.DataGridView4, 0)))

        Dim b As DataGridView = therd.DataGridView1
        ' Cells are (column, row) of B's fields. ID matches in name and type, so both cells are
        ' CornflowerBlue. Name matches only by name, so just its type cell is Red. Email exists
        ' only in B and stays uncolored.
        Assert.Equal({Color.CornflowerBlue, Color.CornflowerBlue, Color.Empty, Color.Red, Color.Empty, Color.Empty},
                     {b.Item(0, 0), b.Item(1, 0), b.Item(0, 1), b.Item(1, 1), b.Item(0, 2), b.Item(1, 2)}.Select(Function(cell) cell.Style.BackColor))
        ' A matching name with a different type is listed with the type-difference note before it.
        Assert.EndsWith("A.ID = B.ID" & NL & "  ومختلفان في نوع البيانات  A.Name = B.Name" & NL, therd.samFilde)
        Assert.EndsWith("A.Born  not in  B.Customers" & NL & "B.Email  not in  A.Customers" & NL, therd.dfrFilde)
        Assert.EndsWith(" حقول غير موجوده " & NL & "A.Born  not in  B.Customers" & NL, therd.oldFilde)
        Assert.EndsWith(" حقول غير موجوده " & NL & "B.Email  not in  A.Customers" & NL, therd.newFilde)
        ' The field report is appended to the earlier text after a dashed separator and the two
        ' table names.
        Assert.StartsWith(report & NL & "-------------------------------------" & NL & "A.Customers  With  B.Customers", therd.TextOther.Text)

        ' Another B table for the same A table: the A fields' colors from Customers don't count.
        Assert.Single(Answering(DialogResult.OK, Sub() ClickCell(therd.DataGridView4, 2)))
        ' Compared with B.Orders, A.ID still matches B.ID, while Name and Born are missing in B
        ' and Total is missing in A.
        Assert.EndsWith("A.Name  not in  B.Orders" & NL & "A.Born  not in  B.Orders" & NL & "B.Total  not in  A.Customers" & NL, therd.dfrFilde)
    End Sub

    <Fact>
    Public Sub SavingWritesTheFourReportsOnceIntoANewFolder()
        Dim therd As Form_therd = EnterNewDatabase()
        CompareFirstTables(therd)
        ' The folder is named from both file names joined by _With_, under My_Work beside the
        ' program.
        Dim name As String = therd.dataone.Text & "_With_" & therd.datatow.Text
        Dim saved As String = Path.Combine(Application.StartupPath, "My_Work", name)
        Dim reports As String() = {therd.samTable, therd.dfrTable, therd.samFilde, therd.dfrFilde}
        Dim files As String() = {"الجداول المتطابقة.txt", "الجداول غير المتطابقة.txt", "الحقول المتطابقة.txt", "الحقول غير المتطابقة.txt"}
        Try
            Assert.Equal({" تم إنشاء المجلد والملفات بنجاح " & name}, Answering(DialogResult.OK, AddressOf therd.ButSave.PerformClick))
            ' One file per report, each holding that report's text.
            Assert.Equal(reports, files.Select(Function(file) IO.File.ReadAllText(Path.Combine(saved, file))))

            ' A second save after a change finds the folder, says so, and leaves the four files as
            ' first written.
            therd.samTable &= "more"
            Assert.Equal({" المجلد موجود مسبقا " & name}, Answering(DialogResult.OK, AddressOf therd.ButSave.PerformClick))
            Assert.Equal(reports, files.Select(Function(file) IO.File.ReadAllText(Path.Combine(saved, file))))
        Finally
            ' My_Work lies outside Folder, which Dispose deletes, so it is cleaned here and
            ' removed only when nothing else is left in it.
            If Directory.Exists(saved) Then Directory.Delete(saved, True)
            If Not Directory.EnumerateFileSystemEntries(Path.GetDirectoryName(saved)).Any() Then Directory.Delete(Path.GetDirectoryName(saved))
        End Try
    End Sub

    <Fact>
    Public Sub PrintingShowsTheCheckedOptionsReport()
        Dim therd As Form_therd = EnterNewDatabase()
        CompareFirstTables(therd)
        Dim options As New Dictionary(Of RadioButton, String) From {
            {therd.RadsamTable, therd.samTable}, {therd.RaddfrTable, therd.dfrTable}, {therd.RadsamFilde, therd.samFilde},
            {therd.RaddfrFilde, therd.dfrFilde}, {therd.RadAllreport, therd.TextOther.Text}, {therd.RadoldTable, therd.oldTable},
            {therd.RadnewTable, therd.newTable}, {therd.RadoldFilde, therd.oldFilde}, {therd.RadnewFilde, therd.newFilde}}
        For Each chosen In options
            ' Each option prints without a box, and the report page shows that option's text.
            chosen.Key.Checked = True
            Assert.Empty(Answering(DialogResult.OK, AddressOf therd.ButPrint.PerformClick))
            ' Controls(0) is the stub viewer's text page.
            Assert.Equal(chosen.Value, Forms.Form_Report.ReportViewer1.Controls(0).Text)
            ' Setting the default instance to Nothing disposes it, so the next print builds a new
            ' Form_Report.
            Forms.Form_Report = Nothing
        Next

        therd.TextOther.Text = ""
        therd.RadAllreport.Checked = True
        ' With nothing to print, one box is shown and no Form_Report is opened.
        Assert.Equal({"لم يتم كتابة شي لطباعته"}, Answering(DialogResult.OK, AddressOf therd.ButPrint.PerformClick))
        Assert.False(Application.OpenForms.OfType(Of Form_Report)().Any())
    End Sub
End Class
