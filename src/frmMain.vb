' Records an audio capture device to MP3 whenever iTunes plays a track while automatic mode is on,
' and tags each file with the track's title, artist and album. Load opens a first ZPlay player on
' the capture input, and Timer1 reads its levels into two gauges. Timer2 polls iTunes; when a
' track starts, it points a second player at the same input and writes to a file on the desktop.
' StopRecording ends that capture and tags the file. It runs when playback stops, when Timer4
' fires or when the switch is turned off. The shared fields songname, artistname, albumname,
' filename and isrecording carry a take from start to tagging.
Option Explicit On
Imports System.Windows.Forms
Imports ITDETECTORLib

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	Dim WithEvents iTunesApp As iTunesLib.iTunesApp = Nothing
	Dim player As New libZPlay.ZPlay
	Dim player2 As New libZPlay.ZPlay
	''' <summary>
	''' 1 while the switch is on and 0 while it is off; Timer2 does nothing while it is 0.
	''' </summary>
	Dim automode As Integer
	''' <summary>
	''' 1 from the start of a capture until StopRecording.
	''' </summary>
	Dim isrecording As Integer
	Dim songname As String
	Dim artistname As String
	Dim albumname As String
	Dim filename As String
	Dim trial As Integer
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Being 1 here, the trial link and trial title below are always applied.
        trial = 1

        If trial = 1 Then
            Me.LinkLabel1.Visible = True
        End If

        If trial = 1 Then
            Me.Text = "iTunes Preview Recorder - Trial"
        End If

        ' Reparenting the labels onto the gauges puts each location in gauge coordinates, so (8,
        ' 39) sits inside the dial.
        Label3.Parent = GaugeControl2
        Label3.BackColor = Color.Transparent
        Label3.BringToFront()
        Label3.ForeColor = Color.DimGray
        Label3.Text = "Left"
        Label3.Location = New System.Drawing.Point(8, 39)


        Label7.Parent = GaugeControl3
        Label7.BackColor = Color.Transparent
        Label7.BringToFront()
        Label7.ForeColor = Color.DimGray
        Label7.Text = "Right"
        Label7.Location = New System.Drawing.Point(8, 39)

        LabelX1.Text = LabelX1.Text + vbCrLf + vbCrLf + "MP3 files will be stored in a folder on your desktop called: iTunes Previews.  The MP3 files will contain the track name, album name and artist tags for easy import into iTunes or another program."
        LabelX1.Text = LabelX1.Text + vbCrLf + vbCrLf + "When you are ready to start turn on the switch at the top right of this screen."
        Me.Height = LabelX1.Top + LabelX1.Height + Bar1.Height + 45

        LabelX1.Top = CInt((GaugeControl2.Top + GaugeControl2.Height + Bar1.Top - LabelX1.Height) / 2)
        LinkLabel1.Top = Bar1.Location.Y - LinkLabel1.Height - 7
    LinkLabel1.Left = Me.Width - LinkLabel1.Width - 9


    ' If the detector cannot be created, the catch leaves it Nothing and the availability check is
    ' skipped, so startup continues.
    Dim detector As ITDETECTORLib.iTunesDetector

        detector = Nothing
    Try
      detector = New ITDETECTORLib.iTunesDetector
        Catch ex As Exception

        End Try

        If detector Is Nothing = False Then
            If detector.IsiTunesAvailable = True Then
            Else
                MsgBox("iTunes not installed, closing...", MsgBoxStyle.Critical, "Error")
                Application.Exit()
                Exit Sub
            End If
        End If


        iTunesApp = New iTunesLib.iTunesApp

        ' This player only monitors the capture input for the meters; recordings use player2.
        player.OpenFile("wavein://;", libZPlay.TStreamFormat.sfAutodetect)
        player.SetWaveOutDevice(1)
        player.StartPlayback()
        Timer1.Enabled = True


        Me.TopMost = True

    End Sub
	
	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		
		' BeginUpdate and EndUpdate bracket both pointer changes, so each gauge redraws once per
		' tick.
		GaugeControl2.BeginUpdate()
		GaugeControl3.BeginUpdate()
		
		
		
		Dim MyGaugeScale As DevComponents.Instrumentation.GaugeCircularScale = GaugeControl2.CircularScales("Scale1")
		Dim MyGaugeScale2 As DevComponents.Instrumentation.GaugeCircularScale = GaugeControl3.CircularScales("Scale1")
		Dim leftchannel As Integer
		Dim rightchannel As Integer
		
		leftchannel = 0
		rightchannel = 0
		player.GetVUData(leftchannel, rightchannel)
		MyGaugeScale.Pointers(0).Value = leftchannel
		MyGaugeScale2.Pointers(0).Value = rightchannel
		GaugeControl2.EndUpdate()
		GaugeControl3.EndUpdate()
		
	End Sub
	
	Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
		' Any other color is left alone, so the blink only runs while the label starts out white
		' or light coral; turning the switch off resets it to white.
		On Error Resume Next
		
		
		If LabelItem1.ForeColor = Color.White Then
			LabelItem1.ForeColor = Color.LightCoral
		ElseIf LabelItem1.ForeColor = Color.LightCoral Then 
			LabelItem1.ForeColor = Color.White
		Else
			
		End If
	End Sub
	
	' On starts automatic recording mode; off ends it and saves a recording in progress.
	Private Sub SwitchButtonItem1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		If SwitchButtonItem1.Value = True Then
			automode = 1
			LabelItem1.Text = "Automatic recording is on, waiting for a preview..."
			LabelItem1.Image = PictureBox1.Image
			Timer3.Start()
		Else
			automode = 0
			' A capture in progress is tagged and saved before automatic mode ends.
			If isrecording = 1 Then
				StopRecording()
			End If
			Timer3.Stop()
			LabelItem1.ForeColor = Color.White
			LabelItem1.Text = "Automatic recording is off"
		End If
	End Sub
	
	' A preview that iTunes starts is recorded until iTunes stops. The track just recorded is
	' not recorded again until iTunes has stopped or plays another track.
	Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
		If automode = 0 Then Exit Sub
		Dim playing As Boolean = iTunesApp.PlayerState = iTunesLib.ITPlayerState.ITPlayerStatePlaying
		
		If isrecording = 1 Then
			If playing = False Then
				StopRecording()
			End If
		ElseIf playing = False Then
			' Clearing the remembered name lets the same track be recorded again after iTunes
			' stops.
			songname = ""
		Else
			Dim track = iTunesApp.CurrentTrack
			' Both name and artist must match to skip, so a same-named track by another artist
			' still starts a new recording.
			If track.Name = songname And track.Artist = artistname Then Exit Sub
			songname = track.Name
			artistname = track.Artist
			albumname = track.Album
			Dim folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "iTunes Previews")
			IO.Directory.CreateDirectory(folder)
			' For example, artist "AC/DC" and song "Why?" give "AC/DC - Why?.mp3", which becomes
			' "AC_DC - Why_.mp3" because Windows treats '/' and '?' as invalid file-name
			' characters.
			filename = artistname & " - " & songname & ".mp3"
			For Each c As Char In IO.Path.GetInvalidFileNameChars
				filename = filename.Replace(c, "_"c)
			Next
			filename = IO.Path.Combine(folder, filename)
			player2.OpenFile("wavein://", libZPlay.TStreamFormat.sfAutodetect)
			player2.SetWaveOutFile(filename, libZPlay.TStreamFormat.sfMp3, False)
			player2.StartPlayback()
			isrecording = 1
			' Timer4 caps the length of the take; StopRecording stops it again.
			Timer4.Start()
			LabelItem1.Text = "Recording: " & artistname & " - " & songname
			LabelItem1.Image = PictureBox2.Image
		End If
	End Sub
	
	' A recording still going when a preview's length has passed is ended.
	Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
		StopRecording()
	End Sub
	
	' Ends the recording in progress and writes the track's title, artist and album into its file.
	Private Sub StopRecording()
		' Timer4 stops first, so the cap cannot fire a second StopRecording for the same take.
		Timer4.Stop()
		player2.StopPlayback()
		' Closing player2 before TagLib opens the file lets the tag rewrite work on the finished
		' MP3.
		player2.Close()
		isrecording = 0
		Dim mp3 As TagLib.File = TagLib.File.Create(filename)
		mp3.Tag.Title = songname
		' Performers takes an array, so the single artist is wrapped in one.
		mp3.Tag.Performers = New String() {artistname}
		mp3.Tag.Album = albumname
		mp3.Save()
		LabelItem1.Text = "Saved " & IO.Path.GetFileName(filename) & ", waiting for the next preview..."
		LabelItem1.Image = PictureBox1.Image
	End Sub
	
	Private Sub ButtonItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem1.Click
		' TopMost is dropped so the dialog is not hidden behind this form. On Error Resume Next
		' lets the line restoring it still run if showing the dialog fails.
		Me.TopMost = False
		On Error Resume Next
		about.Dispose()
		about.ShowDialog()
		Me.TopMost = True
	End Sub
	
	
	
	Private Sub ButtonItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem3.Click
		On Error Resume Next
		
		Dim psi As New Process
		With psi
			' Rundll32 with these arguments opens the Windows Sound control panel, where the
			' recording input can be chosen.
			.StartInfo.UseShellExecute = True
			.StartInfo.Arguments = "shell32.dll,Control_RunDLL mmsys.cpl"
			.StartInfo.FileName = "Rundll32.exe"
			.Start()
			.Dispose()
		End With
		
	End Sub
	
	Private Sub ButtonItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem2.Click

        On Error Resume Next
        Dim strLocation As String
        Dim strCount As Integer

        strLocation = Reflection.Assembly.GetExecutingAssembly.Location

        strCount = strLocation.Length - 1

        ' This walks back to the last directory separator. For example, "C:\App\x.exe" leaves "C:\App",
        ' the folder the help file is expected in.
        While strLocation.Substring(strCount, 1) <> IO.Path.DirectorySeparatorChar
            strCount -= 1
        End While

        ' The help file must sit beside the executable; HelpNavigator.TableOfContents opens it on
        ' its contents page.
        Help.ShowHelp(Me, strLocation.Substring(0, strCount) & IO.Path.DirectorySeparatorChar & "itunesrecorder.chm", HelpNavigator.TableOfContents)


	End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next

        ' Process.Start with a web address opens it in the default browser.
        System.Diagnostics.Process.Start("http://store.example/?page_id=1516")
    End Sub
End Class
