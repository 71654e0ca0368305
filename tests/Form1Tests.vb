''' <summary>
''' Drives Form1 through its buttons in a shown window, giving each test a fresh temporary folder
''' that serves as HOME, where an ALSA config sends default playback into a raw file so spoken
''' output can be measured by its size. Modal boxes are answered by a timer that polls the open
''' forms while the click that opened them is still blocked. Exported WAV files are checked by
''' header, length and peak sample. Dispose closes the form and deletes the folder.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New Form1
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ' Each test gets a HOME whose ALSA default device records what is played to folder/played.raw.
    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The file plugin records into played.raw and discards the audio through the null device;
        ' truncate false makes later plays append instead of overwriting.
        File.WriteAllText(Path.Combine(folder, ".asoundrc"),
            "pcm.!default { type plug; slave.pcm ""rec"" }" & vbLf &
            "pcm.rec { type file; slave.pcm ""null""; file """ & Path.Combine(folder, "played.raw") & """; format ""raw""; truncate false }" & vbLf)
        ' HOME is set before any speech starts, so the espeak-ng processes started later inherit
        ' it and ALSA reads this folder's .asoundrc.
        Environment.SetEnvironmentVariable("HOME", folder)
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(folder, True)
    End Sub

    ' Clicks button and answers the box or dialog that it opens: answer acts on it, then its
    ' AcceptButton is clicked. Returns that box's caption, or Nothing when none opened.
    Private Function ClickAnswering(ByVal button As Button, Optional ByVal answer As Action(Of Form) = Nothing) As String
        Dim caption As String = Nothing
        Dim timer As New Timer With {.Interval = 200}
        ' Ticks still fire while PerformClick is blocked, because the modal box runs its own
        ' message loop; if no box opens, PerformClick returns and caption stays Nothing.
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms
                                       If box IsNot form Then
                                           ' The timer is stopped first so that a later tick can't
                                           ' answer the same box twice while answer runs.
                                           timer.Stop()
                                           caption = box.Text
                                           If answer IsNot Nothing Then answer(box)
                                           box.AcceptButton.PerformClick()
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
        Return caption
    End Function

    ' Waits until what the default device records stops growing, and returns its size.
    Private Function PlayedBytes() As Long
        Dim size, before As Long
        ' This waits at most about 30 seconds; for sizes 0, 5000, 12000, 12000 it stops at the
        ' fourth check, and size > 0 keeps a play that hasn't started yet from ending the wait at
        ' 0 = 0.
        For attempt = 1 To 30
            Threading.Thread.Sleep(1000)
            before = size
            size = Directory.GetFiles(folder, "played.raw*").Sum(Function(f) New FileInfo(f).Length)
            If size > 0 AndAlso size = before Then Exit For
        Next
        Return size
    End Function

    ' Exports the text at the given bar positions and returns the WAV file's bytes.
    Private Function Exported(ByVal volume As Integer, ByVal speed As Integer) As Byte()
        form.trkbVolume.Value = volume
        form.trkbVelocidade.Value = speed
        form.txtExportar.Text = Path.Combine(folder, "fala.wav")
        Assert.Equal("Sucesso", ClickAnswering(form.btnExportar))
        Return File.ReadAllBytes(form.txtExportar.Text)
    End Function

    <Fact>
    Public Sub StartOpensForm1WithItsLoadDefaults()
        ' The timer fires once Run has shown the main form; closing that form ends Run, so the bar
        ' values are read before it closes.
        Dim program As New sintetizandoVoz_Speech.My.MyApplication
        Dim timer As New Timer With {.Interval = 200}
        Dim started As Form1 = Nothing
        Dim bars As String = Nothing
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   started = TryCast(program.ApplicationContext.MainForm, Form1)
                                   bars = started.trkbVolume.Value & " " & started.trkbVelocidade.Value
                                   started.Close()
                               End Sub
        timer.Start()
        program.Run(New String() {})
        Assert.Equal("70 0", bars)
    End Sub

    <Fact>
    Public Sub FalarPlaysTheTextOnTheDefaultDevice()
        form.btnFalar.PerformClick()
        Assert.True(PlayedBytes() > 10000)
    End Sub

    <Fact>
    Public Sub FalarWithoutTextShowsItsMessageAndPlaysNothing()
        form.txtTexto.Text = String.Empty
        Assert.NotNull(ClickAnswering(form.btnFalar))
        ' The pause gives a wrongly started playback time to create played.raw.
        Threading.Thread.Sleep(2000)
        Assert.Empty(Directory.GetFiles(folder, "played.raw*"))
    End Sub

    <Fact>
    Public Sub EncerrarClosesTheForm()
        form.btnSair.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ProcurarPutsTheAcceptedNameInTheFileBox()
        form.txtExportar.Text = Path.Combine(folder, "a.wav")
        ' The answer replaces "a.wav" in the dialog's file-name combo box with "b.wav", so the
        ' accepted path stays in the same folder.
        ClickAnswering(form.btnProcurar, Sub(dialog) dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "a.wav").Text = "b.wav")
        Assert.Equal(Path.Combine(folder, "b.wav"), form.txtExportar.Text)
    End Sub

    <Fact>
    Public Sub ExportarWritesTheSpokenTextToTheWaveFile()
        Dim wave As Byte() = Exported(70, 0)
        Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(wave, 0, 4))
        Assert.Equal("WAVE", Text.Encoding.ASCII.GetString(wave, 8, 4))
        Assert.True(wave.Length > 10000)
    End Sub

    <Fact>
    Public Sub ExportarReportsAMissingOrUnwritableFile()
        form.txtExportar.Text = String.Empty
        Assert.Equal("Arquvo não definido", ClickAnswering(form.btnExportar))
        form.txtExportar.Text = Path.Combine(folder, "missing", "fala.wav")
        ' The subfolder doesn't exist, so the file can't be created there.
        Assert.Equal("Erro", ClickAnswering(form.btnExportar))
    End Sub

    <Fact>
    Public Sub FalarAfterExportarPlaysOnTheDefaultDeviceAgain()
        Exported(70, 0)
        form.btnFalar.PerformClick()
        Assert.True(PlayedBytes() > 10000)
    End Sub

    <Fact>
    Public Sub LowerVolumeBarExportsQuieterSamples()
        ' Samples are 16-bit values after the 44-byte header, so a 1044-byte file has 500 of them;
        ' CInt comes before Math.Abs because Math.Abs of Int16.MinValue overflows.
        Dim peak = Function(wave As Byte()) Enumerable.Range(0, (wave.Length - 44) \ 2).Max(Function(i) Math.Abs(CInt(BitConverter.ToInt16(wave, 44 + 2 * i))))
        Assert.True(peak(Exported(10, 0)) < peak(Exported(100, 0)))
    End Sub

    <Fact>
    Public Sub VelocidadeBarAtItsLeftEndExportsSlowerSpeechThanAtItsRightEnd()
        ' Slower speech takes more samples, so the left end of the bar gives the longer file.
        Assert.True(Exported(70, -10).Length > Exported(70, 10).Length)
    End Sub
End Class
