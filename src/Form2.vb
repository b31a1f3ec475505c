Public Class Form2

    ''' <summary>
    ''' Form1 sets edit before it creates this form: True starts with the name and number of the
    ''' selected New Calls row, False with empty fields for a new entry.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim i
        If Sprache <> 0 Then
            Me.Text = "Call Manager"
            Label2.Text = "Number"
            MenuItem2.Text = "Cancel"
        End If
        If edit = True Then
            i = lx1.SelectedIndices(0)
            TextBox1.Text = lx1.Items(i).Text
            TextBox2.Text = lx1.Items(i).SubItems(1).Text
        End If
    End Sub

    ''' <summary>
    ''' An edit writes name and number back into the selected row and keeps its flag and icon. A new
    ''' entry is put first, as MenuItem33 makes one. Then the list is saved and tab 0 is shown.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        On Error Resume Next
        Dim i
        Dim name As String = TextBox1.Text
        If edit = True Then
            i = lx1.SelectedIndices(0)
            lx1.Items(i).Text = name
            lx1.Items(i).SubItems(1).Text = TextBox2.Text
        Else
            If Sprache = 0 And name = "" Then
                name = "unbekannt"
            End If
            If Sprache = 1 And name = "" Then
                name = "unknow"
            End If
            Dim newitem As New ListViewItem
            lx1.Items.Insert(0, newitem)
            newitem.Text = name
            newitem.SubItems.Add(TextBox2.Text)
            newitem.SubItems.Add(0)
            newitem.ImageIndex = 3
            newitem.BackColor = Color.LightGreen
        End If
        speicherncall()
        tb1.SelectedIndex = 0
        Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub
End Class
