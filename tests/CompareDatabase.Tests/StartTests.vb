Imports Compare_Database

''' <summary>J1 start, J2 browse, J3 password box, J11 leave.</summary>
Public Class StartTests
    Inherits FormsTest

    ''' <summary>
    ''' Runs the program as it starts, through My.MyApplication, on a thread of its own (Mono keeps
    ''' the program's quit on that thread), and calls beforeRun there first, then onTick on each tick
    ''' of its message loop. True when the program ended by itself, False when it had to be ended
    ''' after a minute.
    ''' </summary>
    Private Shared Function RunProgram(onTick As Action, Optional beforeRun As Action = Nothing) As Boolean
        ' Set to False only when the one-minute limit ends the program.
        Dim endedByItself As Boolean = True
        Dim program As New Threading.Thread(
            Sub()
                If beforeRun IsNot Nothing Then beforeRun()
                Dim started As Date = Date.Now
                ' The timer is created on the program's thread before Run, so its ticks come from
                ' the message loop that Run starts there.
                Using timer As New Timer With {.Interval = 100}
                    AddHandler timer.Tick,
                        Sub()
                            ' Within a minute each tick hands control to onTick; after that,
                            ' Application.Exit ends the loop and the run counts as not ended by
                            ' itself.
                            If Date.Now - started < TimeSpan.FromMinutes(1) Then
                                onTick()
                            Else
                                endedByItself = False
                                Application.Exit()
                            End If
                        End Sub
                    timer.Start()
                    ' Runs startup as the program does, with an empty command line; the tests
                    ' expect the splash, then Form_scand.
                    Call New Compare_Database.My.MyApplication().Run({})
                End Using
                ' Default forms belong to the thread that made them, so they are cleared on this
                ' thread before it ends.
                CloseForms()
            End Sub)
        ' Windows Forms expects a single-threaded apartment on a thread that runs its message
        ' loop.
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.Start()
        ' Join waits for the program to end, so endedByItself is final when it is read.
        program.Join()
        Return endedByItself
    End Function

    <Fact>
    Public Sub StartShowsTheSplashThenTheDatabaseChoiceWindow()
        Dim shown As New List(Of String)
        Dim picture As Image = Nothing
        ' beforeRun hooks the splash's VisibleChanged before Run shows it; each tick then records
        ' Form_scand once it is visible and closes it, which ends the program.
        Assert.True(RunProgram(
            Sub()
                If Forms.Form_scand.Visible Then
                    shown.Add(Forms.Form_scand.Name)
                    picture = Forms.Form_scand.PictureBox1.Image
                    Forms.Form_scand.Close()
                End If
            End Sub,
            Sub() AddHandler Forms.Form_start.VisibleChanged, Sub(splash, e) If CType(splash, Form).Visible Then shown.Add(CType(splash, Form).Name)))

        ' The splash is seen first, then Form_scand.
        Assert.Equal({"Form_start", "Form_scand"}, shown.ToArray())
        Assert.NotNull(picture)
    End Sub

    <Fact>
    Public Sub BrowseAsksForTheTypeThenPutsTheChosenFileInThePath()
        Dim scand As Form_scand = Forms.Form_scand
        scand.Show()

        ' Before a type is chosen, Browse shows one box and no file dialog.
        Assert.Equal({"قم بأختيار نوع قاعدة البيانات اولا"}, Answering(DialogResult.OK, AddressOf scand.Butshow.PerformClick))

        scand.txtdatatype.SelectedIndex = 0
        Dim chosen As String = Path.Combine(Folder, "old.mdb")
        ' The dialog's title and filter are checked, and the FileName set by onDialog is copied
        ' into the path on OK.
        Assert.Equal({"choose database access al version|Access 1997-2003 (*.mdb)|*.mdb"},
                     Answering(DialogResult.OK, AddressOf scand.Butshow.PerformClick, Sub(dialog) dialog.FileName = chosen))
        Assert.Equal(chosen, scand.txtpath.Text)

        scand.txtdatatype.SelectedIndex = 1
        Assert.Equal({"choose database access al version|Access 2007-2016(*.accdb)|*.accdb"},
                     Answering(DialogResult.Cancel, AddressOf scand.Butshow.PerformClick))
        ' Cancel leaves the earlier path in place.
        Assert.Equal(chosen, scand.txtpath.Text)
    End Sub

    <Fact>
    Public Sub PasswordBoxEnablesAndDisablesUserAndPassword()
        Dim scand As Form_scand = Forms.Form_scand

        ' The form need not be shown: checking the box enables both fields and unchecking disables
        ' them.
        scand.Checkuser_and_pass.Checked = True
        Assert.True(scand.txtuser.Enabled AndAlso scand.txtpass.Enabled)

        scand.Checkuser_and_pass.Checked = False
        Assert.False(scand.txtuser.Enabled OrElse scand.txtpass.Enabled)
    End Sub

    <Fact>
    Public Sub ClosingTheComparisonWindowEndsTheProgram()
        Dim database As String = MakeDatabase("old.mdb", "create table Customers(ID COUNTER)")
        Dim therd As Form_therd = Nothing
        Assert.True(RunProgram(
            Sub()
                ' The first tick with Form_scand visible enters the database; a later tick finds
                ' Form_therd and closes it.
                If Forms.Form_scand.Visible Then
                    Forms.Form_scand.txtpath.Text = database
                    Forms.Form_scand.ButOK.PerformClick()
                ElseIf Forms.Form_therd.Visible Then
                    therd = Forms.Form_therd
                    therd.Close()
                End If
            End Sub))

        ' Closing the comparison window disposes it, and the program ends on its own.
        Assert.True(therd.IsDisposed)
    End Sub
End Class
