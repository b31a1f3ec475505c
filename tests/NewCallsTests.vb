''' <summary>
''' Checks the New Calls list (ListView1), saved in my documents/call manager.txt, and dialling from
''' it and from the call history (ListView2). Rows come out as name;number;flag@icon, where flag 0
''' shows icon 3 and flag 1 shows icon 4. Several tests restart Form1 to prove that a change reached
''' the file.
''' </summary>
Public Class NewCallsTests
    Inherits FormTest

    ''' <summary>
    ''' After the header come name;number;flag lines. The header is the last row index, as the saved
    ''' files asserted below show: two rows save 1, three save 2, and one saves 0.
    ''' </summary>
    Private Const Saved As String = "1" & vbLf & "Bert;030 111;0" & vbLf & "Carla;040 222;1" & vbLf

    ''' <summary>
    ''' Line ends are turned into LF so the asserted text does not depend on how Form1 ends its
    ''' lines.
    ''' </summary>
    Private Function SavedFile() As String
        Return File.ReadAllText("my documents/call manager.txt").Replace(vbCrLf, vbLf)
    End Function

    <Fact>
    Public Sub StartFillsCallHistoryAndNewCalls()
        Start(Saved)
        Assert.Equal(3, Manager.TabControl1.TabPages.Count)
        Assert.Equal({"Anna;+49 (30) 12,@0", ";0171 5550101@1", "Max;040 998877@2"}, Rows(Manager.ListView2))
        Assert.Equal({"Bert;030 111;0@3", "Carla;040 222;1@4"}, Rows(Manager.ListView1))
        Assert.Equal("New Calls", Manager.TabPage1.Text)
        Manager.Dispose()
        ' The header says index 2, but only one row and a blank line follow, and the blank line
        ' gives no row.
        Start("2" & vbLf & "Bert;030 111;0" & vbLf & vbLf)
        Assert.Equal({"Bert;030 111;0@3"}, Rows(Manager.ListView1))
    End Sub

    <Fact>
    Public Sub CallFromEachListAndOnceByReturnKey()
        Start(Saved)
        SelectRow(Manager.ListView1, 1)
        ' The menu and the Return key both dial the selected number through Talk, with the prompt
        ' flag True.
        Assert.Equal("Talk 040 222 True", Dialled(Sub() Manager.MenuItem12.PerformClick()))
        Assert.Equal("Talk 040 222 True", Dialled(Sub() PressReturn(Manager.ListView1)))
        SelectRow(Manager.ListView2, 2)
        Assert.Equal("Talk 040 998877 True", Dialled(Sub() Manager.MenuItem15.PerformClick()))
    End Sub

    <Fact>
    Public Sub DialAsTonesOnYesAndNotOnNo()
        Start(Saved)
        SelectRow(Manager.ListView1, 0)
        ' With No nothing is dialled and stubs.log stays empty; with Yes each tone is logged as
        ' its own DTMFDial line.
        ClickAnswering(Manager.MenuItem20, DialogResult.No)
        Assert.Empty(StubCalls())
        SelectRow(Manager.ListView2, 0)
        ClickAnswering(Manager.MenuItem22, DialogResult.Yes)
        ' Traced from Anna's +49 (30) 12, the plus gives the two leading 0 tones, the digits 4 9 3
        ' 0 1 2 follow, and the spaces, brackets and comma give none.
        Assert.Equal({0, 0, 4, 9, 3, 0, 1, 2}.Select(Function(tone) "DTMFDial " & tone), StubCalls())
    End Sub

    <Fact>
    Public Sub AddToNewCallsPutsTheCallFirstWithPlaceholderForBlankName()
        Start(Saved)
        Manager.MenuItem33.PerformClick()
        Assert.Equal(2, Manager.ListView1.Items.Count)
        SelectRow(Manager.ListView2, 1)
        Manager.MenuItem33.PerformClick()
        ' Row 1 of the log has a blank name, so the English placeholder is used, and the new row
        ' goes first with flag 0 and icon 3.
        Assert.Equal({"unknow;0171 5550101;0@3", "Bert;030 111;0@3", "Carla;040 222;1@4"}, Rows(Manager.ListView1))
        Assert.Equal("2" & vbLf & "unknow;0171 5550101;0" & vbLf & "Bert;030 111;0" & vbLf & "Carla;040 222;1" & vbLf, SavedFile())
    End Sub

    <Fact>
    Public Sub CheckOffTogglesFlagAndIconAndSaves()
        Start(Saved)
        SelectRow(Manager.ListView1, 0)
        ' Each click flips the flag between 0 and 1, changes the icon with it, and saves at once.
        Manager.MenuItem16.PerformClick()
        Assert.Equal("Bert;030 111;1@4", Rows(Manager.ListView1)(0))
        Assert.Contains("Bert;030 111;1" & vbLf, SavedFile())
        Manager.MenuItem16.PerformClick()
        Assert.Equal("Bert;030 111;0@3", Rows(Manager.ListView1)(0))
    End Sub

    <Fact>
    Public Sub DeleteEntryOnlyAfterYes()
        Start(Saved)
        ' With nothing selected, even Yes deletes nothing.
        ClickAnswering(Manager.MenuItem14, DialogResult.Yes)
        Assert.Equal(2, Manager.ListView1.Items.Count)
        SelectRow(Manager.ListView1, 0)
        ClickAnswering(Manager.MenuItem14, DialogResult.No)
        Assert.Equal(2, Manager.ListView1.Items.Count)
        ClickAnswering(Manager.MenuItem14, DialogResult.Yes)
        Assert.Equal({"Carla;040 222;1@4"}, Rows(Manager.ListView1))
        Assert.Equal("0" & vbLf & "Carla;040 222;1" & vbLf, SavedFile())
    End Sub

    <Fact>
    Public Sub DeleteAllEmptiesTheSavedListToo()
        Start(Saved)
        ClickAnswering(Manager.MenuItem19, DialogResult.Yes)
        Assert.Empty(Manager.ListView1.Items)
        Manager.Dispose()
        ' Start without a saved text rereads the file Form1 left, so Delete All emptied the file
        ' too.
        Start()
        Assert.Empty(Manager.ListView1.Items)
    End Sub

    <Fact>
    Public Sub FirstStartWithoutSavedListKeepsEntriesAcrossRestart()
        Start()
        Assert.Empty(Manager.ListView1.Items)
        SelectRow(Manager.ListView2, 2)
        ' Start wrote no saved list, so this save has to create the file for the restart to find
        ' Max.
        Manager.MenuItem33.PerformClick()
        Manager.Dispose()
        Start()
        Assert.Equal({"Max;040 998877;0@3"}, Rows(Manager.ListView1))
    End Sub

    ''' <summary>
    ''' Single fails unless exactly one Form2 is open, so it also checks that an earlier entry form
    ''' has closed.
    ''' </summary>
    Private Function OpenEntry(ByVal item As MenuItem) As Form2
        item.PerformClick()
        Return Application.OpenForms.OfType(Of Form2).Single()
    End Function

    <Fact>
    Public Sub NewEntryGoesFirstAndIsSaved()
        Start(Saved)
        Dim entry = OpenEntry(Manager.MenuItem2)
        entry.TextBox1.Text = "Dora"
        ' MenuItem2 of Form2 cancels: the form closes and no row is added.
        entry.MenuItem2.PerformClick()
        Assert.Equal(2, Manager.ListView1.Items.Count)
        entry = OpenEntry(Manager.MenuItem2)
        entry.TextBox1.Text = "Dora"
        entry.TextBox2.Text = "0911 333"
        entry.MenuItem1.PerformClick()
        Assert.True(entry.IsDisposed)
        Manager.Dispose()
        Start()
        Assert.Equal({"Dora;0911 333;0@3", "Bert;030 111;0@3", "Carla;040 222;1@4"}, Rows(Manager.ListView1))
    End Sub

    <Fact>
    Public Sub NewEntryWithBlankNameGetsPlaceholder()
        Start(Saved)
        Dim entry = OpenEntry(Manager.MenuItem2)
        entry.TextBox2.Text = "0911 333"
        entry.MenuItem1.PerformClick()
        Assert.Equal("unknow;0911 333;0@3", Rows(Manager.ListView1)(0))
    End Sub

    <Fact>
    Public Sub EditEntryChangesRowAndFileAndKeepsFlag()
        Start(Saved)
        SelectRow(Manager.ListView1, 1)
        ' MenuItem13 opens Form2 with the selected row's name and number, and saving keeps Carla's
        ' flag 1 and icon 4.
        Dim entry = OpenEntry(Manager.MenuItem13)
        Assert.Equal("Carla", entry.TextBox1.Text)
        Assert.Equal("040 222", entry.TextBox2.Text)
        entry.TextBox1.Text = "Carla Berg"
        entry.MenuItem1.PerformClick()
        Assert.Equal({"Bert;030 111;0@3", "Carla Berg;040 222;1@4"}, Rows(Manager.ListView1))
        Assert.Equal("1" & vbLf & "Bert;030 111;0" & vbLf & "Carla Berg;040 222;1" & vbLf, SavedFile())
    End Sub
End Class
