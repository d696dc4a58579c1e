Partial Class GPRS
    Inherits System.Windows.Forms.Form

    '''<summary>
    ''' Die Ressourcen des Formulars bereinigen
    '''</summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    '''<summary>
    ''' Erforderliche Designervariable
    '''</summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label

    '''<summary>
    ''' Die InitializeComponent-Methode wird für die Windows-Form-Designer-Unterstützung zum Laden des 
    ''' aus dem Dialogeditor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label2 = New System.Windows.Forms.Label
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(24, 24)
        Me.RadioButton1.Size = New System.Drawing.Size(200, 16)
        Me.RadioButton1.Text = "GPRS nicht trennen"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(24, 48)
        Me.RadioButton2.Size = New System.Drawing.Size(200, 16)
        Me.RadioButton2.Text = "GPRS automatisch trennen"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 72)
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.Text = "Zeit in Sek:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(104, 72)
        Me.TextBox1.Size = New System.Drawing.Size(64, 20)
        Me.TextBox1.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Übernehmen"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Softreset"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 104)
        Me.Label2.Size = New System.Drawing.Size(224, 40)
        Me.Label2.Text = "Damit die Änderungen wirksam werden, müssen Sie einen Softreset durchführen."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GPRS
        '
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "GPRS"

    End Sub

End Class
