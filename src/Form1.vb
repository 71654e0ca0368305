' A Windows form that reads typed text aloud with one shared SpeechSynthesizer, or renders it to a
' WAV file chosen through a save dialog. Both paths copy the speed and volume bars onto the
' synthesizer before each use. Live speech runs asynchronously, while export speaks synchronously
' into the file.
Imports System.Speech.Synthesis

Public Class Form1

    ''' <summary>
    ''' Shared by both speaking paths, so rate, volume and output target set by one carry over to
    ''' the other.
    ''' </summary>
    Private speaker As New SpeechSynthesizer

    Private Sub btnProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcurar.Click
        ' Seeds the dialog with the current path; cancelling leaves the text box unchanged.
        svfdlg1.FileName = txtExportar.Text
        If svfdlg1.ShowDialog.Equals(DialogResult.OK) Then
            txtExportar.Text = svfdlg1.FileName
        End If
    End Sub

    Private Sub btnFalar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFalar.Click

        If txtTexto.Text <> String.Empty Then
            ' The speed bar runs -10 (slowest) to 10 (fastest), matching the synthesizer's range.
            speaker.Rate = trkbVelocidade.Value
            ' The synthesizer takes volume from 0 to 100, and the bar value goes in directly.
            speaker.Volume = trkbVolume.Value

            ' SpeakAsync returns at once, so the form stays responsive while speaking.
            speaker.SpeakAsync(txtTexto.Text)
        Else
            MsgBox("Informe um texto para sintetizar.")
        End If
    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click
        ' Only the path is checked here, not the text.
        If txtExportar.Text = String.Empty Then
            MessageBox.Show("Informe um local para salvar o arquivo .WAV", "Arquvo não definido", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Try
                speaker.Rate = trkbVelocidade.Value
                speaker.Volume = trkbVolume.Value

                ' Speak blocks until the file is written, then output goes back to the speakers, even
                ' when writing fails, so the file is closed and later Falar clicks are heard.
                Me.speaker.SetOutputToWaveFile(txtExportar.Text)
                Try
                    Me.speaker.Speak(txtTexto.Text)
                Finally
                    Me.speaker.SetOutputToDefaultAudioDevice()
                End Try

                MessageBox.Show("Arquivo gerado com sucesso.", "Sucesso", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ' Any failure opening or writing the file lands here, with the exception message
                ' on a new line.
                MessageBox.Show("Erro ao gravar o arquivo." + vbNewLine + ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Speed starts at the neutral 0, volume at 70.
        Me.trkbVelocidade.Value = 0
        Me.trkbVolume.Value = 70
    End Sub
End Class
