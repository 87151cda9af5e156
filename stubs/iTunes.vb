' Stand-in for ITDETECTORLib and iTunesLib, iTunes' COM type libraries: iTunes is a host program
' not on this machine, and there is no COM. iTunes counts as installed, and iTunesApp can be
' created, only when the environment variable ITUNES_NOWPLAYING is set; it plays the track whose
' three lines (name, artist, album) stand in the file that ITUNES_NOWPLAYING names, and is stopped
' when that file is missing or empty.

Namespace ITDETECTORLib

    Public Class iTunesDetector
        Public ReadOnly Property IsiTunesAvailable As Boolean
            Get
                Return Environment.GetEnvironmentVariable("ITUNES_NOWPLAYING") IsNot Nothing
            End Get
        End Property
    End Class

End Namespace

Namespace iTunesLib

    Public Enum ITPlayerState
        ITPlayerStateStopped
        ITPlayerStatePlaying
    End Enum

    Public Class Track
        Public Property Name As String
        Public Property Artist As String
        Public Property Album As String
    End Class

    Public Class iTunesApp
        ' Like the COM object, it can't be created where iTunes isn't installed.
        Public Sub New()
            If Not New ITDETECTORLib.iTunesDetector().IsiTunesAvailable Then Throw New Runtime.InteropServices.COMException("iTunes is not installed")
        End Sub

        ' The lines of the now-playing file, read anew each time; none when iTunes is stopped.
        Private Function NowPlaying() As String()
            Dim path As String = Environment.GetEnvironmentVariable("ITUNES_NOWPLAYING")
            If path = "" OrElse Not IO.File.Exists(path) Then Return New String() {}
            Return IO.File.ReadAllLines(path)
        End Function

        Public ReadOnly Property PlayerState As ITPlayerState
            Get
                Return If(NowPlaying().Length > 0, ITPlayerState.ITPlayerStatePlaying, ITPlayerState.ITPlayerStateStopped)
            End Get
        End Property

        Public ReadOnly Property CurrentTrack As Track
            Get
                Dim lines() As String = NowPlaying()
                If lines.Length = 0 Then Return Nothing
                ReDim Preserve lines(2)
                Return New Track With {.Name = lines(0), .Artist = lines(1), .Album = lines(2)}
            End Get
        End Property
    End Class

End Namespace
