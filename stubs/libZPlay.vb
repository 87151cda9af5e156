' Stand-in for libZPlay, a native Windows audio library: ZPlay with the members that frmMain calls.
' "wavein://", the sound card's recording input, reads the 16-bit PCM WAV file that the
' environment variable WAVEIN_WAV names as if it were playing, looped, from StartPlayback; with no
' such file the input is silent. A wave-out file gets what the input gave as MP3, through lame.

Namespace libZPlay

    Public Enum TStreamFormat
        sfAutodetect
        sfMp3
    End Enum

    Public Class ZPlay
        Private pcm() As Byte = New Byte(3) {}
        Private channels As Integer = 2
        Private rate As Integer = 44100
        Private clock As New Stopwatch
        Private outFile As String

        ' Every stream opened here is the recording input.
        Public Function OpenFile(ByVal fileName As String, ByVal format As TStreamFormat) As Boolean
            Dim wav As String = Environment.GetEnvironmentVariable("WAVEIN_WAV")
            If wav = "" OrElse Not IO.File.Exists(wav) Then Return True
            Dim data() As Byte = IO.File.ReadAllBytes(wav)
            Dim pos As Integer = 12
            While pos + 8 <= data.Length
                Dim size As Integer = Math.Min(BitConverter.ToInt32(data, pos + 4), data.Length - pos - 8)
                Select Case Text.Encoding.ASCII.GetString(data, pos, 4)
                    Case "fmt "
                        channels = BitConverter.ToInt16(data, pos + 10)
                        rate = BitConverter.ToInt32(data, pos + 12)
                    Case "data"
                        pcm = New Byte(size - 1) {}
                        Array.Copy(data, pos + 8, pcm, 0, size)
                End Select
                pos += 8 + size + (size And 1)
            End While
            Return True
        End Function

        Public Function SetWaveOutDevice(ByVal index As Integer) As Boolean
            Return True
        End Function

        Public Function SetWaveOutFile(ByVal fileName As String, ByVal format As TStreamFormat, ByVal showOutput As Boolean) As Boolean
            outFile = fileName
            Return True
        End Function

        Public Function StartPlayback() As Boolean
            clock.Restart()
            Return True
        End Function

        ' The frames the input has played since StartPlayback.
        Private Function Played() As Long
            Return CLng(clock.Elapsed.TotalSeconds * rate)
        End Function

        ' Each channel's peak over the last 50 ms, 0 to 100.
        Public Sub GetVUData(ByRef leftChannel As Integer, ByRef rightChannel As Integer)
            Dim frames As Long = pcm.Length \ (2 * channels)
            Dim peak(1) As Integer
            For frame As Long = Played() - rate \ 20 To Played()
                Dim at As Long = ((frame Mod frames + frames) Mod frames) * 2 * channels
                For channel As Integer = 0 To 1
                    Dim sample As Integer = BitConverter.ToInt16(pcm, CInt(at + 2 * Math.Min(channel, channels - 1)))
                    peak(channel) = Math.Max(peak(channel), Math.Abs(sample))
                Next
            Next
            leftChannel = peak(0) * 100 \ 32768
            rightChannel = peak(1) * 100 \ 32768
        End Sub

        ' What the input played since StartPlayback is written to the wave-out file, finished on return.
        Public Function StopPlayback() As Boolean
            Dim bytes As Long = Played() * 2 * channels
            clock.Stop()
            If outFile Is Nothing Then Return True
            Dim lame As New Process
            lame.StartInfo.FileName = "lame"
            lame.StartInfo.Arguments = String.Format(Globalization.CultureInfo.InvariantCulture, "--quiet -r -s {0} --bitwidth 16 --signed --little-endian -m {1} - ""{2}""", rate / 1000, If(channels = 1, "m", "j"), outFile)
            lame.StartInfo.UseShellExecute = False
            lame.StartInfo.RedirectStandardInput = True
            lame.Start()
            While bytes > 0
                lame.StandardInput.BaseStream.Write(pcm, 0, CInt(Math.Min(bytes, pcm.Length)))
                bytes -= pcm.Length
            End While
            lame.StandardInput.Close()
            lame.WaitForExit()
            Return True
        End Function

        Public Function Close() As Boolean
            outFile = Nothing
            Return True
        End Function
    End Class

End Namespace
