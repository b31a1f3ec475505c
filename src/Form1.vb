' Main window of a Windows Mobile call manager with three tabs: saved "new calls" in ListView1,
' the device call log in ListView2, and note files from a folder in ListView3. Loading sets the
' application fields, applies captions by Sprache, sizes the controls and fills all three lists.
' After each change to the first list, the code calls speicherncall. Calls are placed through
' Telephony Phone.Talk, or tone by tone through DTMFDial. Form2 is opened for new or edited
' entries, with the shared edit flag set just before. lx1 and tb1 are pointed at ListView1 and
' TabControl1 during load, and MenuItem33 works on the first list through lx1.
Option Explicit On 
Imports OpenNETCF.Phone
Imports Microsoft.WindowsMobile.PocketOutlook
Imports Microsoft.WindowsMobile.Telephony
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    Public Sub New()
        MyBase.New()

        'Der Aufruf des Windows Form Designer ist für Windows Form erforderlich.
        InitializeComponent()

    End Sub

#End Region

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        edit = False
        Dim F2 As New Form2
        F2.Show()
    End Sub

    ''' <summary>
    ''' Pfad and initsprache run before readFiles, because the note folder and the template name
    ''' both depend on Sprache. lx1 is assigned here, so it is set before any menu handler that uses
    ''' it can run.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        app = "Anruf Manager.Net"
        exe = "anruf manager.exe"
        ver = "1.2"
        Pfad = apath()
        initsprache()

        initscreen()
        lastNumbers()
        lx1 = ListView1
        tb1 = TabControl1
        readFiles()
        lesencall()
    End Sub
    Sub rescox()
    End Sub
    ''' <summary>
    ''' Every list takes the full form width and its tab page's height plus one. The first column
    ''' gets half the width, and the second gets the rest minus 20. For a width of 240 that gives
    ''' 120 and 100. For 241, CInt(120.5) rounds to the even 120, so the second column is 101.
    ''' </summary>
    Sub initscreen()
        TabControl1.Width = Me.Width
        TabControl1.Height = Me.Height
        ListView1.Width = Me.Width
        ListView1.Height = TabPage1.Height + 1
        ListView2.Width = Me.Width
        ListView2.Height = TabPage2.Height + 1
        ListView3.Width = Me.Width
        ListView3.Height = TabPage3.Height + 1
        ListView1.Columns(0).Width = CInt(Me.Width / 2)
        ListView1.Columns(1).Width = Me.Width - ListView1.Columns(0).Width - 20
        ListView2.Columns(0).Width = CInt(Me.Width / 2)
        ListView2.Columns(1).Width = Me.Width - ListView2.Columns(0).Width - 20
        ListView3.Columns(0).Width = CInt(Me.Width / 2)
        ListView3.Columns(1).Width = Me.Width - ListView3.Columns(0).Width - 20
    End Sub
    ''' <summary>
    ''' After readSprache, a Sprache of 0 keeps the designer captions. Any other value replaces the
    ''' captions of the tabs, menus and columns with English texts.
    ''' </summary>
    Sub initsprache()
        readSprache()
        If Sprache = 0 Then
        Else
            Me.Text = "Call Manager"
            TabPage1.Text = "New Calls"
            TabPage2.Text = "Call History"
            TabPage3.Text = "Notes"
            MenuItem2.Text = "New"
            MenuItem3.Text = "Menu"
            MenuItem19.Text = "Delete all"
            MenuItem7.Text = "Refresh"
            MenuItem23.Text = "Call History..."
            MenuItem25.Text = "Contacts..."
            MenuItem26.Text = "Phone..."
            MenuItem8.Text = "Help"
            MenuItem5.Text = "Exit"
            MenuItem32.Text = "Informations..."
            ListView3.Columns(0).Text = "File"
            ListView3.Columns(1).Text = "Date"
            ListView1.Columns(1).Text = "Number"
            ListView2.Columns(1).Text = "Number"
            MenuItem12.Text = "Call"
            MenuItem13.Text = "Edit"
            MenuItem14.Text = "Delete"
            MenuItem20.Text = "Dial as DTMF Tone"
            MenuItem28.Text = "New Note..."
            MenuItem16.Text = "Checked"
            MenuItem15.Text = "Call"
            MenuItem22.Text = "Dial as DTMF Tone"
            MenuItem33.Text = "Add to 'New Calls'"
            MenuItem30.Text = "New Note..."
            MenuItem1.Text = "Open"
            MenuItem31.Text = "Delete"
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds ListView2 from the OpenNETCF call log, one row per entry, with the name as text,
    ''' the number as second column, and an icon chosen by call type.
    ''' </summary>
    Sub lastNumbers()
        On Error Resume Next
        ListView2.Items.Clear()
        Dim calllog As New OpenNETCF.Phone.CallLog
        Dim i, [ctype], ib
        Dim crlf
        Dim h
        crlf = vbNewLine
        ib = calllog.Count
        ' h is set once before the loop and is not reset for each entry. An entry whose type is
        ' none of the three keeps the previous entry's icon, or -1 if it comes first.
        h = -1
        For i = 0 To ib - 1
            [ctype] = -1
            [ctype] = calllog.Item(i).CallType
            ' Maps Incoming, Missed and Outgoing to icons 0, 1 and 2 in ImageList1.
            If [ctype] = OpenNETCF.Phone.CallType.Incoming Then
                h = 0
            End If
            If [ctype] = OpenNETCF.Phone.CallType.Missed Then
                h = 1
            End If
            If [ctype] = OpenNETCF.Phone.CallType.Outgoing Then
                h = 2
            End If
            Dim name As String = ""
            Dim number As String = ""
            ' If Name or Number is Nothing, ToString raises an error that On Error Resume Next
            ' passes over, so that field stays an empty string.
            name = calllog.Item(i).Name.ToString
            number = calllog.Item(i).Number.ToString
            Dim newitem As New ListViewItem
            ListView2.Items.Add(newitem)
            newitem.Text = name
            newitem.SubItems.Add(number)
            newitem.ImageIndex = h
            newitem.BackColor = Color.LightSkyBlue
        Next
        ' The log object is disposed and a collection forced once all rows are built, so the log
        ' is not held open between refreshes.
        calllog.Dispose()
        GC.Collect()
    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        initscreen()
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim F2 As New Form2
        F2.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        anrufen1()
    End Sub
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        anrufen2()
    End Sub
    ''' <summary>
    ''' Dials the number in the second column of the first selected row in ListView1. Passing True
    ''' to Talk asks the phone to prompt before dialing.
    ''' </summary>
    Sub anrufen1()
        On Error Resume Next
        Dim i, nr
        i = ListView1.SelectedIndices(0)
        nr = ListView1.Items(i).SubItems(1).Text
        Dim ph As New Microsoft.WindowsMobile.Telephony.Phone
        ph.Talk(nr, True)
    End Sub
    ''' <summary>
    ''' Same as anrufen1, but reads the selected row of the call-log list.
    ''' </summary>
    Sub anrufen2()
        On Error Resume Next
        Dim i, nr
        i = ListView2.SelectedIndices(0)
        nr = ListView2.Items(i).SubItems(1).Text
        Dim ph As New Microsoft.WindowsMobile.Telephony.Phone
        ph.Talk(nr, True)
    End Sub

    ''' <summary>
    ''' Toggles the third column of the selected new-call row between 0 and 1 and shows icon 4 for 1
    ''' or icon 3 for 0. The late-bound compare treats the text "0" as equal to 0. The list is saved
    ''' after every toggle.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        On Error Resume Next
        Dim i
        i = ListView1.SelectedIndices(0)
        If ListView1.Items(i).SubItems(2).Text = 0 Then
            ListView1.Items(i).SubItems(2).Text = 1
            ListView1.Items(i).ImageIndex = 4
        Else
            ListView1.Items(i).SubItems(2).Text = 0
            ListView1.Items(i).ImageIndex = 3
        End If
        ListView1.Refresh()
        speicherncall()
    End Sub

    ''' <summary>
    ''' Left and Right store 0 or 1 in TabControl1.TabIndex and start a timer whose tick focuses
    ''' ListView1 or ListView2. Return later reads that TabIndex to choose between anrufen1 and
    ''' anrufen2.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Up Then
        End If
        If e.KeyCode = Keys.Down Then
        End If

        If e.KeyCode = Keys.Left Then
            TabControl1.TabIndex = 0
            ' The timer moves focus only on its first tick, after this key event has finished; the
            ' tick handler then switches the timer off again.
            Timer1.Enabled = True
        End If
        If e.KeyCode = Keys.Right Then
            TabControl1.TabIndex = 1
            Timer2.Enabled = True

        End If
        If e.KeyCode = Keys.Return Then
            If TabControl1.TabIndex = 0 Then
                anrufen1()
            Else
                anrufen2()
            End If
            ' Handled keeps the list's own KeyDown from calling a second time.
            e.Handled = True
        End If

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        lesencall()
        lastNumbers()
        readFiles()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Mirrors the form's key handling for when ListView1 has focus, but does not mark Return as
    ''' handled.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Up Then
        End If
        If e.KeyCode = Keys.Down Then
        End If

        If e.KeyCode = Keys.Left Then
            TabControl1.TabIndex = 0
            Timer1.Enabled = True
        End If
        If e.KeyCode = Keys.Right Then
            TabControl1.TabIndex = 1
            Timer2.Enabled = True
        End If
        If e.KeyCode = Keys.Return Then
            If TabControl1.TabIndex = 0 Then
                anrufen1()
            Else
                anrufen2()
            End If
        End If

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' If Sprache is neither 0 nor 1, no question is shown and r stays empty. That is not vbNo, so
    ''' the row is removed without asking.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Dim i, r
        If Sprache = 0 Then
            r = MsgBox("Wollen Sie den Eintag entfernen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen...")
        End If
        If Sprache = 1 Then
            r = MsgBox("Would you like delete the entry?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete...")
        End If
        If r = vbNo Then
            Return
        End If
        ' Removes only the first selected row, then saves the list. Without a selection it does
        ' nothing.
        If ListView1.SelectedIndices.Count = 0 Then Return
        i = ListView1.SelectedIndices(0)
        ListView1.Items.RemoveAt(i)
        speicherncall()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ListView1.Focus()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        ListView2.Focus()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click

    End Sub

    ''' <summary>
    ''' Same key handling as ListView1_KeyDown, for when the call-log list has focus.
    ''' </summary>
    Private Sub ListView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView2.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Up Then
        End If
        If e.KeyCode = Keys.Down Then
        End If

        If e.KeyCode = Keys.Left Then
            TabControl1.TabIndex = 0
            Timer1.Enabled = True
        End If
        If e.KeyCode = Keys.Right Then
            TabControl1.TabIndex = 1
            Timer2.Enabled = True
        End If
        If e.KeyCode = Keys.Return Then
            If TabControl1.TabIndex = 0 Then
                anrufen1()
            Else
                anrufen2()
            End If
        End If
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Programminfo()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        wwwTorvirel()
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        mailTorvirel()
    End Sub

    ''' <summary>
    ''' Empties the whole new-calls list after confirmation and saves the empty list. Without a
    ''' selection this still acts, since it never reads SelectedIndices.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        TabControl1.TabIndex = 1
        TabControl1.Refresh()
        Dim i
        If Sprache = 0 Then
            i = MsgBox("Wollen Sie alle Eintäge entfernen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen...")
        End If
        If Sprache = 1 Then
            i = MsgBox("Would you like delete all entries?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete...")
        End If

        If i = vbNo Then
            Return
        End If
        ListView1.Items.Clear()
        speicherncall()
    End Sub

    ''' <summary>
    ''' edit is set before Form2 is shown, so Form2 edits the selected entry here; MenuItem2 sets it
    ''' to False for a new one.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        edit = True
        Dim F2 As New Form2
        F2.Show()
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        On Error Resume Next
        Dim i, nr
        i = ListView1.SelectedIndices(0)
        nr = ListView1.Items(i).SubItems(1).Text
        dtmfdialx(nr)
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        On Error Resume Next
        Dim i, nr
        i = ListView2.SelectedIndices(0)
        nr = ListView2.Items(i).SubItems(1).Text
        dtmfdialx(nr)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then normalizes the number and sends one DTMF tone per usable
    ''' character, 100 ms apart. Characters not listed in the Select Case, such as spaces or dashes,
    ''' are skipped.
    ''' </summary>
    Sub dtmfdialx(ByVal nr)
        Dim h, i, i1, i2
        Dim r
        If Sprache = 0 Then
            r = MsgBox("Möchten Sie diese Nummer: " & nr & " als DTMF Ton wählen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "DTMF Wahl...")
        End If
        If Sprache = 1 Then
            r = MsgBox("Would you like dial this number: " & nr & " as DTMF Tone?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "DTMF Call...")
        End If
        If r = vbNo Then
            Return
        End If
        ' Parentheses are removed and "+" becomes "00". Example: "+49 (30) 1,2" turns into "0049
        ' 30 1,2", which gives tones 0, 0, 4, 9, 3, 0, 1, then a 2-second pause, then 2.
        nr = Replace(nr, "(", "")
        nr = Replace(nr, ")", "")
        nr = Replace(nr, "+", "00")
        h = 100
        For i = 1 To Len(nr)
            ' The character is lowercased first, so "R" and "S" send the same codes as "r" and
            ' "s".
            i1 = LCase(Mid(nr, i, 1))
            Select Case i1
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    DTMFDial(i1)
                    Sleep(h)
                Case "#"
                    DTMFDial(&HA)
                    Sleep(h)
                Case "*"
                    DTMFDial(&HB)
                    Sleep(h)
                Case "r"
                    DTMFDial(&HC)
                    Sleep(h)
                Case "s"
                    DTMFDial(&HD)
                    Sleep(h)
                Case ","
                    Sleep(2000)
            End Select
        Next i
    End Sub


    ''' <summary>
    ''' The four menu handlers from here start the device's call history, contacts, phone and
    ''' messaging programs.
    ''' </summary>
    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Shellx("callhistory.exe", "")
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        shellY("\windows\addrbook.lnk")
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        Shellx("cprog.exe", "")
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        Shellx("tmail.exe", "")
    End Sub
    ''' <summary>
    ''' Rebuilds ListView3 from every file in the Sprache-specific notes folder, a relative path
    ''' that CreateDirectory makes if it is missing. Each row shows datei12 of the path and the last
    ''' write date and time. Power is False and the hourglass cursor is shown while the list is
    ''' built.
    ''' </summary>
    Sub readFiles()
        On Error Resume Next
        Power = False
        Dim pwiFiles() As String
        Dim i, filename, j As Object
        If Sprache = 0 Then
            j = "my documents/anrufe"
        End If
        If Sprache = 1 Then
            j = "my documents/calls"
        End If
        ListView3.Items.Clear()
        Me.Refresh()
        mouse(vbHourglass)
        System.IO.Directory.CreateDirectory(j)
        pwiFiles = System.IO.Directory.GetFiles(j, "*.*")
        i = 0
        For Each filename In pwiFiles
            i = i + 1
            Dim newitem As New ListViewItem
            ListView3.Items.Add(newitem)
            newitem.ImageIndex = 5
            newitem.Text = datei12(filename)
            newitem.BackColor = Color.Khaki
            newitem.SubItems.Add(FormatDateTime(System.IO.File.GetLastWriteTime(filename), DateFormat.ShortDate) & " " & FormatDateTime(System.IO.File.GetLastWriteTime(filename), DateFormat.ShortTime))

        Next
        Power = True
        mouse(0)
    End Sub

    Private Sub ListView3_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView3.ItemActivate
        opennotes()
    End Sub

    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Creates a note for the selected new-call entry by copying the language's .pwi template into
    ''' the notes folder as name plus ".pwi", or number plus ".pwi" when the name is empty. For
    ''' example, an unnamed entry 0301234 with Sprache 1 yields "my documents/calls/0301234.pwi". It
    ''' then opens the note, waits three seconds and reloads the notes list.
    ''' </summary>
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        On Error Resume Next
        Dim i, fn, fn1, f
        If ListView1.SelectedIndices.Count = 0 Then Return
        i = ListView1.SelectedIndices(0)
        fn = ListView1.Items(i).Text
        If fn = "" Then
            fn = ListView1.Items(i).SubItems(1).Text
        End If
        If Sprache = 0 Then
            fn1 = Pfad & "phone.pwi"
        End If
        If Sprache = 1 Then
            fn1 = Pfad & "phone-en.pwi"
        End If

        If Sprache = 0 Then
            f = "my documents/anrufe/"
        End If
        If Sprache = 1 Then
            f = "my documents/calls/"
        End If
        Dim notefile As String = f & fn & ".pwi"
        ' With overwrite set to False, Copy raises an error when the note already exists. On Error
        ' Resume Next passes over it, so the existing note is opened unchanged.
        System.IO.File.Copy(fn1, notefile, False)
        shellY(notefile)
        Sleep(3000)
        readFiles()
    End Sub

    ''' <summary>
    ''' Same as MenuItem28, but takes the name or number from the selected call-log row.
    ''' </summary>
    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        On Error Resume Next
        Dim i, fn, fn1, f
        If ListView2.SelectedIndices.Count = 0 Then Return
        i = ListView2.SelectedIndices(0)
        fn = ListView2.Items(i).Text
        If fn = "" Then
            fn = ListView2.Items(i).SubItems(1).Text
        End If
        If Sprache = 0 Then
            fn1 = Pfad & "phone.pwi"
        End If
        If Sprache = 1 Then
            fn1 = Pfad & "phone-en.pwi"
        End If

        If Sprache = 0 Then
            f = "my documents/anrufe/"
        End If
        If Sprache = 1 Then
            f = "my documents/calls/"
        End If
        Dim notefile As String = f & fn & ".pwi"
        System.IO.File.Copy(fn1, notefile, False)
        shellY(notefile)
        Sleep(3000)
        readFiles()
    End Sub

    Private Sub MenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        opennotes()
    End Sub
    ''' <summary>
    ''' Rebuilds the path by appending the row text to the folder. The text shown in ListView3 must
    ''' therefore be the file's name within that folder.
    ''' </summary>
    Sub opennotes()
        Dim i, fn, j
        If Sprache = 0 Then
            j = "my documents/anrufe/"
        End If
        If Sprache = 1 Then
            j = "my documents/calls/"
        End If
        If ListView3.SelectedIndices.Count = 0 Then Return
        i = ListView3.SelectedIndices(0)
        fn = j & ListView3.Items(i).Text
        shellY(fn)
    End Sub

    ''' <summary>
    ''' Deletes the selected note file after confirmation, then removes its row. With a Sprache
    ''' other than 0 or 1, r stays empty and the file is deleted without asking.
    ''' </summary>
    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        Dim i, fn, j
        If Sprache = 0 Then
            j = "my documents/anrufe/"
        End If
        If Sprache = 1 Then
            j = "my documents/calls/"
        End If
        If ListView3.SelectedIndices.Count = 0 Then Return
        i = ListView3.SelectedIndices(0)
        fn = j & ListView3.Items(i).Text
        Dim r

        If Sprache = 0 Then
            r = MsgBox("Wollen Sie diese Datei '" & fn & "' wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen...")
        End If
        If Sprache = 1 Then
            r = MsgBox("Would you like delete this file: '" & fn & "' ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete...")
        End If
        If r = vbNo Then
            Return
        End If
        System.IO.File.Delete(fn)
        ListView3.Items.RemoveAt(i)
    End Sub


    Private Sub MenuItem32_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        Me.Refresh()
        Dim F3 As New Form3
        F3.Show()
    End Sub

    ''' <summary>
    ''' Copies the selected call-log entry into the new-calls list, with a placeholder name when the
    ''' log has none. The third column is 0 and the icon is 3, the unchecked state used by
    ''' MenuItem16.
    ''' </summary>
    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        On Error Resume Next
        Dim name As String
        Dim number As String
        Dim i
        Dim newitem As ListViewItem
        If ListView2.SelectedIndices.Count = 0 Then Return
        i = ListView2.SelectedIndices(0)
        name = ListView2.Items(i).Text
        number = ListView2.Items(i).SubItems(1).Text
        If Sprache = 0 And name = "" Then
            name = "unbekannt"
        End If
        If Sprache = 1 And name = "" Then
            name = "unknow"
        End If
        ' The list is emptied before the row is added. lesencall runs before speicherncall, so the
        ' save writes whatever the list holds after lesencall.
        lx1.Items.Clear()
        newitem = New ListViewItem
        lx1.Items.Add(newitem)
        newitem.Text = name
        newitem.SubItems.Add(number)
        newitem.SubItems.Add(0)
        newitem.ImageIndex = 3
        newitem.BackColor = Color.LightGreen
        lesencall()
        lx1.Refresh()
        speicherncall()
    End Sub
End Class
