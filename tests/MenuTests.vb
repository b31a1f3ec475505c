''' <summary>
''' Drives Form1's menus by PerformClick and checks what each one does: programs and pages started,
''' as logged line by line in stubs.log, About.ini written, Form3 shown and closed, Form1 closed,
''' and all three lists reread from changed sources.
''' </summary>
Public Class MenuTests
    Inherits FormTest

    <Fact>
    Public Sub StartMenuRunsThePhonePrograms()
        Start()
        For Each item In {Manager.MenuItem23, Manager.MenuItem25, Manager.MenuItem26, Manager.MenuItem27}
            item.PerformClick()
        Next
        ' A trailing space follows each program started with empty arguments; the address book
        ' goes through shellY with its shortcut path instead.
        Assert.Equal({"CreateProcessW callhistory.exe ", "shellY \windows\addrbook.lnk", "CreateProcessW cprog.exe ", "CreateProcessW tmail.exe "}, StubCalls())
    End Sub

    <Fact>
    Public Sub InternetAndMailOpenTheMakersPages()
        Start()
        Manager.MenuItem17.PerformClick()
        Manager.MenuItem18.PerformClick()
        Assert.Equal({"CreateProcessW iexplore.exe http://www.vendor.example/asp/en", "CreateProcessW iexplore.exe http://www.vendor.example/asp/en/emailppc.aspx?Anruf Manager.Net"}, StubCalls())
    End Sub

    <Fact>
    Public Sub InfoWritesAboutIniBesideTheProgramAndStartsAbout()
        Start()
        Manager.MenuItem9.PerformClick()
        ' About.ini is sought beside the built assembly, not in the per-test working folder.
        Dim folder = Path.GetDirectoryName(GetType(Form1).Assembly.Location) & Path.DirectorySeparatorChar
        Dim about = File.ReadAllLines(folder & "About.ini")
        Assert.Equal("Anruf Manager.Net [Full]", about(0))
        Assert.StartsWith("1.2 Time: ", about(1))
        Assert.Equal({"CreateProcessW " & folder & "about.exe "}, StubCalls())
    End Sub

    <Fact>
    Public Sub InformationShowsNameAndVersion()
        Start()
        Manager.MenuItem32.PerformClick()
        Dim info = Application.OpenForms.OfType(Of Form3).Single()
        Assert.Equal("Anruf Manager.Net", info.Label1.Text)
        Assert.Equal("Version 1.2", info.Label2.Text)
        info.MenuItem1.PerformClick()
        Assert.True(info.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Start()
        Manager.MenuItem5.PerformClick()
        Assert.True(Manager.IsDisposed)
    End Sub

    <Fact>
    Public Sub RefreshRereadsAllThreeLists()
        Start("0" & vbLf & "Bert;030 111;0" & vbLf)
        File.WriteAllText("calllog.txt", "2;Eva;0800 1" & vbLf)
        File.WriteAllText("my documents/call manager.txt", "0" & vbLf & "Fritz;0800 2;1" & vbLf)
        ' Start made only my documents, so this write succeeds only if the calls folder exists
        ' after Form1 has started.
        File.WriteAllText("my documents/calls/Gabi.pwi", "")
        Manager.MenuItem7.PerformClick()
        Assert.Equal({"Eva;0800 1@2"}, Rows(Manager.ListView2))
        Assert.Equal({"Fritz;0800 2;1@4"}, Rows(Manager.ListView1))
        ' The note row's second column is not fixed by the test, so it is read back from the row
        ' itself.
        Assert.Equal({"Gabi.pwi;" & Manager.ListView3.Items(0).SubItems(1).Text & "@5"}, Rows(Manager.ListView3))
    End Sub
End Class
