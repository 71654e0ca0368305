' Stand-in for System.Speech's SpeechSynthesizer, which Mono lacks: only the members that Form1
' calls, handing the text on to espeak-ng (Debian package espeak-ng).
Imports System.Diagnostics
Imports System.IO
Imports System.Text

Namespace System.Speech.Synthesis

    Public Class SpeechSynthesizer

        Private waveFile As String

        ' -10 (slowest) to 10 (fastest); 0 is normal speed.
        Public Property Rate As Integer

        ' 0 (silent) to 100 (loudest).
        Public Property Volume As Integer = 100

        Public Sub SetOutputToWaveFile(ByVal path As String)
            ' Creating the file here fails, as the real one does, when it can't be written;
            ' espeak-ng itself would only print a message.
            File.Create(path).Dispose()
            waveFile = path
        End Sub

        Public Sub SetOutputToDefaultAudioDevice()
            waveFile = Nothing
        End Sub

        Public Sub Speak(ByVal textToSpeak As String)
            Start(textToSpeak).WaitForExit()
        End Sub

        Public Sub SpeakAsync(ByVal textToSpeak As String)
            Start(textToSpeak)
        End Sub

        Private Function Start(ByVal textToSpeak As String) As Process
            ' Rate 0 keeps espeak-ng's default of 175 words a minute; each end doubles or halves it.
            Dim args As String = "-b 1 -a " & Volume & " -s " & CInt(175 * Math.Pow(2, Rate / 10))
            If waveFile IsNot Nothing Then args &= " -w """ & waveFile & """"
            Dim info As New ProcessStartInfo("espeak-ng", args & " --stdin")
            info.UseShellExecute = False
            info.RedirectStandardInput = True
            Dim speech As Process = Process.Start(info)
            Dim bytes As Byte() = New UTF8Encoding(False).GetBytes(textToSpeak)
            speech.StandardInput.BaseStream.Write(bytes, 0, bytes.Length)
            speech.StandardInput.Close()
            Return speech
        End Function
    End Class
End Namespace
