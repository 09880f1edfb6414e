Imports DevExpress.XtraEditors

Public Class StartTests
    <Fact>
    Public Sub StartShowsTheThreeStepsWithTheDesignerDefaults()
        ' Using disposes each test's form when the test ends, even after a failed assertion.
        Using form = OpenForm()
            Assert.Equal("语音识别合成助手", form.Text)
            ' Captions are compared in order, so the group names and the expected captions must
            ' stay aligned by position.
            Assert.Equal({"Step1：语音识别", "Step2：合成", "Step3：高级合成"}, {"StepGroup3", "StepGroup4", "GroupControl1"}.Select(Function(name) Find(Of GroupControl)(form, name).Text))
            Assert.Equal("普通女声", Find(Of ImageComboBoxEdit)(form, "perBox").Text)
            Assert.Equal("mp3格式", Find(Of ImageComboBoxEdit)(form, "aueBox").Text)
            Assert.Equal(1536, Find(Of ImageComboBoxEdit)(form, "dev_pidBox").EditValue)
            ' The last expected value, 120, belongs to TimeOutBox; the three 5s belong to spdBox,
            ' pitBox and volBox.
            Assert.Equal({5, 5, 5, 120}, {"spdBox", "pitBox", "volBox", "TimeOutBox"}.Select(Function(name) Find(Of TrackBarControl)(form, name).Value))
            Assert.Equal(2048, Find(Of MemoEdit)(form, "TxtBox").Properties.MaxLength)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterOpensBaidusSiteInTheBrowser()
        Using form = OpenForm()
            ' Trim drops surrounding whitespace, such as a trailing line break, before the match.
            Assert.Equal("Browser: opening http://ai.baidu.com/", Printed(Sub() Press(form, "DoRegisterUserBtn")).Trim())
        End Using
    End Sub
End Class
