Imports System.Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports Utility.BaiduAi

''' <summary>
''' Each test opens a fresh form, adds lines through AddLine, and checks the rows shown, the MD_TTS
''' kept in the nodes, and the editors.
''' </summary>
Public Class ListTests

    ''' <summary>Each row as its two visible cells, "voice|text", as the list shows them.</summary>
    Private Shared Function Rows(form As Form) As String()
        ' Reads the first two sub-items of each item, so voice index 1 with the text 第一行 reads as
        ' 普通男声|第一行.
        Return Find(Of TreeList)(form, "DataTree").Items.Cast(Of ListViewItem)().Select(Function(row) $"{row.SubItems(0).Text}|{row.SubItems(1).Text}").ToArray()
    End Function

    ''' <summary>Focuses a row as a click on it does.</summary>
    Private Shared Sub Focus(form As Form, index As Integer)
        ' Selecting the item stands in for the user's click that focuses a row.
        Find(Of TreeList)(form, "DataTree").Items(index).Selected = True
    End Sub

    <Fact>
    Public Sub AddAppendsARowAndResetsTextAndVoice()
        Using form = OpenForm()
            AddLine(form, 1, "第一行")
            AddLine(form, 3, "第二行")
            Assert.Equal({"普通男声|第一行", "情感合成-度丫丫|第二行"}, Rows(form))
            ' Voice index 3 gives per 4, and an untouched form leaves aue at 3, speed, pitch and
            ' volume at 5, and the timeout at 120000.
            Dim tts As MD_TTS = Find(Of TreeList)(form, "DataTree").Nodes.Last().GetValue(0)
            Assert.Equal({4, 3, 5, 5, 5, 120000}, {tts.per, tts.aue, tts.spd, tts.pit, tts.vol, tts.Timeout})
            ' Adding a line empties the text and puts the voice back to index 0, so each AddLine
            ' must set its voice again.
            Assert.Equal("", Find(Of MemoEdit)(form, "TxtBox").Text)
            Assert.Equal(0, Find(Of ImageComboBoxEdit)(form, "perBox").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub FocusingARowLoadsItIntoTheEditors()
        Using form = OpenForm()
            AddLine(form, 2, "第一行", 8)
            Find(Of ImageComboBoxEdit)(form, "aueBox").EditValue = 6
            AddLine(form, 1, "第二行", 2)
            ' Row 0 was added before aueBox became 6, so focusing it must bring back that row's
            ' own mp3 format and speed 8.
            Focus(form, 0)
            Assert.Equal("第一行", Find(Of MemoEdit)(form, "TxtBox").Text)
            Assert.Equal("情感合成-度逍遥", Find(Of ImageComboBoxEdit)(form, "perBox").Text)
            Assert.Equal("mp3格式", Find(Of ImageComboBoxEdit)(form, "aueBox").Text)
            Assert.Equal(8, Find(Of TrackBarControl)(form, "spdBox").Value)
        End Using
    End Sub

    <Fact>
    Public Sub ModifyWritesTheEditorsIntoTheFocusedRow()
        Using form = OpenForm()
            AddLine(form, 0, "第一行")
            AddLine(form, 0, "第二行")
            Focus(form, 1)
            Find(Of MemoEdit)(form, "TxtBox").Text = "改过的"
            Find(Of ImageComboBoxEdit)(form, "perBox").SelectedIndex = 1
            Find(Of TrackBarControl)(form, "volBox").Value = 12
            Assert.Equal({"修改成功！"}, Press(form, "DoModifyBtn"))
            Assert.Equal({"普通女声|第一行", "普通男声|改过的"}, Rows(form))
            Dim tts As MD_TTS = Find(Of TreeList)(form, "DataTree").Nodes.Last().GetValue(0)
            ' Voice index 1 is stored as per 1, while the first row keeps 普通女声.
            Assert.Equal({"改过的", "1", "12"}, {tts.Txt, CStr(tts.per), CStr(tts.vol)})
        End Using
    End Sub

    <Fact>
    Public Sub DeleteKeyRemovesOnlyTheFocusedRow()
        Using form = OpenForm()
            AddLine(form, 0, "一")
            AddLine(form, 0, "二")
            AddLine(form, 0, "三")
            Focus(form, 1)
            ' Raise calls the protected OnKeyDown by reflection, so the form's key handler runs as
            ' it would for a real Delete press with row 1 focused.
            Raise(Find(Of TreeList)(form, "DataTree"), "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal({"普通女声|一", "普通女声|三"}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheListAndResetsTheEditors()
        Using form = OpenForm()
            AddLine(form, 1, "一", 9)
            Find(Of ImageComboBoxEdit)(form, "aueBox").SelectedIndex = 2
            Find(Of ButtonEdit)(form, "SaveFileNameBox").Text = "name"
            Find(Of MemoEdit)(form, "TxtBox").Text = "text"
            Press(form, "DoClearBtn")
            Assert.Empty(Rows(form))
            Assert.Equal({"", "", "普通女声", "mp3格式"}, {"TxtBox", "SaveFileNameBox", "perBox", "aueBox"}.Select(Function(name) form.Controls.Find(name, True)(0).Text))
            Assert.Equal({5, 5, 5}, {"spdBox", "pitBox", "volBox"}.Select(Function(name) Find(Of TrackBarControl)(form, name).Value))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheRowsAndImportReadsThemBack()
        ' A fresh name keeps this export apart from the other files in the shared ExportFolder.
        Dim name = Guid.NewGuid().ToString("N")
        Dim exported = Path.Combine(ExportFolder, name & ".Txt")
        Using form = OpenForm()
            AddLine(form, 2, "第一行")
            AddLine(form, 0, "第二行")
            Find(Of ButtonEdit)(form, "SaveFileNameBox").Text = name
            Assert.Equal({"导出成功！"}, Press(form, "DoExportBtn"))
            Assert.Equal({"发音人|发音文本", "情感合成-度逍遥|第一行", "普通女声|第二行"}, File.ReadAllLines(exported, Encoding.UTF8))
            Press(form, "DoClearBtn")
            ' The exported path answers the open-file dialog, and a good import shows no message
            ' box; the save name then becomes the file's name without its extension.
            Assert.Empty(Press(form, "DoImportBtn", exported))
            Assert.Equal({"情感合成-度逍遥|第一行", "普通女声|第二行"}, Rows(form))
            Assert.Equal(name, Find(Of ButtonEdit)(form, "SaveFileNameBox").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ImportTakesSeveralFilesSkipsBrokenLinesAndKeepsTheVoiceForUnknownNames()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        ' Traced: each file's first line is dropped as a header, 乙's unknown voice keeps the
        ' previous row's 普通男声, and |丙 and 普通女声| each lack a field and are skipped.
        File.WriteAllLines(Path.Combine(folder, "first.txt"), {"发音人|发音文本", "普通男声|甲", "无名氏|乙", "|丙", "普通女声|"})
        ' This first line looks like data but is dropped as the header, which leaves only 丁.
        File.WriteAllLines(Path.Combine(folder, "second.txt"), {"普通男声|不是数据", "情感合成-度丫丫|丁"})
        Using form = OpenForm()
            ' Both files go into the dialog's name box as one string of quoted paths, and the save
            ' name comes from the last one.
            Press(form, "DoImportBtn", $"""{folder}/first.txt"" ""{folder}/second.txt""")
            Assert.Equal({"普通男声|甲", "普通男声|乙", "情感合成-度丫丫|丁"}, Rows(form))
            Assert.Equal("second", Find(Of ButtonEdit)(form, "SaveFileNameBox").Text)
        End Using
    End Sub
End Class
