''' <summary>
''' Lets the user keep a list of webcams as rows of name, place and URL, stored in the text file
''' "\My Documents\Internet Webcams.txt" with the fields separated by "|". On load it sets the
''' captions, lays out the controls and fills ListView1 from the file. Selecting a row copies it
''' into the three text boxes and sets changex, so Button1 overwrites that row. Button3 clears the
''' boxes and resets changex, so Button1 appends a new row instead. After each add, change or
''' delete, speichern rewrites the whole file from ListView1, so the list view is what gets
''' persisted. Power, Sprache and changex are state shared with the rest of the program.
''' </summary>
Public Class Form2
	Inherits System.Windows.Forms.Form

	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.Hide()
	End Sub

	''' <summary>
	''' Power stays False while loadliste clears and fills the list, so
	''' ListView1_SelectedIndexChanged ignores any events raised then. It becomes True only once the
	''' list is complete.
	''' </summary>
	Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Power = False
		initsprache()
		initdisplay()
		loadliste()
		Power = True
	End Sub

	Public Sub initdisplay()
		' The layout is picked from the form's aspect ratio. For example, 240 wide by 320 high
		' gives 1.33, which is portrait: the buttons go below the text boxes and the URL column is
		' 300 wide. 320 by 240 gives 0.75, which is landscape: the buttons move to the right and
		' the URL column is hidden by giving it width 0.
		Select Case Me.Height / Me.Width
			Case Is >= 1
				Button3.Left = 8
				Button3.Top = 144
				Button1.Left = 160
				Button1.Top = 144
				ListView1.Left = 8
				ListView1.Top = 176
				ListView1.Width = 224
				ListView1.Height = 88
				TextBox3.Height = 64
				ListView1.Columns(2).Width = 300
			Case Else
				Button3.Left = 240
				Button3.Top = 8
				Button1.Left = 240
				Button1.Top = 40
				ListView1.Left = 8
				ListView1.Top = 128
				ListView1.Width = 304
				ListView1.Height = 56
				TextBox3.Height = 48
				ListView1.Columns(2).Width = 0
		End Select
	End Sub

	Public Sub initsprache()
		' When Sprache is 0 the designer captions are kept; any other value switches to the
		' English captions below.
		If Sprache = 0 Then Exit Sub
		Me.Text = "Own Stationlist..."
		Label2.Text = "Location:"
		Button3.Text = "New"
		Button1.Text = "Add Cam"
		ListView1.Columns(0).Text = "Station"
		ListView1.Columns(1).Text = "Location"
		MenuItem1.Text = "Menu"
		MenuItem2.Text = "Delete Row"
		MenuItem4.Text = "Help..."
		MenuItem5.Text = "Close"
	End Sub

	Sub loadliste()
		Dim felder() As String
		Dim line As String
		' The list is cleared first so that calling this again does not duplicate rows.
		ListView1.Items.Clear()
		' Any I/O error is swallowed, and the list keeps the rows read before the failure.
		Try
			If IO.File.Exists("\My Documents\Internet Webcams.txt") = True Then
				Dim tr As New IO.StreamReader("\My Documents\Internet Webcams.txt")
				Do
					line = tr.ReadLine
					' VB compares a string to Nothing as if it were "", so blank lines are skipped
					' as well. They are therefore dropped the next time the file is saved.
					If line <> Nothing Then
						' Each line must be name|place|URL. Fields after the third are ignored. A
						' line with fewer than three fields gets the missing ones empty, so it and
						' the rows after it are kept when the list is saved.
						felder = Split(line & "||", "|")
						Dim name, ort, url
						name = felder(0)
						ort = felder(1)
						url = felder(2)
						Dim AddItem As New ListViewItem()
						ListView1.Items.Add(AddItem)
						AddItem.Text = name
						AddItem.SubItems.Add(ort)
						AddItem.SubItems.Add(url)
						AddItem.ImageIndex = 0
					End If
				Loop Until line Is Nothing
				tr.Close()
			End If
		Catch ex As Exception
		End Try
	End Sub


	Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
		On Error Resume Next
		If Power = False Then Exit Sub
		' changex True puts Button1 into edit mode for the selected row until Button3 resets it.
		changex = True
		If Sprache = 0 Then
			Button1.Text = "Ändern"
		End If
		If Sprache = 1 Then
			Button1.Text = "Change"
		End If
		Dim name, ort, url
		Dim selidx
		' With no row selected the lookup below fails and -1 stays, so the guard exits.
		selidx = -1
		selidx = ListView1.SelectedIndices(0)
		If selidx < 0 Then Exit Sub
		name = ListView1.Items(selidx).Text
		ort = ListView1.Items(selidx).SubItems(1).Text
		url = ListView1.Items(selidx).SubItems(2).Text
		TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = ""
		TextBox1.Text = name
		TextBox2.Text = ort
		TextBox3.Text = url
	End Sub


	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		changex = False
		If Sprache = 0 Then Button1.Text = "Hinzufügen"
		If Sprache = 1 Then Button1.Text = "Add Cam"
		TextBox1.Text = ""
		TextBox2.Text = ""
		TextBox3.Text = ""
	End Sub

	''' <summary>
	''' Nothing happens unless all three boxes have text.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		On Error Resume Next
		InputPanel1.Enabled = False
		If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Then Exit Sub
		' In edit mode with no row selected, the handler exits before saving, so nothing is
		' written.
		If changex = True Then
			Dim selidx
			selidx = -1
			selidx = ListView1.SelectedIndices(0)
			If selidx < 0 Then Exit Sub
			ListView1.Items(selidx).Text = TextBox1.Text
			ListView1.Items(selidx).SubItems(1).Text = TextBox2.Text
			ListView1.Items(selidx).SubItems(2).Text = TextBox3.Text
		Else
			Dim AddItem As New ListViewItem()
			ListView1.Items.Add(AddItem)
			AddItem.Text = TextBox1.Text
			AddItem.SubItems.Add(TextBox2.Text)
			AddItem.SubItems.Add(TextBox3.Text)
			AddItem.ImageIndex = 0
		End If
		' The file is saved after every add or change, so it always matches the list.
		speichern()
	End Sub

	Sub speichern()
		On Error Resume Next
		' CreateText replaces the file, then one line per row is written in list order, in the
		' same name|place|URL format that loadliste parses.
		Dim sr As IO.StreamWriter = IO.File.CreateText("\My Documents\Internet Webcams.txt")
		Dim i
		For i = 0 To ListView1.Items.Count - 1
			Dim name, ort, url
			name = ListView1.Items(i).Text
			ort = ListView1.Items(i).SubItems(1).Text
			url = ListView1.Items(i).SubItems(2).Text
			sr.WriteLine(name & "|" & ort & "|" & url)
		Next
		sr.Flush()
		sr.Close()
	End Sub

	''' <summary>
	''' Each text box shows the on-screen input panel when it gets focus. Button1 and the delete
	''' menu item hide it again.
	''' </summary>
	Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
		InputPanel1.Enabled = True
	End Sub

	Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
		InputPanel1.Enabled = True
	End Sub

	Private Sub TextBox3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
		InputPanel1.Enabled = True
	End Sub

	Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
		On Error Resume Next
		InputPanel1.Enabled = False
		Dim selidx
		selidx = -1
		' This follows the same pattern as the selection handler: -1 remains when no row is
		' selected.
		selidx = ListView1.SelectedIndices(0)
		If selidx < 0 Then Exit Sub
		Dim antwort
		If Sprache = 0 Then
			antwort = MsgBox("Wollen Sie diese Webcam löschen: " & ListView1.Items(selidx).Text & " ?", vbYesNo + vbQuestion, "Löschen...")
		End If
		If Sprache = 1 Then
			antwort = MsgBox("Would you like delete this webcam: " & ListView1.Items(selidx).Text & " ?", vbYesNo + vbQuestion, "Delete...")
		End If
		' Only an explicit No cancels the delete. The row is then removed and the file is
		' rewritten.
		If antwort = vbNo Then Exit Sub
		ListView1.Items.RemoveAt(selidx)
		speichern()
	End Sub

	Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
		Dim enter
		enter = vbCrLf
		Dim nachricht
		' Sprache 0 gets the German text and any other value gets the English text. Both explain
		' the file format that loadliste expects.
		If Sprache = 0 Then
			nachricht = "Sie können diese Liste auch am Desktop PC bearbeten. "
			nachricht += "Die Datei heißt 'My Documents\Internet Webcams.txt'. "
			nachricht += "Fügen Sie Zeilen in folgendem Format hinzu: "
			nachricht += "Bezeichnung|Ort|URL" & enter & enter
			nachricht += "Weltweite Webcams finden Sie im Internet, wenn Sie z.B. in Google 'webcams' eingeben. "
			nachricht += "Wenn Sie eine Webcam gefunden haben, gehen Sie auf das Bild mit der rechten Maustaste > Eigenschaften > Speicherort (URL). "
			nachricht += "Kopieren Sie diese URL in die o.g. Datei. Java-Applets funktionieren leider nicht."
			MsgBoxB(nachricht, vbInformation, "Hilfe...")
		Else
			nachricht = "You can also edit this list on your Desktop PC. "
			nachricht += "The name of the file is 'My Documents\Internet Webcams.txt'. "
			nachricht += "Add rows in follow format: "
			nachricht += "Webcam|Location|URL" & enter & enter
			nachricht += "Wordwide Webcams you find in the Internet, if e.g. enter 'webcams' in Google. "
			nachricht += "If you found a webcam (only jpg, bmp, gif and without JAVA), then go with right mouse button on this picture: "
			nachricht += "> Properties > Loaction (URL). "
			nachricht += "Copy this URL in the file 'Internet Webcams.txt' and sync with Active Sync."
			MsgBoxB(nachricht, vbInformation, "Help...")
		End If
	End Sub

	Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
		' Hide does not dispose the form, so its list and text boxes keep their state until it is
		' shown again.
		Me.Hide()
	End Sub

	Private Sub Form2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
		' Layout is recomputed on every resize, so turning the screen switches between the
		' portrait and landscape arrangements.
		initdisplay()
	End Sub

	Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

	End Sub
End Class
