''' <summary>
''' Checks call notes: empty .pwi files named after a caller, kept in my documents/calls (anrufe in
''' German), listed in ListView3, opened through shellY and deleted. Each test first clicks its menu
''' with no row selected, which must do nothing.
''' </summary>
Public Class NotesTests
    Inherits FormTest

    Private Sub StartWithNote(ByVal name As String)
        Directory.CreateDirectory("my documents/calls")
        File.WriteAllText("my documents/calls/" & name, "")
        Start()
    End Sub

    <Fact>
    Public Sub NewNoteFromNewCallsIsNamedAfterTheCallerAndListed()
        Start("0" & vbLf & "Bert;030 111;0" & vbLf)
        ' Nothing is selected yet, so no note is made and stubs.log gets only the later line.
        Manager.MenuItem28.PerformClick()
        SelectRow(Manager.ListView1, 0)
        Manager.MenuItem28.PerformClick()
        Assert.True(File.Exists("my documents/calls/Bert.pwi"))
        Assert.Equal({"shellY my documents/calls/Bert.pwi"}, StubCalls())
        Assert.Equal("Bert.pwi", Manager.ListView3.Items(0).Text)
    End Sub

    <Fact>
    Public Sub NewNoteFromCallHistoryInGermanIsNamedAfterTheNumberForBlankName()
        ' Set before Start, so Form1 picks German texts and the anrufe folder.
        Environment.SetEnvironmentVariable("LANG", "de_DE.UTF-8")
        Start()
        Assert.Equal("Neue Anrufe", Manager.TabPage1.Text)
        Manager.MenuItem30.PerformClick()
        Assert.False(File.Exists("my documents/anrufe/.pwi"))
        ' Row 1 has a blank name, so the note is named after the number.
        SelectRow(Manager.ListView2, 1)
        Manager.MenuItem30.PerformClick()
        Assert.True(File.Exists("my documents/anrufe/0171 5550101.pwi"))
        Assert.Equal("0171 5550101.pwi", Manager.ListView3.Items(0).Text)
    End Sub

    <Fact>
    Public Sub OpenNoteByMenuAndByActivatingTheRow()
        StartWithNote("Anna.pwi")
        Manager.MenuItem1.PerformClick()
        Assert.Empty(StubCalls())
        SelectRow(Manager.ListView3, 0)
        Manager.MenuItem1.PerformClick()
        ' Raises ItemActivate directly, as activating the row would.
        GetType(ListView).GetMethod("OnItemActivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Manager.ListView3, New Object() {EventArgs.Empty})
        Assert.Equal({"shellY my documents/calls/Anna.pwi", "shellY my documents/calls/Anna.pwi"}, StubCalls())
    End Sub

    <Fact>
    Public Sub DeleteNoteOnlyAfterYes()
        StartWithNote("Anna.pwi")
        ' No timer answers here, so a message box would block the test; none may open without a
        ' selection.
        Manager.MenuItem31.PerformClick()
        SelectRow(Manager.ListView3, 0)
        ClickAnswering(Manager.MenuItem31, DialogResult.No)
        Assert.True(File.Exists("my documents/calls/Anna.pwi"))
        ClickAnswering(Manager.MenuItem31, DialogResult.Yes)
        Assert.False(File.Exists("my documents/calls/Anna.pwi"))
        Assert.Empty(Manager.ListView3.Items)
    End Sub
End Class
