<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.mainMenu1 = New System.Windows.Forms.MainMenu
		Me.MenuItem2 = New System.Windows.Forms.MenuItem
		Me.MenuItem3 = New System.Windows.Forms.MenuItem
		Me.MenuItem19 = New System.Windows.Forms.MenuItem
		Me.MenuItem6 = New System.Windows.Forms.MenuItem
		Me.MenuItem7 = New System.Windows.Forms.MenuItem
		Me.MenuItem24 = New System.Windows.Forms.MenuItem
		Me.MenuItem23 = New System.Windows.Forms.MenuItem
		Me.MenuItem25 = New System.Windows.Forms.MenuItem
		Me.MenuItem26 = New System.Windows.Forms.MenuItem
		Me.MenuItem27 = New System.Windows.Forms.MenuItem
		Me.MenuItem32 = New System.Windows.Forms.MenuItem
		Me.MenuItem10 = New System.Windows.Forms.MenuItem
		Me.MenuItem4 = New System.Windows.Forms.MenuItem
		Me.MenuItem8 = New System.Windows.Forms.MenuItem
		Me.MenuItem9 = New System.Windows.Forms.MenuItem
		Me.MenuItem17 = New System.Windows.Forms.MenuItem
		Me.MenuItem18 = New System.Windows.Forms.MenuItem
		Me.MenuItem5 = New System.Windows.Forms.MenuItem
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.ListView1 = New System.Windows.Forms.ListView
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
		Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
		Me.MenuItem12 = New System.Windows.Forms.MenuItem
		Me.MenuItem13 = New System.Windows.Forms.MenuItem
		Me.MenuItem14 = New System.Windows.Forms.MenuItem
		Me.MenuItem11 = New System.Windows.Forms.MenuItem
		Me.MenuItem20 = New System.Windows.Forms.MenuItem
		Me.MenuItem28 = New System.Windows.Forms.MenuItem
		Me.MenuItem21 = New System.Windows.Forms.MenuItem
		Me.MenuItem16 = New System.Windows.Forms.MenuItem
		Me.ImageList1 = New System.Windows.Forms.ImageList
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.ListView2 = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
		Me.ContextMenu2 = New System.Windows.Forms.ContextMenu
		Me.MenuItem15 = New System.Windows.Forms.MenuItem
		Me.MenuItem29 = New System.Windows.Forms.MenuItem
		Me.MenuItem22 = New System.Windows.Forms.MenuItem
		Me.MenuItem33 = New System.Windows.Forms.MenuItem
		Me.MenuItem30 = New System.Windows.Forms.MenuItem
		Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.ListView3 = New System.Windows.Forms.ListView
		Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
		Me.ContextMenu3 = New System.Windows.Forms.ContextMenu
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.MenuItem31 = New System.Windows.Forms.MenuItem
		Me.Timer1 = New System.Windows.Forms.Timer
		Me.Timer2 = New System.Windows.Forms.Timer
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.SuspendLayout()
		'
		'mainMenu1
		'
		Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
		Me.mainMenu1.MenuItems.Add(Me.MenuItem3)
		'
		'MenuItem2
		'
		Me.MenuItem2.Text = "Neu"
		'
		'MenuItem3
		'
		Me.MenuItem3.MenuItems.Add(Me.MenuItem19)
		Me.MenuItem3.MenuItems.Add(Me.MenuItem6)
		Me.MenuItem3.MenuItems.Add(Me.MenuItem7)
		Me.MenuItem3.MenuItems.Add(Me.MenuItem24)
		Me.MenuItem3.MenuItems.Add(Me.MenuItem32)
		Me.MenuItem3.MenuItems.Add(Me.MenuItem10)
		Me.MenuItem3.MenuItems.Add(Me.MenuItem4)
		Me.MenuItem3.MenuItems.Add(Me.MenuItem8)
		Me.MenuItem3.MenuItems.Add(Me.MenuItem5)
		Me.MenuItem3.Text = "Menü"
		'
		'MenuItem19
		'
		Me.MenuItem19.Text = "Alle löschen..."
		'
		'MenuItem6
		'
		Me.MenuItem6.Text = "-"
		'
		'MenuItem7
		'
		Me.MenuItem7.Text = "Aktualisieren"
		'
		'MenuItem24
		'
		Me.MenuItem24.MenuItems.Add(Me.MenuItem23)
		Me.MenuItem24.MenuItems.Add(Me.MenuItem25)
		Me.MenuItem24.MenuItems.Add(Me.MenuItem26)
		Me.MenuItem24.MenuItems.Add(Me.MenuItem27)
		Me.MenuItem24.Text = "Start"
		'
		'MenuItem23
		'
		Me.MenuItem23.Text = "Anrufe..."
		'
		'MenuItem25
		'
		Me.MenuItem25.Text = "Kontakte..."
		'
		'MenuItem26
		'
		Me.MenuItem26.Text = "Telefon..."
		'
		'MenuItem27
		'
		Me.MenuItem27.Text = "eMail..."
		'
		'MenuItem32
		'
		Me.MenuItem32.Text = "Informationen..."
		'
		'MenuItem10
		'
		Me.MenuItem10.Enabled = False
		Me.MenuItem10.Text = "Einstellungen"
		'
		'MenuItem4
		'
		Me.MenuItem4.Text = "-"
		'
		'MenuItem8
		'
		Me.MenuItem8.MenuItems.Add(Me.MenuItem9)
		Me.MenuItem8.MenuItems.Add(Me.MenuItem17)
		Me.MenuItem8.MenuItems.Add(Me.MenuItem18)
		Me.MenuItem8.Text = "Hilfe"
		'
		'MenuItem9
		'
		Me.MenuItem9.Text = "Info"
		'
		'MenuItem17
		'
		Me.MenuItem17.Text = "Internet"
		'
		'MenuItem18
		'
		Me.MenuItem18.Text = "eMail"
		'
		'MenuItem5
		'
		Me.MenuItem5.Text = "Beenden"
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Location = New System.Drawing.Point(0, 0)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(240, 238)
		Me.TabControl1.TabIndex = 0
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.ListView1)
		Me.TabPage1.Location = New System.Drawing.Point(0, 0)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Size = New System.Drawing.Size(240, 215)
		Me.TabPage1.Text = "Neue Anrufe"
		'
		'ListView1
		'
		Me.ListView1.BackColor = System.Drawing.Color.LightGreen
		Me.ListView1.Columns.Add(Me.ColumnHeader2)
		Me.ListView1.Columns.Add(Me.ColumnHeader3)
		Me.ListView1.Columns.Add(Me.ColumnHeader5)
		Me.ListView1.ContextMenu = Me.ContextMenu1
		Me.ListView1.FullRowSelect = True
		Me.ListView1.LargeImageList = Me.ImageList1
		Me.ListView1.Location = New System.Drawing.Point(0, 0)
		Me.ListView1.Name = "ListView1"
		Me.ListView1.Size = New System.Drawing.Size(232, 125)
		Me.ListView1.SmallImageList = Me.ImageList1
		Me.ListView1.TabIndex = 0
		Me.ListView1.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "Name"
		Me.ColumnHeader2.Width = 151
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "Nummer"
		Me.ColumnHeader3.Width = 60
		'
		'ColumnHeader5
		'
		Me.ColumnHeader5.Text = "ok"
		Me.ColumnHeader5.Width = 0
		'
		'ContextMenu1
		'
		Me.ContextMenu1.MenuItems.Add(Me.MenuItem12)
		Me.ContextMenu1.MenuItems.Add(Me.MenuItem13)
		Me.ContextMenu1.MenuItems.Add(Me.MenuItem14)
		Me.ContextMenu1.MenuItems.Add(Me.MenuItem11)
		Me.ContextMenu1.MenuItems.Add(Me.MenuItem20)
		Me.ContextMenu1.MenuItems.Add(Me.MenuItem28)
		Me.ContextMenu1.MenuItems.Add(Me.MenuItem21)
		Me.ContextMenu1.MenuItems.Add(Me.MenuItem16)
		'
		'MenuItem12
		'
		Me.MenuItem12.Text = "Anrufen"
		'
		'MenuItem13
		'
		Me.MenuItem13.Text = "Bearbeiten"
		'
		'MenuItem14
		'
		Me.MenuItem14.Text = "Löschen"
		'
		'MenuItem11
		'
		Me.MenuItem11.Text = "-"
		'
		'MenuItem20
		'
		Me.MenuItem20.Text = "Als DTMF Ton wählen"
		'
		'MenuItem28
		'
		Me.MenuItem28.Text = "Neue Notiz..."
		'
		'MenuItem21
		'
		Me.MenuItem21.Text = "-"
		'
		'MenuItem16
		'
		Me.MenuItem16.Text = "Abhaken"
		'
		'ImageList1
		'
		Me.ImageList1.ImageSize = New System.Drawing.Size(44, 35)
		Me.ImageList1.Images.Clear()
		Me.ImageList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
		Me.ImageList1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
		Me.ImageList1.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
		Me.ImageList1.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
		Me.ImageList1.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
		Me.ImageList1.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.ListView2)
		Me.TabPage2.Location = New System.Drawing.Point(0, 0)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Size = New System.Drawing.Size(232, 212)
		Me.TabPage2.Text = "Anrufliste"
		'
		'ListView2
		'
		Me.ListView2.BackColor = System.Drawing.Color.LightSkyBlue
		Me.ListView2.Columns.Add(Me.ColumnHeader1)
		Me.ListView2.Columns.Add(Me.ColumnHeader4)
		Me.ListView2.ContextMenu = Me.ContextMenu2
		Me.ListView2.FullRowSelect = True
		Me.ListView2.LargeImageList = Me.ImageList1
		Me.ListView2.Location = New System.Drawing.Point(0, 0)
		Me.ListView2.Name = "ListView2"
		Me.ListView2.Size = New System.Drawing.Size(201, 187)
		Me.ListView2.SmallImageList = Me.ImageList1
		Me.ListView2.TabIndex = 0
		Me.ListView2.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Name"
		Me.ColumnHeader1.Width = 136
		'
		'ColumnHeader4
		'
		Me.ColumnHeader4.Text = "Nummer"
		Me.ColumnHeader4.Width = 60
		'
		'ContextMenu2
		'
		Me.ContextMenu2.MenuItems.Add(Me.MenuItem15)
		Me.ContextMenu2.MenuItems.Add(Me.MenuItem29)
		Me.ContextMenu2.MenuItems.Add(Me.MenuItem22)
		Me.ContextMenu2.MenuItems.Add(Me.MenuItem33)
		Me.ContextMenu2.MenuItems.Add(Me.MenuItem30)
		'
		'MenuItem15
		'
		Me.MenuItem15.Text = "Anrufen"
		'
		'MenuItem29
		'
		Me.MenuItem29.Text = "-"
		'
		'MenuItem22
		'
		Me.MenuItem22.Text = "Als DTMF Ton wählen"
		'
		'MenuItem33
		'
		Me.MenuItem33.Text = "zu 'Neuen Anrufen' hinzuf."
		'
		'MenuItem30
		'
		Me.MenuItem30.Text = "Neue Notiz..."
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.ListView3)
		Me.TabPage3.Location = New System.Drawing.Point(0, 0)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(232, 212)
		Me.TabPage3.Text = "Notizen"
		'
		'ListView3
		'
		Me.ListView3.BackColor = System.Drawing.Color.Khaki
		Me.ListView3.Columns.Add(Me.ColumnHeader6)
		Me.ListView3.Columns.Add(Me.ColumnHeader7)
		Me.ListView3.ContextMenu = Me.ContextMenu3
		Me.ListView3.FullRowSelect = True
		Me.ListView3.LargeImageList = Me.ImageList1
		Me.ListView3.Location = New System.Drawing.Point(0, 0)
		Me.ListView3.Name = "ListView3"
		Me.ListView3.Size = New System.Drawing.Size(226, 182)
		Me.ListView3.SmallImageList = Me.ImageList1
		Me.ListView3.TabIndex = 0
		Me.ListView3.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader6
		'
		Me.ColumnHeader6.Text = "Datei"
		Me.ColumnHeader6.Width = 128
		'
		'ColumnHeader7
		'
		Me.ColumnHeader7.Text = "Datum"
		Me.ColumnHeader7.Width = 60
		'
		'ContextMenu3
		'
		Me.ContextMenu3.MenuItems.Add(Me.MenuItem1)
		Me.ContextMenu3.MenuItems.Add(Me.MenuItem31)
		'
		'MenuItem1
		'
		Me.MenuItem1.Text = "Öffnen"
		'
		'MenuItem31
		'
		Me.MenuItem31.Text = "Löschen"
		'
		'Timer1
		'
		Me.Timer1.Interval = 200
		'
		'Timer2
		'
		Me.Timer2.Interval = 200
		'
		'Form1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoScroll = True
		Me.ClientSize = New System.Drawing.Size(240, 268)
		Me.Controls.Add(Me.TabControl1)
		Me.KeyPreview = True
		Me.Menu = Me.mainMenu1
		Me.MinimizeBox = False
		Me.Name = "Form1"
		Me.Text = "Anruf Manager"
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me.TabPage3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents ListView1 As System.Windows.Forms.ListView
	Friend WithEvents ListView2 As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
	Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
	Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
	Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
	Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
	Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
	Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents ListView3 As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
	Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
	Friend WithEvents ContextMenu3 As System.Windows.Forms.ContextMenu
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
End Class
