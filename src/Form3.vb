Public Class Form3

    ''' <summary>
    ''' Shows the program's name and version, which Form1_Load sets in app and ver.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Sprache <> 0 Then
            Me.Text = "Informations"
        End If
        Label1.Text = app
        Label2.Text = "Version " & ver
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub
End Class
