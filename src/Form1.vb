''' <summary>
''' Shows webcam pictures chosen from lists. A combo box picks between two sets of rows read from a
''' language-specific XML file and a user text file; each set is loaded into ListView1 as name,
''' location and URL. Selecting a row starts Timer1, whose tick calls vorschau; vorschau either
''' hands a video URL to an external player or downloads the image in pic and fits it into Panel2.
''' The shared flag Power is cleared while a list loads so that the selection handler does nothing,
''' and display recomputes the layout on every resize. Menu items refresh the XML list from the web,
''' write an HTML page of all pictures and open helper forms.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Entry point: runs the message loop with a new Form1 until that form closes.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Sets the shared names and Pfad before anything reads them, then lays out the form and sets
    ''' the language texts. Only then does it select combo index 0. That selection raises
    ''' ComboBox2_SelectedIndexChanged, which fills the list through loadSender, and it needs the
    ''' items that initsprache has just added.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        app = "Internet Webcams.Net"
        exe = "webcams.exe"
        ver = "1.8"
        Pfad = apath()
        Dim fontx As New Font("Tahoma", 8, FontStyle.Regular)
        ListView1.Font = fontx

        display()
        initsprache()
        Button1.BackColor = Color.Silver
        Button1.ForeColor = Color.Black
        Me.Refresh()
        Me.Show()
        ComboBox2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Fills ComboBox2 and, when Sprache is not 0, replaces the German texts with English ones. The
    ''' three items must stay in this order: indexes 0 and 1 pick rows with ID 1 and 2 in
    ''' loadSender, index 2 loads the user list, and index 1 sends previews to the player in
    ''' vorschau.
    ''' </summary>
    Sub initsprache()
        readSprache()
        ComboBox2.Items.Add("Webcamliste")
        ComboBox2.Items.Add("Video Webcams")
        ComboBox2.Items.Add("Eigene Liste")
        If Sprache = 0 Then
            Exit Sub
        End If
        MenuItem1.Text = "Exit"
        MenuItem2.Text = "Menu"
        MenuItem3.Text = "Help"
        MenuItem9.Text = "Update: Webcamlist"
        MenuItem10.Text = "Own list..."
        MenuItem12.Text = "Show all..."
        Label4.Text = "Choice:"
        ListView1.Columns(1).Text = "Location"
        Label5.Text = "Please connect with the Internet. Most suitable with AS, WLAN, GPRS or UMTS"
        Button1.Text = "Preview"
        ' The German items added above are replaced rather than appended, so the combo ends up
        ' with three entries in either language.
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Webcamlist")
        ComboBox2.Items.Add("Video Webcams")
        ComboBox2.Items.Add("Own List")
    End Sub

    Sub msgboxc()
        Dim copyrt As String, objReader As System.IO.StreamReader, msg
        copyrt = Pfad & "copyright.txt"
        objReader = New System.IO.StreamReader(copyrt)
        msg = objReader.ReadToEnd
        objReader.Close()
        MsgBoxB(msg, vbInformation, "Copyright...")
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Lays out all controls from the current client size and runs at load and on every resize.
    ''' With buttons of equal width, Button2 to Button5 line up from the right edge with 2 pixels
    ''' between them.
    ''' </summary>
    Sub display()
        Panel1.Width = Me.ClientSize.Width - Panel1.Left * 2
        Button1.Top = Me.ClientSize.Height - Button1.Height - 4
        Button1.Left = Me.ClientSize.Width - Button1.Width - 4
        Dim sv
        ' This is height over width. At 1 or less (landscape or square) the preview panel starts
        ' at the top of the form instead of at the list.
        sv = Me.Height / Me.Width
        ListView1.Width = Me.ClientSize.Width - ListView1.Left * 2
        ListView1.Height = Me.ClientSize.Height - ListView1.Top - Button1.Height - 8
        Label5.Top = ListView1.Top + ListView1.Height + 4
        Panel2.Left = 0
        Panel2.Top = ListView1.Top
        If sv <= 1 Then Panel2.Top = 0
        Panel2.Width = Me.ClientSize.Width
        Panel2.Height = Me.ClientSize.Height - Panel2.Top
        'pic
        ' After a failed download there is no picture, and the frame keeps its size.
        If Not PictureBox1.Image Is Nothing Then
            Dim xf
            ' Fits the picture to the panel width, keeps the aspect ratio and caps the height at
            ' the panel's remaining space. Example: a 320 by 240 image in a 240 wide panel gives
            ' xf 1.33, width 232 and height 174.
            xf = PictureBox1.Image.Width / PictureBox1.Image.Height
            PictureBox1.Width = Panel2.Width - 8
            PictureBox1.Height = PictureBox1.Width / xf
            If PictureBox1.Height > Panel2.Height - PictureBox1.Top Then
                PictureBox1.Height = Panel2.Height - PictureBox1.Top - 4
            End If
            Dim vb
            vb = Me.Width / Me.Height
            ' In a landscape form the width is recomputed from the possibly reduced height and the
            ' picture is centred. In portrait it keeps the full width at the left margin.
            If vb >= 1 Then
                PictureBox1.Width = PictureBox1.Height * xf
                PictureBox1.Left = (Panel2.Width - PictureBox1.Width) / 2
            Else
                PictureBox1.Left = 4
            End If
        End If
        Button2.Left = Panel2.Width - Button2.Width - 4
        Button3.Left = Panel2.Width - Button3.Width * 2 - 6
        Button4.Left = Panel2.Width - Button4.Width * 3 - 8
        Button5.Left = Panel2.Width - Button5.Width * 4 - 10

        Label3.Width = Button5.Left - 6
        ComboBox2.Left = Me.ClientSize.Width - ComboBox2.Width - 4
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        vorschau()
    End Sub
    ''' <summary>
    ''' Previews the first selected row. It reads name, location and URL from columns 0 to 2 and
    ''' stores the index in nn for the step buttons. It then either launches a player or downloads a
    ''' picture. Under On Error Resume Next a failing step is skipped and the following ones still
    ''' run.
    ''' </summary>
    Sub vorschau()
        On Error Resume Next
        Dim nr, urlx, bereich, bezeichnung, ext
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        nr = ListView1.SelectedIndices(0)
        nn = nr
        If nr < 0 Then Exit Sub
        bezeichnung = ListView1.Items(nr).Text
        bereich = ListView1.Items(nr).SubItems(1).Text
        urlx = ListView1.Items(nr).SubItems(2).Text
        ' A row named Earth with the URL "Sat" gets a URL built from today's year, month and day,
        ' the last two passed through lenX, so the picture changes each day.
        If (bezeichnung = "Erde" Or bezeichnung = "Earth") And urlx = "Sat" Then
            Dim usatbild
            usatbild = "http://imgs.www.wetter.com/v2/img/wx/SAT_w30/GOES12/l/" & Now.Year
            urlx = usatbild & lenX(Now.Month) & lenX(Now.Day) & "0000.jpg"
        End If
        ext = datei3(urlx)
        ' Rows from the video list, or URLs whose datei3 result is wmv or asx, go to an external
        ' player instead of being loaded as a picture. VersionOS results up to 2002 use one player
        ' path and later ones the other.
        If ComboBox2.SelectedIndex = 1 Or ext = "wmv" Or ext = "asx" Then
            Select Case VersionOS()
                Case Is <= 2002
                    Shellx("windows\player.exe", urlx)
                Case Else
                    Shellx("Windows\wmplayer.exe", urlx)
            End Select
            Exit Sub
        End If
        ' The panel is shown with the picture hidden and the form refreshed before the blocking
        ' download, so the camera title is visible while pic waits.
        mouse(11)
        PictureBox1.Visible = False
        Panel2.Visible = True
        Me.Refresh()
        Label3.Text = bezeichnung & " (" & bereich & ")"
        pic(urlx)

    End Sub
    ''' <summary>
    ''' Downloads url synchronously with a 20 second timeout, decodes it into a Bitmap and sizes
    ''' PictureBox1 much as display does. Because of On Error Resume Next a failed request does not
    ''' stop the method, so the closing mouse(0) still runs.
    ''' </summary>
    Sub pic(ByVal url As String)
        On Error Resume Next
        ' Clearing the old image first means a failed download leaves no stale picture from the
        ' previous camera.
        PictureBox1.Image = Nothing
        PictureBox1.Visible = False
        Me.Refresh()
        Dim img As Image
        Dim st As IO.Stream
        Dim rq As System.Net.WebRequest
        Dim rp As System.Net.WebResponse
        rq = System.Net.WebRequest.Create(url)
        rq.Timeout = 20000
        rp = rq.GetResponse()
        st = rp.GetResponseStream()
        img = New Bitmap(st)
        PictureBox1.Image = img
        Dim xf
        xf = img.Width / img.Height

        PictureBox1.Left = 4
        PictureBox1.Width = Panel2.Width - 8
        PictureBox1.Height = PictureBox1.Width / xf

        If PictureBox1.Height > Panel2.Height - PictureBox1.Top Then
            PictureBox1.Height = Panel2.Height - PictureBox1.Top - 4
        End If
        Dim vb
        vb = Me.Width / Me.Height
        ' Unlike display, the test here is strictly greater than 1, so a square form keeps the
        ' full-width, left-aligned picture set above.
        If vb > 1 Then
            PictureBox1.Width = PictureBox1.Height * xf
            PictureBox1.Left = (Panel2.Width - PictureBox1.Width) / 2
        End If

        ' A square image is made as tall as the panel allows, as wide as it is tall, and centred,
        ' replacing the sizes set above.
        If xf = 1 Then
            PictureBox1.Height = Panel2.Height - PictureBox1.Top - 4
            PictureBox1.Width = PictureBox1.Height
            PictureBox1.Left = (Panel2.Width - PictureBox1.Width) / 2
        End If
        PictureBox1.Visible = True
        ' The stream and the response are closed only after the Bitmap has been built from the
        ' stream.
        st.Close()
        rp.Close()
        mouse(0)
    End Sub
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        display()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Programminfo2()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        mailTorvirel()
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        wwwTorvirel()
    End Sub
    ''' <summary>
    ''' Power is False while a list is being filled, so clearing and adding items starts no preview.
    ''' The preview itself runs from the Timer1 tick rather than from this handler.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If Power = False Then Exit Sub
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads the user list from a fixed path in My Documents. A missing file gives an empty list,
    ''' and read errors are caught and ignored, keeping the rows added so far. Power is set back to
    ''' True in either case.
    ''' </summary>
    Sub loadliste()
        Power = False
        Dim strs() As String
        ListView1.Items.Clear()
        Try
            If System.IO.File.Exists("\My Documents\Internet Webcams.txt") = True Then
                Dim satz As String
                Dim objReader As New System.IO.StreamReader("\My Documents\Internet Webcams.txt")
                Do
                    satz = objReader.ReadLine()
                    ' In Visual Basic a String compared with Nothing is compared as an empty
                    ' string, so blank lines are skipped as well as the end of the file.
                    If satz <> Nothing Then
                        ' Each line holds name|location|URL; a line with fewer than three fields
                        ' gets the missing ones empty, so the rows after it are read too.
                        strs = Split(satz & "||", "|")
                        Dim bez, ber, urx
                        bez = strs(0)
                        ber = strs(1)
                        urx = strs(2)
                        Dim item As New ListViewItem
                        ListView1.Items.Add(item)
                        item.Text = bez
                        item.SubItems.Add(ber)
                        item.SubItems.Add(urx)
                        item.ImageIndex = 0
                    End If
                Loop Until satz Is Nothing
                objReader.Close()
            End If
        Catch ex As Exception

        End Try
        ' Shows the row count in the label, for example "Choice: (12)".
        If Sprache = 0 Then Label4.Text = "Auswahl: (" & Me.ListView1.Items.Count() & ")"
        If Sprache = 1 Then Label4.Text = "Choice: (" & Me.ListView1.Items.Count() & ")"
        Power = True
    End Sub
    ''' <summary>
    ''' An error inside msgboxc, such as a missing file, returns here, and On Error Resume Next
    ''' continues after the call, so no message appears.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        On Error Resume Next
        msgboxc()
    End Sub

    ''' <summary>
    ''' Shows the help text in German when Sprache is 0 and in English otherwise.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim Z, msgx
        Z = vbCrLf
        If Sprache = 0 Then
            msgx = "Um die Bilder der Webcams anzuzeigen, müssen Sie mit dem Internet verbunden sein. "
            msgx += "Das geht am Besten per WLAN oder über Active Sync, aber auch per GPRS und UMTS - "
            msgx += "hierbei können aber erhebliche Kosten entstehen, wenn Sie keine Daten-Flatrate haben. " & Z & Z
            msgx += "Ein kontinuierlicher Zugang zu den Webcams kann nicht von dem Autor dieses Programms garantiert werden "
            msgx += "und ist abhängig von der Internetverbindung und dem jeweiligen Server. "
            msgx += "Wenn Sie ein dunkles oder schwarzes Bild sehen, dann ist an diesem Ort grade Nacht."
            MsgBoxB(msgx, vbQuestion, "Hilfe...")
        Else
            msgx = "To show the Pictures of a Webcam, you have to be connected to the Internet. "
            msgx += "Most suitable via W-LAN or Active Sync, also via GPRS and UMTS - "
            msgx += "at this it could cost a considerable amount , if you do not have a data flat rate. " & Z & Z
            msgx += "A continuous access to the Webcams can not be ensured by the Author of this program "
            msgx += "and depends on the Internet-connection and the particular Server. "
            msgx += "If you see a dark or black Picture, then, maybe, it is at night at that place."
            MsgBoxB(msgx, vbQuestion, "Help...")
        End If

    End Sub

    ''' <summary>
    ''' Indexes 0 and 1 both read the XML list, filtered by the index; index 2 reads the user text
    ''' file.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Select Case ComboBox2.SelectedIndex
            Case 0, 1
                loadSender()
            Case 2
                loadliste()
        End Select
    End Sub
    ''' <summary>
    ''' Loads the XML list for the current language. The schema file is read first, so ReadXml with
    ''' ReadSchema fills typed columns. The table for the same language is then filtered and sorted
    ''' into ListView1.
    ''' </summary>
    Sub loadSender()
        On Error Resume Next
        Power = False
        mouse(11)
        ListView1.Items.Clear()
        Me.Refresh()
        Dim dt As Data.DataTable
        Dim i
        Dim xml
        If Sprache = 0 Then xml = Pfad & "webcams.xml"
        If Sprache = 1 Then xml = Pfad & "webcams-en.xml"
        Dim xsdx
        If Sprache = 0 Then xsdx = Pfad & "webcams.xsd"
        If Sprache = 1 Then xsdx = Pfad & "webcams-en.xsd"
        Dim fs As New IO.FileStream(xml, IO.FileMode.Open, IO.FileAccess.Read)
        Dim xfs As New IO.FileStream(xsdx, IO.FileMode.Open, IO.FileAccess.Read)
        Dim ds As New DataSet
        Dim xxml As New System.Xml.XmlTextReader(xfs)
        ds.ReadXmlSchema(xxml)
        xxml.Close()
        xfs.Close()
        Dim xml2 As New System.Xml.XmlTextReader(fs)
        ' With XmlResolver set to Nothing, external resources referenced by the document are not
        ' fetched.
        xml2.XmlResolver = Nothing
        ds.ReadXml(xml2, Data.XmlReadMode.ReadSchema)
        xml2.Close()
        fs.Close()
        Dim dv As New DataView()
        If Sprache = 0 Then dt = ds.Tables("webcams")
        If Sprache = 1 Then dt = ds.Tables("webcams-en")
        dv.Table = dt
        ' Combo index 0 selects rows with ID 1, and index 1 selects rows with ID 2.
        dv.RowFilter = "ID = " & ComboBox2.SelectedIndex + 1
        ' Rows are sorted by location, then by name. The loop takes columns 0, 1 and 2 of each row
        ' as name, location and URL.
        dv.Sort = "Standort, Webcam ASC"
        dv.AllowNew = True
        dv.AllowDelete = True
        For i = 0 To dv.Count - 1
            Dim webcam, Standort, url
            webcam = CStr(dv(i).Row(0))
            Standort = CStr(dv(i).Row(1))
            url = CStr(dv(i).Row(2))
            Dim item As New ListViewItem
            ListView1.Items.Add(item)
            item.Text = webcam
            item.SubItems.Add(Standort)
            item.SubItems.Add(url)
            item.ImageIndex = 0
        Next
        If Sprache = 0 Then Label4.Text = "Auswahl: (" & Me.ListView1.Items.Count() & ")"
        If Sprache = 1 Then Label4.Text = "Choice: (" & Me.ListView1.Items.Count() & ")"
        Power = True
        mouse(0)
    End Sub

    ''' <summary>
    ''' Opens Form2 without waiting for it; each click creates a new instance.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Dim f2 As New Form2()
        f2.Show()
    End Sub

    ''' <summary>
    ''' Downloads the list for the current language, overwrites the local XML file and reloads the
    ''' list. Only Err.Number 5 after the load counts as no connection; in that case the method
    ''' leaves before saving, so the old file is kept.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        On Error Resume Next
        Dim xml
        If Sprache = 0 Then xml = Pfad & "webcams.xml"
        If Sprache = 1 Then xml = Pfad & "webcams-en.xml"
        mouse(11)
        Dim xdoc As New System.Xml.XmlDocument()
        xdoc.XmlResolver = Nothing
        If Sprache = 0 Then xdoc.Load("http://www.webcam-lists.example/download/radio/webcams.xml")
        If Sprache = 1 Then xdoc.Load("http://www.webcam-lists.example/download/radio/webcams-en.xml")
        If Err.Number = 5 Then
            mouse(0)
            If Sprache = 0 Then
                MsgBox("Es besteht keine Internetverbindung. Stellen Sie eine Verbindung über WLAN, GPRS, UMTS oder Active Sync (PC) her.", vbInformation, "Hinweis...")
            End If
            If Sprache = 1 Then
                MsgBox("You are not connect with the Internet. Please connect via WLAN, GPRS, UMTS or Active Sync (PC).", vbInformation, "Hint...")
            End If
            Exit Sub
        End If
        xdoc.Save(xml)
        Dim objFileOpen As System.IO.StreamReader
        Dim objContent
        objFileOpen = System.IO.File.OpenText(xml)
        objContent = objFileOpen.ReadToEnd()
        objFileOpen.Close()
        mouse(0)
        ' Reloads so that the list shows the downloaded file before the success message appears.
        loadSender()
        If Sprache = 0 Then
            MsgBox("Es wurde ein Update der Webcamliste erfolgreich durchgeführt.", vbInformation, "Update...")
        End If
        If Sprache = 1 Then
            MsgBox("Update of the Webcamlist successful.", vbInformation, "Update...")
        End If
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes it one-shot, so each selection change gives at most one
    ''' preview.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        vorschau()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Hides the preview panel and returns to the list.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Panel2.Visible = False
        mouse(0)
    End Sub
    ''' <summary>
    ''' Loads the selected camera again, which fetches a fresh picture.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        vorschau()
    End Sub
    ''' <summary>
    ''' Steps nn back, stopping at 0. Selecting the item raises SelectedIndexChanged, so the preview
    ''' follows through Timer1 while Power is True.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        nn -= 1
        If nn < 0 Then
            nn = 0
        End If
        ListView1.Items(nn).Selected = True
    End Sub
    ''' <summary>
    ''' Steps nn forward, stopping at the last index, with the preview following as it does for
    ''' Button5.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        nn = nn + 1
        If nn > ListView1.Items.Count - 1 Then
            nn = ListView1.Items.Count - 1
        End If
        ListView1.Items(nn).Selected = True
    End Sub

    ''' <summary>
    ''' Writes vorschau.htm with all listed cameras as a two-column table sized to the form, then
    ''' opens the page through Shellx.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        On Error Resume Next
        Dim i As Object, sv As Integer
        Dim FILE_NAME As Object = Pfad & "vorschau.htm"
        Dim objWriter As System.IO.StreamWriter
        objWriter = System.IO.File.CreateText(FILE_NAME)
        objWriter.WriteLine("<html>")
        objWriter.WriteLine("<body>")
        objWriter.WriteLine("<p><b><font face='Tahoma' size='4'>Internet Webcams</font></b></p>")
        objWriter.WriteLine("<table border='0' width='" & Me.Width - 20 & "' id='table1'>")
        Dim p
        sv = 1
        For i = 0 To ListView1.Items.Count - 1
            p = ListView1.Items(i).SubItems(2).Text
            Dim bez = ListView1.Items(i).Text
            Dim buero = ListView1.Items(i).SubItems(1).Text
            ' sv alternates 0, 1, 0 and so on: 0 opens a row and 1 closes it, so items 0 and 1
            ' share the first row and items 2 and 3 the second.
            sv = Math.Abs(sv - 1)
            If sv = 0 Then
                objWriter.WriteLine("<tr>")
            End If
            objWriter.WriteLine("<td width='" & (Me.Width - 20) / 2 & "'><font size='1' face='Tahoma'>")
            ' Example: a form 240 wide gives a table 220 wide, with cells and images 110 wide and
            ' images about 84.6 high (110 / 1.3).
            objWriter.WriteLine("<img border='0' src='" & p & "' width='" & (Me.Width - 20) / 2 & "' height='" & (Me.Width - 20) / 2 / 1.3 & "'><br>")
            objWriter.WriteLine(bez & "&nbsp;(" & buero & ")</font>")
            objWriter.WriteLine("</td>")
            If sv = 1 Then
                objWriter.WriteLine("</tr>")
            End If

        Next
        objWriter.WriteLine("</table>")
        objWriter.WriteLine("</body>")
        objWriter.WriteLine("</html>")
        objWriter.Flush()
        objWriter.Close()
        Shellx("windows\iexplore.exe", FILE_NAME)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Opens the GPRS form modally, so this handler waits until that form closes.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Dim f3 As New GPRS()

        f3.ShowDialog()
    End Sub
End Class
