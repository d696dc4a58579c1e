''' <summary>
''' Provides a custom message box form, shown through MsgBoxB. MsgBoxB stores the title, icon and
''' text in module fields, sets mbOK to 3 and shows the single shared form modally. The Activated
''' handler reads those fields to pick colours and an image, and Button1 sets mbOK to 4 before
''' closing the form. MsgBoxB therefore returns 4 when Button1 closed the form and 3 when it was
''' closed any other way. display redoes the layout on load and on every resize.
''' </summary>
Public Class msgboxX

    '''<summary>
    ''' Konstruktor. Nimmt alle Initialisierungsaufrufe für die Windows-Form-Designer-Unterstützung vor.
    '''</summary>
    Public Sub New()
        MyBase.New()

        'Der Aufruf von InitializeComponent ist für den Windows-Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub msgboxX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call display()
    End Sub

    ''' <summary>
    ''' Lays out the controls from the client size. With a height of 455, PictureBox1.Top is 455 - 108
    ''' = 347, Button1.Top is 455 - 54 = 401 and TextBox1.Height is 455 - 46 - 108 = 301.
    ''' </summary>
    Public Sub display()
        '----------------------------------------------------------------- 
        ' Nachricht: 
        '----------------------------------------------------------------- 
        Me.PictureBox1.Left = Me.ClientSize.Width - Me.PictureBox1.Width
        Me.PictureBox1.Top = Me.ClientSize.Height - Me.PictureBox1.Height
        ' This puts the top of Button1 level with the middle of PictureBox1, half a picture height
        ' above the bottom.
        Me.Button1.Top = Me.ClientSize.Height - Me.PictureBox1.Height / 2

        Me.TextBox1.Height = Me.ClientSize.Height - Me.TextBox1.Top - Me.PictureBox1.Height
        ' This leaves a margin on the right equal to the left one: with a width of 240 and Left 8,
        ' the width becomes 240 - 16 = 224.
        Me.TextBox1.Width = Me.ClientSize.Width - Me.TextBox1.Left * 2

        Me.Panel1.Width = Me.ClientSize.Width - Me.Panel1.Left * 2


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        mbOK = 4
        Me.Close()
    End Sub

    Private Sub msgboxX_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated


        ' An mbIcon value that matches none of these cases keeps the colours and image the form
        ' already shows, since mb is one form reused by every MsgBoxB call.
        Select Case mbIcon
            Case vbCritical
                Me.BackColor = Color.FromArgb(246, 243, 206)
                PictureBox1.Image = PictureBox5.Image
                Label1.BackColor = Color.FromArgb(246, 243, 206)
                TextBox1.BackColor = Color.FromArgb(246, 243, 206)

            Case vbExclamation
                Me.BackColor = Color.FromArgb(255, 222, 198)
                PictureBox1.Image = PictureBox4.Image
                Label1.BackColor = Color.FromArgb(255, 222, 198)
                TextBox1.BackColor = Color.FromArgb(255, 222, 198)

            Case vbQuestion
                Me.BackColor = Color.FromArgb(200, 255, 198)
                PictureBox1.Image = PictureBox3.Image
                Label1.BackColor = Color.FromArgb(200, 255, 198)
                TextBox1.BackColor = Color.FromArgb(200, 255, 198)

            Case vbInformation
                Me.BackColor = Color.FromArgb(198, 231, 255)
                PictureBox1.Image = PictureBox2.Image
                Label1.BackColor = Color.FromArgb(198, 231, 255)
                TextBox1.BackColor = Color.FromArgb(198, 231, 255)

        End Select

        Label1.Text = mbTitel

        TextBox1.Text = mbText

    End Sub

    Private Sub msgboxX_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Call display()
    End Sub
End Class

Module msgbox_bas
    Public mb As New msgboxX
    Public mbTitel As Object
    Public mbIcon As Object
    Public mbText As Object
    Public mbOK As Object

    Function MsgBoxB(ByVal Text As Object, ByVal Icon As Object, ByVal Titel As Object)
        mbTitel = Titel
        mbIcon = Icon
        mbText = Text
        mbOK = 3

        mb.ShowDialog()

        Return mbOK

    End Function

End Module
