' Helpers shared across the app's forms: coredll declarations for starting processes, injecting
' mouse input, changing window z-order and reading the user language, plus module-level state that
' every form reads and writes. The call list in lx1 is saved to a semicolon-separated text file by
' speicherncall and rebuilt from it by lesencall, so lx1 must be assigned first. Four settings
' (r1, r2, ansicht, c1) round-trip through an ini file beside the executable via speichern and
' lesen, with the folder taken from apath. readSprache should run before any routine that picks
' its text or link by Sprache.
Imports System.Text
Imports Microsoft.Win32
Imports System.Threading
Imports System.Globalization.CultureInfo
Imports System.Reflection.Assembly

Module cerun501

    Public Declare Function CreateProcess Lib "Coredll.dll" Alias "CreateProcessW" (ByVal lpApplicationName As String, ByVal lpCommandLine As String, ByVal lpProcessAttributes As Integer, ByVal lpThreadAttributes As Integer, ByVal bInheritHandles As Integer, ByVal dwCreationFlags As Integer, ByVal lpEnvironment As Integer, ByVal lpCurrentDirectory As Integer, ByVal lpStartupInfo As Integer, ByVal lpProcessInformation As Integer) As Integer
    Public Declare Sub Mouse_Event Lib "coredll.dll" Alias "mouse_event" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal dwData As Integer, ByVal dwExtraInfo As Integer)
    Public Declare Function shellY Lib "shelly.dll" (ByVal lptstr As String) As Integer

    Public Const MOUSEEVENTF_MOVE = &H1
    Public Const MOUSEEVENTF_LEFTDOWN = &H2
    Public Declare Function SetWindowPos Lib "Coredll" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Public Declare Function FindWindow Lib "Coredll" Alias "FindWindowW" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Public Const SWP_NOSIZE = &H1
    Public Const SWP_NOMOVE = &H2
    ''' <summary>
    ''' Combined so that vorne, hinten and most change only the z-order, and SetWindowPos ignores
    ''' the zero position and size they pass.
    ''' </summary>
    Public Const Flags = SWP_NOMOVE Or SWP_NOSIZE
    Public Const HWND_TOPMOST = -1
    Public Const HWND_MOST = 0
    Public Const HWND_NOTOPMOST = -2
    Public Const vbHourglass = 11
    Public app
    Public exe
    Public ver
    Public Declare Function GetUserDefaultLangID Lib "Coredll" () As Integer
    Public Sprache
    Public Sprache2
    Public Sprache3
    Public Share
    Public Pfad
    Public Power
    Public maxcount
    Public nrx As String
    Public Declare Function DTMFDial Lib "telvotra" (ByVal nummer As Integer) As Integer
    Public picold As Image
    Public pid As Integer
    Public ansicht As Integer
    Public r1 As Boolean
    Public r2 As Boolean
    Public c1 As Boolean
    Public cxx(0)
    Public edit As Boolean
    Public lx1 As ListView
    Public tb1 As TabControl
    Public Function datei12(ByVal dateipfad)
        On Error Resume Next
        Dim poschar, i, kontrollzaehler
        ' The result is the text after the last directory separator, in its own case. For example,
        ' "/Windows/Foo.EXE" gives "Foo.EXE". The final character is never tested, so a trailing
        ' separator stays in the result.
        For i = 1 To Len(dateipfad) - 1
            If Mid$(dateipfad, i, 1) = System.IO.Path.DirectorySeparatorChar Then poschar = Mid$(dateipfad, i + 1, Len(dateipfad))
        Next
        ' A name made of a single space is returned as empty.
        If poschar = " " Then poschar = ""
        Return poschar
    End Function

    Sub lesencall()
        On Error Resume Next
        Dim datei2 As String, manz, x
        Dim reader2 As System.IO.StreamReader
        Dim mtx As String
        Dim delT As String()
        datei2 = "my documents/call manager.txt"
        reader2 = New System.IO.StreamReader(datei2, System.Text.Encoding.Default)
        ' The first line holds the item count minus one, as written by speicherncall, so the loop
        ' reads manz + 1 lines. For example, 3 items are saved as "2" followed by three lines. An
        ' empty list is saved as -1, and the loop then never runs. A missing line, or one with
        ' fewer than three fields, adds no row.
        manz = -1
        manz = Int(reader2.ReadLine())
        For x = 0 To manz
            mtx = reader2.ReadLine
            delT = mtx.Split(";".ToCharArray)
            If mtx Is Nothing OrElse UBound(delT) < 2 Then Continue For
            Dim lvi As New ListViewItem
            lx1.Items.Add(lvi)
            lvi.Text = delT(0)
            lvi.SubItems.Add(delT(1))
            lvi.SubItems.Add(delT(2))
            ' A third field equal to zero selects image 3; any other value selects image 4.
            If delT(2) = 0 Then
                lvi.ImageIndex = 3
            Else
                lvi.ImageIndex = 4
            End If
            lvi.BackColor = Color.LightGreen
        Next
        reader2.Close()
    End Sub
    Sub speicherncall()
        On Error Resume Next
        Dim csv, x
        csv = lx1.Items.Count - 1
        Dim datei2
        Dim writer2 As System.IO.StreamWriter
        datei2 = "my documents/call manager.txt"
        ' CreateText replaces any earlier file, so each save rewrites the whole list, using the
        ' same relative path that lesencall reads.
        writer2 = System.IO.File.CreateText(datei2)
        writer2.WriteLine(csv)

        For x = 0 To csv
            ' Only the item text and its first two subitems are stored, which are the three fields
            ' lesencall reads back.
            writer2.WriteLine(lx1.Items(x).Text & ";" & _
            lx1.Items(x).SubItems(1).Text & ";" & _
            lx1.Items(x).SubItems(2).Text)
        Next
        writer2.Flush()
        writer2.Close()
    End Sub
    Sub msgShare()
        Dim msg
        ' Nothing is shown unless Share is True.
        If Share = False Then Exit Sub
        If Sprache = 0 Then msg = "Dies ist eine Demoversion, es sind nicht alle Funktionen verfügbar. Es werden nur 3 Datensätze angezeigt. "
        If Sprache = 1 Then msg = "This is a Demo version. Not all functions are available. It show only 3 records."
        MsgBox(msg, MsgBoxStyle.Information, "Demo...")
    End Sub

    Function vga()
        On Error Resume Next

        Dim ObjReg As Microsoft.Win32.RegistryKey
        Dim MenuBarHeight
        ObjReg = Registry.CurrentUser.OpenSubKey("ControlPanel\Sip", False)
        MenuBarHeight = ObjReg.GetValue("MenuBarHeight")
        ObjReg.Close()
        ' Heights above 26 return True and all others return False. For example, 52 gives True and
        ' 26 gives False.
        If MenuBarHeight > 26 Then
            vga = True
        ElseIf MenuBarHeight <= 26 Then
            vga = False
        Else
        End If
    End Function
    Function quer()
        Dim breit, hoch
        breit = Screen.PrimaryScreen.WorkingArea.Width
        hoch = Screen.PrimaryScreen.WorkingArea.Height
        ' Only a working area wider than it is tall counts as landscape. A square area, for
        ' example 240 by 240, gives False.
        If breit / hoch < 1 Then quer = False
        If breit / hoch = 1 Then quer = False
        If breit / hoch > 1 Then quer = True
    End Function
    Public Sub ControlPanel(ByVal Option1, ByVal Option2)
        ' The two options are joined by commas after the applet name. For example, options 2 and 0
        ' give the command line "cplmain.cpl,2,0".
        Shellx("ctlpnl.exe", "cplmain.cpl," & Option1 & "," & Option2)
    End Sub
    Public Sub lesen()
        On Error Resume Next
        Pfad = apath()
        Dim file
        Dim reader As System.IO.StreamReader
        file = Pfad & "Picture Phone.ini"
        reader = System.IO.File.OpenText(file)
        ' Lines are read in the order speichern writes them and are converted by late binding to
        ' Boolean or Integer. Errors are skipped, so a missing file or a line that fails to
        ' convert leaves the earlier value in place.
        r1 = reader.ReadLine
        r2 = reader.ReadLine
        ansicht = reader.ReadLine
        c1 = reader.ReadLine
        reader.Close()
    End Sub
    Public Sub speichern()

        On Error Resume Next
        Pfad = apath()
        Dim file
        Dim writer As System.IO.StreamWriter
        file = Pfad & "Picture Phone.ini"
        writer = System.IO.File.CreateText(file)
        ' Booleans are written as the text True or False, which lesen converts back.
        writer.WriteLine(r1)
        writer.WriteLine(r2)
        writer.WriteLine(ansicht)
        writer.WriteLine(c1)
        writer.Flush()
        writer.Close()
    End Sub
    Public Sub Sleep(ByVal zeit)
        System.Threading.Thread.Sleep(zeit)

    End Sub
    Public Sub readSprache()
        On Error Resume Next
        Dim langId
        ' Only the low byte of the language ID is compared. A value of 7 gives Sprache 0, whose
        ' messages are German, and anything else gives 1, whose messages are English. Sprache2
        ' keeps the same low byte and Sprache3 the full ID.
        langId = GetUserDefaultLangID() And &HFF
        If langId = 7 Then
            Sprache = 0
        Else
            Sprache = 1
        End If
        Sprache2 = GetUserDefaultLangID() And &HFF
        Sprache3 = GetUserDefaultLangID()
    End Sub

    Function apath()
        Dim a1
        ' The directory of the running assembly, always ending in a directory separator. It also
        ' overwrites the module-level Pfad.
        a1 = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' Mid$ with only a start position returns the last character, so a path that already ends
        ' in a separator is not given a second one.
        If Mid$(a1, Len(a1)) <> System.IO.Path.DirectorySeparatorChar Then
            apath = a1 & System.IO.Path.DirectorySeparatorChar
        Else
            apath = a1
        End If
        Pfad = apath
    End Function
    Function Shellx(ByVal Dateiname As String, ByVal optionx As String)
        On Error Resume Next
        ' Zero is passed for every pointer argument, so no process handles come back. The result
        ' is CreateProcess's nonzero-on-success value, or Nothing if the call raised an error.
        Return CreateProcess(Dateiname, optionx, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0)
    End Function
    Public Sub noOff()
        ' A move of zero distance injects an input event without shifting the pointer.
        Mouse_Event(MOUSEEVENTF_MOVE, &H0, &H0, &H0, &H0)
    End Sub
    Sub mouse(ByVal strState)
        On Error Resume Next
        ' Only the value vbHourglass (11) shows the wait cursor. Any other value restores the
        ' default cursor.
        If strState = vbHourglass Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Else
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Public Sub Programminfo()
        On Error Resume Next
        ' This local Pfad hides the module field, but apath still overwrites the module-level
        ' Pfad.
        Dim Pfad
        Dim writer As System.IO.StreamWriter
        Dim app1
        Dim ver1
        Dim text1
        Dim datei
        Pfad = apath()
        text1 = ""
        app1 = app
        ' The version line adds the creation date, in short date form, of the file named by exe in
        ' the application folder.
        ver1 = ver & " Time: " & FormatDateTime(System.IO.File.GetCreationTime(Pfad & exe), vbShortDate)
        If Share = True Then app1 = app & " [Demo]" Else app1 = app & " [Full]"
        datei = Pfad & "About.ini"
        ' about.exe is started only after About.ini is written and closed. It therefore finds the
        ' tagged app name, the version line and an empty third line.
        writer = System.IO.File.CreateText(datei)

        writer.WriteLine(app1)
        writer.WriteLine(ver1)
        writer.WriteLine(text1)

        writer.Flush()
        writer.Close()
        Shellx(Pfad & "about.exe", "")
    End Sub


    Sub mailTorvirel()
        If Sprache = 0 Then openInternet("http://www.vendor.example/asp/emailppc.aspx?" & app) Else openInternet("http://www.vendor.example/asp/en/emailppc.aspx?" & app)
    End Sub
    Sub wwwTorvirel()
        If Sprache = 0 Then openInternet("http://www.vendor.example") Else openInternet("http://www.vendor.example/asp/en")
    End Sub
    Public Sub openInternet(ByVal URL As String)
        Shellx("iexplore.exe", URL)
    End Sub
    Public Sub vorne(ByVal Form As System.Windows.Forms.Control)
        On Error Resume Next
        Dim a1 As String, b1
        ' The form's window is found by this window class together with Form.Text, so the form's
        ' caption must match at the time of the call.
        a1 = "#NETCF_AGL_BASE_"
        b1 = FindWindow(a1, Form.Text)
        SetWindowPos(b1, HWND_TOPMOST, 0, 0, 0, 0, Flags)
    End Sub
    Public Sub hinten(ByVal Form As System.Windows.Forms.Form)
        On Error Resume Next
        Dim a1 As String, b1
        a1 = "#NETCF_AGL_BASE_"
        ' HWND_NOTOPMOST removes the topmost status that vorne sets.
        b1 = FindWindow(a1, Form.Text)
        SetWindowPos(b1, HWND_NOTOPMOST, 0, 0, 0, 0, Flags)
    End Sub
    Public Sub most(ByVal Form As System.Windows.Forms.Form)
        On Error Resume Next
        Dim a1 As String, b1
        a1 = "#NETCF_AGL_BASE_"
        b1 = FindWindow(a1, Form.Text)
        ' An insert-after value of 0 places the window at the top of the normal, non-topmost
        ' order.
        SetWindowPos(b1, HWND_MOST, 0, 0, 0, 0, Flags)
    End Sub

    Public Function VersionOS() As Integer
        Dim Major, Minor, Revision, Build
        Major = System.Environment.OSVersion.Version.Major
        Minor = System.Environment.OSVersion.Version.Minor
        Revision = System.Environment.OSVersion.Version.Revision
        Build = System.Environment.OSVersion.Version.Build
        VersionOS = 0

        ' Each later test can override an earlier one, so the last matching test wins. For
        ' example, 4.20 passes both the 2003 and 2004 tests and returns 2004, and 5.0 returns
        ' 2005. Versions such as 3.1 match no test and return 0.
        If Major = 3 And Minor = 0 Then
            VersionOS = 2002                                     ' WinMobile 2002
        End If
        If Major >= 4 And Minor >= 0 Then
            VersionOS = 2003                                     ' WinMobile 2003
        End If
        If Major >= 4 And Minor >= 20 Then
            VersionOS = 2004                                     ' WindowsCE 4.2
        End If
        If Major >= 5 And Minor >= 0 Then
            VersionOS = 2005                                     ' WindowsCE 5.0 = Win 2005
        End If
    End Function

End Module
