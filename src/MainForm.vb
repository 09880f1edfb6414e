' Provides a window for speech recognition and text-to-speech through the UAI wrapper. Settings
' loaded once in the constructor supply the credentials from which each button handler builds a
' fresh UAI.IM_BaiduAiPlat client. A DevExpress tree list serves as a queue of synthesis items.
' Each root node stores a UAI.MD_TTS in column 0, with its voice label and text in columns 1 and
' 2, and the batch, export, modify and delete handlers all rely on that layout. Audio and text
' outputs go to an export folder under the application path, and imports start from an Import
' folder there.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports UF = Utility.FileSystem
Imports UX = Utility.XmlView
Imports UD = Utility.Delegate
Imports ULog = Utility.Log
Imports UPath = Utility.Path
Imports UAI = Utility.BaiduAi

Public Class MainForm

    Private asrInfo As UAI.MD_ASR
    ''' <summary>
    ''' Only the simple synthesis handler assigns this field, and the play button reads its
    ''' SaveFileName, so playback has nothing to play until that handler has run once.
    ''' </summary>
    Private tts As UAI.MD_TTS
    ''' <summary>
    ''' Every handler reads app_id, app_key and secret_key from this, so it must be loaded before
    ''' any button is used.
    ''' </summary>
    Private Ai As UAI.MD_BaiduAiPlat
    ''' <summary>
    ''' Shared by the two batch handlers, each of which rebuilds it from scratch before use; the
    ''' export handler declares its own local of the same name.
    ''' </summary>
    Private SaveFileName As String
    ''' <summary>
    ''' Left as Nothing so SetTree appends every item as a root node, which the loops over
    ''' DataTree.Nodes rely on because they visit only the top level.
    ''' </summary>
    Private parentForRootNodes As TreeListNode = Nothing

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Ai = UAI.IM_BaiduAiPlat.LoadApp("BaiduAiPlat")
        Me.FilePathBox.Select()

    End Sub

    Private Sub DoAsrBtn_Click(sender As Object, e As EventArgs) Handles DoAsrBtn.Click

        Dim Baidu As New UAI.IM_BaiduAiPlat(Ai.app_id, Ai.app_key, Ai.secret_key)
        asrInfo = New UAI.MD_ASR
        asrInfo.filePath = FilePathBox.Text
        asrInfo.format = FormatBox.Text
        asrInfo.dev_pid = dev_pidBox.EditValue
        ' The timeout box holds seconds while the request takes milliseconds, so 30 becomes 30000.
        asrInfo.Timeout = CInt(TimeOutBox.EditValue) * 1000
        ' The wrapper's returned text replaces the contents of the result box.
        TextBox.Text = Baidu.DoAsr(asrInfo)

    End Sub

    Private Sub DoTtsBtn_Click(sender As Object, e As EventArgs) Handles DoTtsBtn.Click

        If SaveFileNameBox.Text = String.Empty Then
            ULog.IM_Log.Showlog("输出文件名不能为空！", ULog.MsgType.Information)
            Exit Sub
        End If

        Dim Baidu As New UAI.IM_BaiduAiPlat(Ai.app_id, Ai.app_key, Ai.secret_key)

        tts = New UAI.MD_TTS
        tts.Txt = TxtBox.Text
        ' per carries the voice value, while perStr carries its display label, which the tree
        ' shows and the import mapping matches on.
        tts.per = perBox.EditValue
        tts.perStr = perBox.Text
        tts.Timeout = CInt(TimeOutBox.EditValue) * 1000
        tts.spd = spdBox.EditValue
        tts.pit = pitBox.EditValue
        tts.vol = volBox.EditValue
        tts.aue = aueBox.EditValue

        ' Builds the output folder path and creates the folder if it is missing, then appends the
        ' user's name and an extension chosen from aue.
        tts.SaveFileName = $"{UPath.IM_AppPath.GetPath}\Export\BaiDuAi\TtsOutPut\"
        UPath.IM_AppPath.IsExistAndCreate(tts.SaveFileName)
        tts.SaveFileName &= SaveFileNameBox.Text
        ' The aue value picks the extension: 3 gives .MP3, 4 and 5 give .PCM, 6 gives .WAV, and
        ' anything else gives .MP3. For example, the name demo with aue 6 yields
        ' ...\TtsOutPut\demo.WAV.
        Select Case tts.aue
            Case 3
                tts.SaveFileName &= ".MP3"
            Case 4
                tts.SaveFileName &= ".PCM"
            Case 5
                tts.SaveFileName &= ".PCM"
            Case 6
                tts.SaveFileName &= ".WAV"
            Case Else
                tts.SaveFileName &= ".MP3"
        End Select

        ' The outcome is reported only by a message; the file path stays in tts for the play
        ' button.
        If Baidu.DoTts(tts) = True Then
            ULog.IM_Log.Showlog("合成成功！", ULog.MsgType.Information)
        Else
            ULog.IM_Log.Showlog("合成失败！请检查配置文件是否配置正确！", ULog.MsgType.Information)
        End If

    End Sub

    ''' <summary>
    ''' 设置树表的值
    ''' </summary>
    ''' <param name="AdvTts">语音合成信息</param>
    Private Sub SetTree(AdvTts As UAI.MD_TTS)

        ' Begin/EndUnboundLoad batch the tree update. Cells follow the layout used everywhere
        ' else: the request object, the voice label, then the text.
        DataTree.BeginUnboundLoad()
        DataTree.AppendNode(New Object() {AdvTts, AdvTts.perStr, AdvTts.Txt}, parentForRootNodes)
        DataTree.EndUnboundLoad()
        DataTree.ExpandAll()
        DataTree.Select()

    End Sub

    Private Sub FilePathBox_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles FilePathBox.ButtonClick

        ' Dispatches on the caption of the pressed editor button; any other caption does nothing.
        Select Case e.Button.Caption

            Case "选择文件" '打开文件对话框
                Dim ofd As New OpenFileDialog()
                '常用格式 音频格式：pcm（不压缩）、wav（不压缩，pcm编码）、amr（压缩格式）、x-flac

                ofd.Filter = "WAV文件|*.WAV|PCM文件|*.PCM|AMR|*.AMR"
                ofd.FilterIndex = 0
                ofd.Multiselect = False
                ofd.CheckFileExists = True '文件不存在则提示警告
                ofd.InitialDirectory = $"{UPath.IM_AppPath.GetPath}\Import"
                ofd.Title = "请选择要识别的音频文件"
                UPath.IM_AppPath.IsExistAndCreate(ofd.InitialDirectory)

                If ofd.ShowDialog() = DialogResult.OK Then
                    FilePathBox.Text = ofd.FileName
                    ' The extension without its dot becomes the format, so rec.WAV gives WAV.
                    FormatBox.Text = New FileInfo(ofd.FileName).Extension.Replace(".", "")
                End If

        End Select

    End Sub

    Private Sub DoAddParamBtn_Click(sender As Object, e As EventArgs) Handles DoAddParamBtn.Click

        ' Builds a new item from the current editor values and queues it in the tree; nothing is
        ' synthesized here.
        Dim tts As New UAI.MD_TTS
        tts.Txt = TxtBox.Text
        tts.per = perBox.EditValue
        tts.perStr = perBox.Text
        tts.Timeout = CInt(TimeOutBox.EditValue) * 1000
        tts.spd = spdBox.EditValue
        tts.pit = pitBox.EditValue
        tts.vol = volBox.EditValue
        tts.aue = aueBox.EditValue

        SetTree(tts)
        ' Clears the text and resets the voice to the first entry for the next item, while speed,
        ' pitch, volume and format keep their current settings.
        TxtBox.Text = String.Empty
        perBox.SelectedIndex = 0

    End Sub

    Private Sub DoAdvTtsBtn_Click(sender As Object, e As EventArgs) Handles DoAdvTtsBtn.Click

        If SaveFileNameBox.Text = String.Empty Then
            ULog.IM_Log.Showlog("输出文件名不能为空！", ULog.MsgType.Information)
            Exit Sub
        End If

        ' Only root nodes are counted, which matches SetTree appending every item at root level.
        If Not (DataTree.Nodes.Count > 0) Then
            ULog.IM_Log.Showlog("合成明细不能为空！", ULog.MsgType.Information)
            Exit Sub
        End If

        Dim Baidu As New UAI.IM_BaiduAiPlat(Ai.app_id, Ai.app_key, Ai.secret_key)
        Dim TtsList As New List(Of UAI.MD_TTS)

        ' Collects the stored request objects from column 0 in tree order; the whole list produces
        ' a single output file.
        For Each item As TreeListNode In DataTree.Nodes
            Dim tts As UAI.MD_TTS = item.GetValue(0)
            TtsList.Add(tts)
        Next

        SaveFileName = $"{UPath.IM_AppPath.GetPath}\Export\BaiDuAi\TtsOutPut\"
        UPath.IM_AppPath.IsExistAndCreate(SaveFileName)
        SaveFileName &= SaveFileNameBox.Text
        ' The extension comes from the format box at click time rather than from each item's own
        ' aue, using the same 3/4/5/6 mapping.
        Select Case CInt(aueBox.EditValue)
            Case 3
                SaveFileName &= ".MP3"
            Case 4
                SaveFileName &= ".PCM"
            Case 5
                SaveFileName &= ".PCM"
            Case 6
                SaveFileName &= ".WAV"
            Case Else
                SaveFileName &= ".MP3"
        End Select

        If Baidu.DoAdvTts(TtsList, SaveFileName) = True Then
            ULog.IM_Log.Showlog("合成成功！", ULog.MsgType.Information)
        Else
            ULog.IM_Log.Showlog("合成失败！请检查配置文件是否配置正确！", ULog.MsgType.Information)
        End If

    End Sub

    Private Sub DoAdvTtsByOneBtn_Click(sender As Object, e As EventArgs) Handles DoAdvTtsByOneBtn.Click

        If SaveFileNameBox.Text = String.Empty Then
            ULog.IM_Log.Showlog("输出文件名不能为空！", ULog.MsgType.Information)
            Exit Sub
        End If

        If Not (DataTree.Nodes.Count > 0) Then
            ULog.IM_Log.Showlog("合成明细不能为空！", ULog.MsgType.Information)
            Exit Sub
        End If

        Dim Baidu As New UAI.IM_BaiduAiPlat(Ai.app_id, Ai.app_key, Ai.secret_key)
        Dim isSuccess As Boolean = True

        ' Each queued item is synthesized into its own file, named from the output name, an
        ' underscore and a timestamp string from GetNowDateTimeExStr.
        For Each item As TreeListNode In DataTree.Nodes
            Dim tts As UAI.MD_TTS = item.GetValue(0)

            SaveFileName = $"{UPath.IM_AppPath.GetPath}\Export\BaiDuAi\TtsOutPut\"
            UPath.IM_AppPath.IsExistAndCreate(SaveFileName)
            SaveFileName &= $"{SaveFileNameBox.Text}_{UF.[Date].IM_JsDate.GetNowDateTimeExStr()}"
            Select Case CInt(aueBox.EditValue)
                Case 3
                    SaveFileName &= ".MP3"
                Case 4
                    SaveFileName &= ".PCM"
                Case 5
                    SaveFileName &= ".PCM"
                Case 6
                    SaveFileName &= ".WAV"
                Case Else
                    SaveFileName &= ".MP3"
            End Select

            tts.SaveFileName = SaveFileName

            ' A failure marks the run as failed, but the loop keeps going, so later items are
            ' still attempted and a single message summarizes the result.
            If Not Baidu.DoTts(tts) Then isSuccess = False

        Next

        If isSuccess = True Then
            ULog.IM_Log.Showlog("合成成功！", ULog.MsgType.Information)
        Else
            ULog.IM_Log.Showlog("合成失败！请检查配置文件是否配置正确！", ULog.MsgType.Information)
        End If

    End Sub

    Private Sub DoPlayBtn_MouseClick(sender As Object, e As MouseEventArgs) Handles DoPlayBtn.MouseClick
        ' Plays the form-level tts, which only the simple-synthesis handler sets.
        If tts Is Nothing Then
            ULog.IM_Log.Showlog("语音合成数据不能为空！", ULog.MsgType.Err)
            Exit Sub
        End If
        ' A left click plays the last simple-synthesis file, and a right click stops playback.
        Select Case e.Button
            Case MouseButtons.Left
                UAI.IM_BaiduAiPlat.Play(tts.SaveFileName)
            Case MouseButtons.Right
                UAI.IM_BaiduAiPlat.Stop()
        End Select
    End Sub

    Private Sub DataTree_KeyDown(sender As Object, e As KeyEventArgs) Handles DataTree.KeyDown
        ' Removing the focused node also drops it from later batch, export and modify actions.
        If e.KeyCode = Keys.Delete Then
            Dim fo = DataTree.FocusedNode
            If Not fo Is Nothing Then DataTree.Nodes.Remove(fo)
        End If
    End Sub

    Private Sub DataTree_FocusedNodeChanged(sender As Object, e As FocusedNodeChangedEventArgs) Handles DataTree.FocusedNodeChanged
        Dim fo = DataTree.FocusedNode
        If fo Is Nothing Then Exit Sub
        ' Copies the stored item back into the editors so the modify button can save changes. The
        ' timeout box is not restored from the item.
        Dim ftts As UAI.MD_TTS = fo.GetValue(0)
        TxtBox.Text = ftts.Txt
        perBox.EditValue = ftts.per
        aueBox.EditValue = ftts.aue
        spdBox.Value = ftts.spd
        pitBox.Value = ftts.pit
        volBox.Value = ftts.vol
    End Sub

    Private Sub DoClearBtn_Click(sender As Object, e As EventArgs) Handles DoClearBtn.Click

        ' Empties the queue and resets the editors: first voice and format, a blank name, and 5
        ' for speed, pitch and volume.
        DataTree.Nodes.Clear()
        TxtBox.Text = String.Empty
        perBox.SelectedIndex = 0
        aueBox.SelectedIndex = 0
        SaveFileNameBox.Text = String.Empty
        spdBox.Value = 5
        pitBox.Value = 5
        volBox.Value = 5

    End Sub

    Private Sub DoExportBtn_Click(sender As Object, e As EventArgs) Handles DoExportBtn.Click

        If SaveFileNameBox.Text = String.Empty Then
            ULog.IM_Log.Showlog("输出文件名不能为空！", ULog.MsgType.Information)
            Exit Sub
        End If

        If Not (DataTree.Nodes.Count > 0) Then
            ULog.IM_Log.Showlog("合成明细为空不能导出！", ULog.MsgType.Information)
            Exit Sub
        End If

        Dim SaveFileName As String = $"{UPath.IM_AppPath.GetPath}\Export\BaiDuAi\TtsOutPut\"

        UPath.IM_AppPath.IsExistAndCreate(SaveFileName)
        SaveFileName &= $"{SaveFileNameBox.Text}.Txt"

        ' Writes the cells as text separated by |, in UTF-8, which matches the separator the
        ' import handler splits on.
        Dim Options As TextExportOptions = New TextExportOptions("|", System.Text.Encoding.UTF8, TextExportMode.Text)
        DataTree.ExportToText(SaveFileName, Options)

        ULog.IM_Log.Showlog("导出成功！", ULog.MsgType.Information)

    End Sub

    Private Sub DoImportBtn_Click(sender As Object, e As EventArgs) Handles DoImportBtn.Click

        Dim ofd As New OpenFileDialog()
        ofd.Filter = "文本文件|*.TXT"
        ofd.FilterIndex = 0
        ' Several files may be picked; each one adds its lines to the queue, and the last one also
        ' sets the output name.
        ofd.Multiselect = True
        ofd.CheckFileExists = True '文件不存在则提示警告
        ofd.InitialDirectory = $"{UPath.IM_AppPath.GetPath}\Import"
        ofd.Title = "请选择要导入的文件"
        UPath.IM_AppPath.IsExistAndCreate(ofd.InitialDirectory)

        If ofd.ShowDialog() = DialogResult.OK Then
            For Each filePath In ofd.FileNames
                '处理文本
                Dim FileText As String() = File.ReadAllLines(filePath)
                ' Starts at index 1, so the first line of each file is skipped. For example, the
                ' line 普通男声|hello selects voice index 1 and queues the text hello.
                For i = 1 To FileText.Count - 1
                    Dim TextByLine = FileText(i).Split(New String() {"|"}, StringSplitOptions.RemoveEmptyEntries)
                    ' Empty fields are dropped by the split, so a line is used only when it has
                    ' exactly two non-empty fields: a voice label and the text.
                    If Not TextByLine.Length = 2 Then Continue For
                    ' A known label chooses the voice index; an unknown label leaves the previous
                    ' voice selected.
                    Select Case TextByLine(0)
                        Case "普通女声"
                            perBox.SelectedIndex = 0
                        Case "普通男声"
                            perBox.SelectedIndex = 1
                        Case "情感合成-度逍遥"
                            perBox.SelectedIndex = 2
                        Case "情感合成-度丫丫"
                            perBox.SelectedIndex = 3
                    End Select
                    TxtBox.Text = TextByLine(1)
                    ' The line is skipped only when no voice is selected; speed, pitch, volume,
                    ' format and timeout come from the current editors.
                    If perBox.Text = String.Empty Then Continue For
                    Dim tts As New UAI.MD_TTS
                    tts.Txt = TxtBox.Text
                    tts.per = perBox.EditValue
                    tts.perStr = perBox.Text
                    tts.Timeout = CInt(TimeOutBox.EditValue) * 1000
                    tts.spd = spdBox.EditValue
                    tts.pit = pitBox.EditValue
                    tts.vol = volBox.EditValue
                    tts.aue = aueBox.EditValue
                    SetTree(tts)
                Next
                Dim fi As New FileInfo(filePath)
                ' The file name without its extension becomes the output name, so script.txt gives
                ' script.
                SaveFileNameBox.Text = fi.Name.Replace(fi.Extension, "")
            Next
        End If

    End Sub

    Private Sub DoModifyBtn_Click(sender As Object, e As EventArgs) Handles DoModifyBtn.Click
        Dim fo = DataTree.FocusedNode
        If fo Is Nothing Then Exit Sub
        ' Edits the focused item in place from the editors, including the current timeout, then
        ' writes back the label and text cells so the row display matches.
        Dim tts As UAI.MD_TTS = fo.GetValue(0)
        tts.Txt = TxtBox.Text
        tts.per = perBox.EditValue
        tts.perStr = perBox.Text
        tts.Timeout = CInt(TimeOutBox.EditValue) * 1000
        tts.spd = spdBox.EditValue
        tts.pit = pitBox.EditValue
        tts.vol = volBox.EditValue
        tts.aue = aueBox.EditValue
        DataTree.FocusedNode.SetValue(0, tts)
        DataTree.FocusedNode.SetValue(1, tts.perStr)
        DataTree.FocusedNode.SetValue(2, tts.Txt)
        ULog.IM_Log.Showlog("修改成功！", ULog.MsgType.Information)
    End Sub

    Private Sub DoRegisterUserBtn_Click(sender As Object, e As EventArgs) Handles DoRegisterUserBtn.Click
        ' Opens the platform's registration site with the system's default handler.
        Process.Start("http://ai.baidu.com/")
    End Sub
End Class
