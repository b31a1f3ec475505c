<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs in its own temporary working folder, with a call log of its own and the stand-ins'
''' calls written to stubs.log there, and starts Form1 as the program does.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected Manager As Form1

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        Environment.SetEnvironmentVariable("STUBS_LOG", Path.Combine(Folder, "stubs.log"))
        Environment.SetEnvironmentVariable("LANG", "en_US.UTF-8")
        File.WriteAllText("calllog.txt", "1;Anna;+49 (30) 12," & vbLf & "0;;0171 5550101" & vbLf & "2;Max;040 998877" & vbLf)
    End Sub

    ''' <summary>Starts Form1, with saved as the saved New Calls list when it is given.</summary>
    Protected Sub Start(Optional ByVal saved As String = Nothing)
        If saved IsNot Nothing Then
            Directory.CreateDirectory("my documents")
            File.WriteAllText("my documents/call manager.txt", saved)
        End If
        Manager = New Form1
        Manager.Show()
        Application.DoEvents()
    End Sub

    Protected Function StubCalls() As String()
        If Not File.Exists("stubs.log") Then Return New String() {}
        Return File.ReadAllLines("stubs.log")
    End Function

    Protected Function Rows(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(row) String.Join(";", row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)) & "@" & row.ImageIndex).ToArray()
    End Function

    ''' <summary>Shows the tab of list and selects its row index, as a user taps it.</summary>
    Protected Sub SelectRow(ByVal list As ListView, ByVal index As Integer)
        Manager.TabControl1.SelectedTab = CType(list.Parent, TabPage)
        Application.DoEvents()
        list.Items(index).Selected = True
    End Sub

    ''' <summary>Delivers the Return key to control as its window would get it from the keyboard.</summary>
    Protected Sub PressReturn(ByVal control As Control)
        Dim key = Message.Create(control.Handle, &H100, New IntPtr(Keys.Return), IntPtr.Zero)
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, New Object() {key})
    End Sub

    ''' <summary>Clicks item and answers the message box that it opens by the button for answer.</summary>
    Protected Sub ClickAnswering(ByVal item As MenuItem, ByVal answer As DialogResult)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    For Each button In box.Controls.OfType(Of Button)().Where(Function(b) b.Text = answer.ToString())
                        timer.Stop()
                        button.PerformClick()
                        Return
                    Next
                Next
            End Sub
        timer.Start()
        item.PerformClick()
        timer.Dispose()
    End Sub

    ''' <summary>What Phone.Talk writes on standard output while item is clicked.</summary>
    Protected Function Dialled(ByVal click As Action) As String
        Dim original = Console.Out
        Dim output As New StringWriter
        Console.SetOut(output)
        Try
            click()
        Finally
            Console.SetOut(original)
        End Try
        Return output.ToString().Trim()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open In Application.OpenForms.Cast(Of Form).ToArray()
            open.Dispose()
        Next
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(Folder, True)
    End Sub
End Class
