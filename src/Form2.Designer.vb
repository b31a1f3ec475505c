<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.mainMenu1 = New System.Windows.Forms.MainMenu
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.MenuItem2 = New System.Windows.Forms.MenuItem
		Me.Label1 = New System.Windows.Forms.Label
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'mainMenu1
		'
		Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
		Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
		'
		'MenuItem1
		'
		Me.MenuItem1.Text = "OK"
		'
		'MenuItem2
		'
		Me.MenuItem2.Text = "Abbrechen"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(224, 20)
		Me.Label1.Text = "Name"
		'
		'TextBox1
		'
		Me.TextBox1.Location = New System.Drawing.Point(8, 30)
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Size = New System.Drawing.Size(224, 21)
		Me.TextBox1.TabIndex = 0
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 60)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(224, 20)
		Me.Label2.Text = "Nummer"
		'
		'TextBox2
		'
		Me.TextBox2.Location = New System.Drawing.Point(8, 82)
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Size = New System.Drawing.Size(224, 21)
		Me.TextBox2.TabIndex = 1
		'
		'Form2
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(240, 268)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.TextBox2)
		Me.Menu = Me.mainMenu1
		Me.MinimizeBox = False
		Me.Name = "Form2"
		Me.Text = "Anruf Manager"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
End Class
