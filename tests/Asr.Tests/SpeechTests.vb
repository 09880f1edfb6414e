Imports DevExpress.XtraEditors

Public Class SpeechTests
    ''' <summary>
    ''' Raw 16 kHz, signed 16-bit mono speech, as the sox call below reads it; these tests need this
    ''' file to be present.
    ''' </summary>
    Private Const GoForward = "/usr/share/pocketsphinx/test/data/goforward.raw"

    <Fact>
    Public Sub ChoosingAFileFillsItsPathAndFormat()
        ' The format box should show the extension without its dot and in its own case, here PCM.
        Dim audio = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".PCM")
        File.Copy(GoForward, audio)
        Using form = OpenForm()
            Dim pathBox = Find(Of ButtonEdit)(form, "FilePathBox")
            ' The stub ButtonEdit draws its editor buttons as child Buttons, so the one captioned
            ' 选择文件 is clicked and the dialog is answered with the copy.
            Answering(Sub() pathBox.Controls.OfType(Of Button)().Single(Function(button) button.Text = "选择文件").PerformClick(), audio)
            Assert.Equal(audio, pathBox.Text)
            Assert.Equal("PCM", Find(Of ButtonEdit)(form, "FormatBox").Text)
            Assert.True(Directory.Exists(Path.Combine(ProgramFolder, "Import")))
        End Using
    End Sub

    <Fact>
    Public Sub RecognitionShowsTheTextOrTheServicesError()
        Dim wav = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".wav")
        ' sox wraps the raw samples in a WAV header, and WaitForExit lets it finish writing before
        ' the form reads the file.
        Process.Start("sox", $"-t raw -r 16000 -e signed -b 16 -c 1 ""{GoForward}"" ""{wav}""").WaitForExit()
        Using form = OpenForm()
            Find(Of ButtonEdit)(form, "FilePathBox").Text = wav
            Find(Of ButtonEdit)(form, "FormatBox").Text = "wav"
            Press(form, "DoAsrBtn")
            Assert.Equal("go forward ten meters", Find(Of MemoEdit)(form, "TextBox").Text)
            ' The raw file now goes out while the format box still says wav, and the service's
            ' error shows as its code and message joined by a full-width colon.
            Find(Of ButtonEdit)(form, "FilePathBox").Text = GoForward
            Press(form, "DoAsrBtn")
            Assert.Equal("3301：speech quality error.", Find(Of MemoEdit)(form, "TextBox").Text)
        End Using
    End Sub

    <Fact>
    Public Sub SimpleSynthesisWritesRealAudioThatPlaysAndStops()
        Dim name = Guid.NewGuid().ToString("N")
        Using form = OpenForm()
            Dim play = Find(Of PictureEdit)(form, "DoPlayBtn")
            Assert.Equal({"语音合成数据不能为空！"}, Raise(play, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            Find(Of MemoEdit)(form, "TxtBox").Text = "你好，世界"
            Find(Of ButtonEdit)(form, "SaveFileNameBox").Text = name
            Assert.Equal({"合成成功！"}, Press(form, "DoTtsBtn"))
            Dim audio = Path.Combine(ExportFolder, name & ".MP3")
            ' A length of more than half a second, as read by soxi, shows that the file holds
            ' decodable audio.
            Assert.True(Seconds(audio) > 0.5)
            Dim output = Printed(Sub()
                                     Raise(play, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                                     Raise(play, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                                 End Sub)
            Assert.Matches($"WMPlayer: playing .*{name}\.MP3 \({New FileInfo(audio).Length} bytes\)\s+WMPlayer: stopped", output)
        End Using
    End Sub

    <Fact>
    Public Sub OneByOneGivesAFileALineAndAllInOneJoinsThem()
        Dim name = Guid.NewGuid().ToString("N")
        Using form = OpenForm()
            AddLine(form, 0, "一")
            AddLine(form, 0, "二二")
            AddLine(form, 0, "三三三")
            Find(Of ButtonEdit)(form, "SaveFileNameBox").Text = name
            Assert.Equal({"合成成功！"}, Press(form, "DoAdvTtsByOneBtn"))
            ' One-by-one synthesis writes one name_*.MP3 file per row, and sorting the paths gives
            ' a stable order for the checks.
            Dim lines = Directory.GetFiles(ExportFolder, name & "_*.MP3").OrderBy(Function(file) file).ToList()
            Assert.Equal(3, lines.Count)
            Assert.All(lines, Sub(line) Assert.True(Seconds(line) > 0.2))
            Assert.Equal({"合成成功！"}, Press(form, "DoAdvTtsBtn"))
            Dim joined = Path.Combine(ExportFolder, name & ".MP3")
            ' The joined MP3 is the parts back to back: its size is exactly their sum, and its
            ' length is within 0.05 s of their summed lengths.
            Assert.Equal(lines.Sum(Function(line) New FileInfo(line).Length), New FileInfo(joined).Length)
            Assert.Equal(lines.Sum(Function(line) Seconds(line)), Seconds(joined), 0.05)
            Press(form, "DoClearBtn")
            ' One empty line fails the whole one-by-one run with the configuration message.
            AddLine(form, 0, "")
            AddLine(form, 0, "四")
            Find(Of ButtonEdit)(form, "SaveFileNameBox").Text = name
            Assert.Equal({"合成失败！请检查配置文件是否配置正确！"}, Press(form, "DoAdvTtsByOneBtn"))
        End Using
    End Sub

    <Fact>
    Public Sub AllInOneWavHasOneHeaderCoveringEveryLine()
        Dim name = Guid.NewGuid().ToString("N")
        Using form = OpenForm()
            Find(Of ImageComboBoxEdit)(form, "aueBox").EditValue = 6
            AddLine(form, 0, "一")
            AddLine(form, 0, "二二")
            Find(Of ButtonEdit)(form, "SaveFileNameBox").Text = name
            Press(form, "DoAdvTtsByOneBtn")
            Press(form, "DoAdvTtsBtn")
            Dim lines = Directory.GetFiles(ExportFolder, name & "_*.WAV")
            Dim wav = File.ReadAllBytes(Path.Combine(ExportFolder, name & ".WAV"))
            ' The joined WAV keeps one 44-byte header plus each part's data: parts of 1044 and
            ' 2044 bytes give 44 + 1000 + 2000 = 3044.
            Assert.Equal(44 + lines.Sum(Function(line) New FileInfo(line).Length - 44), wav.Length)
            ' The RIFF size at byte 4 counts all but the first 8 bytes, and the data size at byte
            ' 40 counts everything after the header.
            Assert.Equal(wav.Length - 8, BitConverter.ToInt32(wav, 4))
            Assert.Equal(wav.Length - 44, BitConverter.ToInt32(wav, 40))
            ' Here 2 is a number of decimal places, so the durations must agree when rounded to
            ' hundredths.
            Assert.Equal(lines.Sum(Function(line) Seconds(line)), Seconds(Path.Combine(ExportFolder, name & ".WAV")), 2)
        End Using
    End Sub

    <Fact>
    Public Sub MissingNameOrLinesAreReportedAndNothingIsSent()
        Using form = OpenForm()
            ' Each action checks the save name first, so all four show the same message.
            For Each button In {"DoTtsBtn", "DoAdvTtsBtn", "DoAdvTtsByOneBtn", "DoExportBtn"}
                Assert.Equal({"输出文件名不能为空！"}, Press(form, button))
            Next
            Find(Of ButtonEdit)(form, "SaveFileNameBox").Text = "empty"
            Assert.Equal({"合成明细不能为空！"}, Press(form, "DoAdvTtsBtn"))
            Assert.Equal({"合成明细不能为空！"}, Press(form, "DoAdvTtsByOneBtn"))
            Assert.Equal({"合成明细为空不能导出！"}, Press(form, "DoExportBtn"))
            Assert.False(Directory.EnumerateFiles(ExportFolder, "empty*").Any())
        End Using
    End Sub

    <Fact>
    Public Sub AWrongSecretKeyFailsSynthesisAndShowsTheTokenError()
        Dim name = Guid.NewGuid().ToString("N")
        Using form = OpenForm("wrong")
            Find(Of MemoEdit)(form, "TxtBox").Text = "你好"
            Find(Of ButtonEdit)(form, "SaveFileNameBox").Text = name
            Assert.Equal({"合成失败！请检查配置文件是否配置正确！"}, Press(form, "DoTtsBtn"))
            AddLine(form, 0, "你好")
            Assert.Equal({"合成失败！请检查配置文件是否配置正确！"}, Press(form, "DoAdvTtsBtn"))
            Assert.False(Directory.EnumerateFiles(ExportFolder, name & "*").Any())
            Find(Of ButtonEdit)(form, "FilePathBox").Text = GoForward
            Find(Of ButtonEdit)(form, "FormatBox").Text = "PCM"
            Press(form, "DoAsrBtn")
            Assert.Equal("invalid_client：unknown client id or secret", Find(Of MemoEdit)(form, "TextBox").Text)
        End Using
    End Sub
End Class
