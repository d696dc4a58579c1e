<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form2))
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.TextBox3 = New System.Windows.Forms.TextBox
		Me.Button1 = New System.Windows.Forms.Button
		Me.Button3 = New System.Windows.Forms.Button
		Me.ListView1 = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ImageList1 = New System.Windows.Forms.ImageList
		Me.MainMenu1 = New System.Windows.Forms.MainMenu
		Me.MenuItem5 = New System.Windows.Forms.MenuItem
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.MenuItem2 = New System.Windows.Forms.MenuItem
		Me.MenuItem3 = New System.Windows.Forms.MenuItem
		Me.MenuItem4 = New System.Windows.Forms.MenuItem
		Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Size = New System.Drawing.Size(64, 16)
		Me.Label1.Text = "Webcam:"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 32)
		Me.Label2.Size = New System.Drawing.Size(64, 16)
		Me.Label2.Text = "Ort:"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 56)
		Me.Label3.Size = New System.Drawing.Size(88, 16)
		Me.Label3.Text = "URL:"
		'
		'TextBox1
		'
		Me.TextBox1.Location = New System.Drawing.Point(72, 8)
		Me.TextBox1.Size = New System.Drawing.Size(160, 20)
		Me.TextBox1.Text = ""
		'
		'TextBox2
		'
		Me.TextBox2.Location = New System.Drawing.Point(72, 32)
		Me.TextBox2.Size = New System.Drawing.Size(160, 20)
		Me.TextBox2.Text = ""
		'
		'TextBox3
		'
		Me.TextBox3.Location = New System.Drawing.Point(8, 72)
		Me.TextBox3.Multiline = True
		Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.TextBox3.Size = New System.Drawing.Size(224, 48)
		Me.TextBox3.Text = ""
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(240, 40)
		Me.Button1.Size = New System.Drawing.Size(72, 24)
		Me.Button1.Text = "Hinzufügen"
		'
		'Button3
		'
		Me.Button3.Location = New System.Drawing.Point(240, 8)
		Me.Button3.Size = New System.Drawing.Size(40, 24)
		Me.Button3.Text = "Neu"
		'
		'ListView1
		'
		Me.ListView1.Columns.Add(Me.ColumnHeader1)
		Me.ListView1.Columns.Add(Me.ColumnHeader2)
		Me.ListView1.Columns.Add(Me.ColumnHeader3)
		Me.ListView1.FullRowSelect = True
		Me.ListView1.LargeImageList = Me.ImageList1
		Me.ListView1.Location = New System.Drawing.Point(8, 136)
		Me.ListView1.Size = New System.Drawing.Size(304, 64)
		Me.ListView1.SmallImageList = Me.ImageList1
		Me.ListView1.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Webcam"
		Me.ColumnHeader1.Width = 140
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "Standort"
		Me.ColumnHeader2.Width = 145
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "URL"
		Me.ColumnHeader3.Width = 300
		'
		'ImageList1
		'
		Me.ImageList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
		Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
		Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
		'
		'MenuItem5
		'
		Me.MenuItem5.Text = "Schließen"
		'
		'MenuItem1
		'
		Me.MenuItem1.MenuItems.Add(Me.MenuItem2)
		Me.MenuItem1.MenuItems.Add(Me.MenuItem3)
		Me.MenuItem1.MenuItems.Add(Me.MenuItem4)
		Me.MenuItem1.Text = "Menü"
		'
		'MenuItem2
		'
		Me.MenuItem2.Text = "Zeile löschen"
		'
		'MenuItem3
		'
		Me.MenuItem3.Text = "-"
		'
		'MenuItem4
		'
		Me.MenuItem4.Text = "Hilfe"
		'
		'Form2
		'
		Me.ClientSize = New System.Drawing.Size(354, 270)
		Me.Controls.Add(Me.ListView1)
		Me.Controls.Add(Me.Button3)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.TextBox3)
		Me.Controls.Add(Me.TextBox2)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Menu = Me.MainMenu1
		Me.Text = "Eigene Liste..."

	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents ListView1 As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
	Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
#End Region

End Class
