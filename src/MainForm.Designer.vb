<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer = Nothing

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.StepGroup2 = New DevExpress.XtraEditors.GroupControl()
        Me.TextBox = New DevExpress.XtraEditors.MemoEdit()
        Me.StepGroup3 = New DevExpress.XtraEditors.GroupControl()
        Me.DoRegisterUserBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.DoAsrBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.TimeOutBox = New DevExpress.XtraEditors.TrackBarControl()
        Me.rateBox = New DevExpress.XtraEditors.TrackBarControl()
        Me.FormatLbl = New DevExpress.XtraEditors.LabelControl()
        Me.FormatBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.dev_pidLbl = New DevExpress.XtraEditors.LabelControl()
        Me.TimeOutLbl = New DevExpress.XtraEditors.LabelControl()
        Me.rateLbl = New DevExpress.XtraEditors.LabelControl()
        Me.dev_pidBox = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.FilePathBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.FilePathLbl = New DevExpress.XtraEditors.LabelControl()
        Me.StepGroup4 = New DevExpress.XtraEditors.GroupControl()
        Me.DoPlayBtn = New DevExpress.XtraEditors.PictureEdit()
        Me.TxtBox = New DevExpress.XtraEditors.MemoEdit()
        Me.DoAddParamBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.DoTtsBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.pitLbl = New DevExpress.XtraEditors.LabelControl()
        Me.pitBox = New DevExpress.XtraEditors.TrackBarControl()
        Me.spdBox = New DevExpress.XtraEditors.TrackBarControl()
        Me.volBox = New DevExpress.XtraEditors.TrackBarControl()
        Me.spdLbl = New DevExpress.XtraEditors.LabelControl()
        Me.volLbl = New DevExpress.XtraEditors.LabelControl()
        Me.TxtLbl = New DevExpress.XtraEditors.LabelControl()
        Me.aueLbl = New DevExpress.XtraEditors.LabelControl()
        Me.perLbl = New DevExpress.XtraEditors.LabelControl()
        Me.aueBox = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.perBox = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.SaveFileNameLbl = New DevExpress.XtraEditors.LabelControl()
        Me.SaveFileNameBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.DataGroup = New DevExpress.XtraEditors.GroupControl()
        Me.DataTree = New DevExpress.XtraTreeList.TreeList()
        Me.DataObjCol = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.perCol = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TxtCol = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.QRCodeBox = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.DoExportBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.DoModifyBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.DoImportBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.DoClearBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.DoAdvTtsByOneBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.DoAdvTtsBtn = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.StepGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StepGroup2.SuspendLayout()
        CType(Me.TextBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StepGroup3.SuspendLayout()
        CType(Me.TimeOutBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeOutBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rateBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormatBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dev_pidBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilePathBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StepGroup4.SuspendLayout()
        CType(Me.DoPlayBtn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pitBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pitBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.volBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.volBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aueBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.perBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveFileNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.DataGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataGroup.SuspendLayout()
        CType(Me.DataTree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QRCodeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StepGroup2
        '
        Me.StepGroup2.Controls.Add(Me.TextBox)
        Me.StepGroup2.Location = New System.Drawing.Point(11, 391)
        Me.StepGroup2.Name = "StepGroup2"
        Me.StepGroup2.Padding = New System.Windows.Forms.Padding(5)
        Me.StepGroup2.Size = New System.Drawing.Size(347, 155)
        Me.StepGroup2.TabIndex = 11
        Me.StepGroup2.Text = "识别结果"
        '
        'TextBox
        '
        Me.TextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox.Location = New System.Drawing.Point(7, 26)
        Me.TextBox.Name = "TextBox"
        Me.TextBox.Size = New System.Drawing.Size(333, 122)
        Me.TextBox.TabIndex = 0
        '
        'StepGroup3
        '
        Me.StepGroup3.Controls.Add(Me.DoRegisterUserBtn)
        Me.StepGroup3.Controls.Add(Me.DoAsrBtn)
        Me.StepGroup3.Controls.Add(Me.TimeOutBox)
        Me.StepGroup3.Controls.Add(Me.StepGroup2)
        Me.StepGroup3.Controls.Add(Me.rateBox)
        Me.StepGroup3.Controls.Add(Me.FormatLbl)
        Me.StepGroup3.Controls.Add(Me.FormatBox)
        Me.StepGroup3.Controls.Add(Me.dev_pidLbl)
        Me.StepGroup3.Controls.Add(Me.TimeOutLbl)
        Me.StepGroup3.Controls.Add(Me.rateLbl)
        Me.StepGroup3.Controls.Add(Me.dev_pidBox)
        Me.StepGroup3.Controls.Add(Me.FilePathBox)
        Me.StepGroup3.Controls.Add(Me.FilePathLbl)
        Me.StepGroup3.Location = New System.Drawing.Point(12, 12)
        Me.StepGroup3.Name = "StepGroup3"
        Me.StepGroup3.Padding = New System.Windows.Forms.Padding(5)
        Me.StepGroup3.Size = New System.Drawing.Size(377, 557)
        Me.StepGroup3.TabIndex = 0
        Me.StepGroup3.Text = "Step1：语音识别"
        '
        'DoRegisterUserBtn
        '
        Me.DoRegisterUserBtn.AllowFocus = False
        Me.DoRegisterUserBtn.Location = New System.Drawing.Point(152, 345)
        Me.DoRegisterUserBtn.Name = "DoRegisterUserBtn"
        Me.DoRegisterUserBtn.Size = New System.Drawing.Size(100, 30)
        Me.DoRegisterUserBtn.TabIndex = 12
        Me.DoRegisterUserBtn.Text = "点击申请账号"
        Me.DoRegisterUserBtn.ToolTip = "登录后，创建应用，并添加能力（语音合成）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "将得到的App_Id和App_Key输入对应框内"
        '
        'DoAsrBtn
        '
        Me.DoAsrBtn.AllowFocus = False
        Me.DoAsrBtn.Location = New System.Drawing.Point(258, 345)
        Me.DoAsrBtn.Name = "DoAsrBtn"
        Me.DoAsrBtn.Size = New System.Drawing.Size(100, 30)
        Me.DoAsrBtn.TabIndex = 10
        Me.DoAsrBtn.Text = "开始识别"
        Me.DoAsrBtn.ToolTip = "输出文件默认输出在程序目录下的Export目录"
        '
        'TimeOutBox
        '
        Me.TimeOutBox.EditValue = 120
        Me.TimeOutBox.Location = New System.Drawing.Point(11, 259)
        Me.TimeOutBox.Name = "TimeOutBox"
        Me.TimeOutBox.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.TimeOutBox.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TimeOutBox.Properties.Labels.AddRange(New DevExpress.XtraEditors.Repository.TrackBarLabel() {New DevExpress.XtraEditors.Repository.TrackBarLabel("60秒", 60), New DevExpress.XtraEditors.Repository.TrackBarLabel("120秒", 120), New DevExpress.XtraEditors.Repository.TrackBarLabel("180秒", 180), New DevExpress.XtraEditors.Repository.TrackBarLabel("240秒", 240), New DevExpress.XtraEditors.Repository.TrackBarLabel("300秒", 300)})
        Me.TimeOutBox.Properties.LargeChange = 60
        Me.TimeOutBox.Properties.Maximum = 300
        Me.TimeOutBox.Properties.Minimum = 60
        Me.TimeOutBox.Properties.ShowLabels = True
        Me.TimeOutBox.Properties.ShowLabelsForHiddenTicks = True
        Me.TimeOutBox.Properties.ShowValueToolTip = True
        Me.TimeOutBox.Properties.SmallChange = 10
        Me.TimeOutBox.Properties.TickFrequency = 10
        Me.TimeOutBox.Size = New System.Drawing.Size(347, 73)
        Me.TimeOutBox.TabIndex = 9
        Me.TimeOutBox.Value = 120
        '
        'rateBox
        '
        Me.rateBox.EditValue = 16000
        Me.rateBox.Location = New System.Drawing.Point(11, 161)
        Me.rateBox.Name = "rateBox"
        Me.rateBox.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.rateBox.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.rateBox.Properties.Labels.AddRange(New DevExpress.XtraEditors.Repository.TrackBarLabel() {New DevExpress.XtraEditors.Repository.TrackBarLabel("0", 0), New DevExpress.XtraEditors.Repository.TrackBarLabel("16000", 16000)})
        Me.rateBox.Properties.LargeChange = 16000
        Me.rateBox.Properties.Maximum = 16000
        Me.rateBox.Properties.ReadOnly = True
        Me.rateBox.Properties.ShowLabels = True
        Me.rateBox.Properties.ShowLabelsForHiddenTicks = True
        Me.rateBox.Properties.ShowValueToolTip = True
        Me.rateBox.Properties.SmallChange = 16000
        Me.rateBox.Properties.TickFrequency = 16000
        Me.rateBox.Size = New System.Drawing.Size(347, 73)
        Me.rateBox.TabIndex = 7
        Me.rateBox.Value = 16000
        '
        'FormatLbl
        '
        Me.FormatLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FormatLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormatLbl.Appearance.Options.UseBackColor = True
        Me.FormatLbl.Appearance.Options.UseFont = True
        Me.FormatLbl.Location = New System.Drawing.Point(10, 70)
        Me.FormatLbl.Name = "FormatLbl"
        Me.FormatLbl.Size = New System.Drawing.Size(60, 17)
        Me.FormatLbl.TabIndex = 2
        Me.FormatLbl.Text = "识别格式："
        '
        'FormatBox
        '
        Me.FormatBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormatBox.EditValue = ""
        Me.FormatBox.Location = New System.Drawing.Point(100, 64)
        Me.FormatBox.Name = "FormatBox"
        Me.FormatBox.Properties.AllowFocused = False
        Me.FormatBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormatBox.Properties.Appearance.Options.UseFont = True
        Me.FormatBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormatBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.FormatBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormatBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.FormatBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormatBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.FormatBox.Properties.AutoHeight = False
        Me.FormatBox.Properties.ReadOnly = True
        Me.FormatBox.Size = New System.Drawing.Size(256, 30)
        Me.FormatBox.TabIndex = 3
        '
        'dev_pidLbl
        '
        Me.dev_pidLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.dev_pidLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dev_pidLbl.Appearance.Options.UseBackColor = True
        Me.dev_pidLbl.Appearance.Options.UseFont = True
        Me.dev_pidLbl.Location = New System.Drawing.Point(10, 106)
        Me.dev_pidLbl.Name = "dev_pidLbl"
        Me.dev_pidLbl.Size = New System.Drawing.Size(60, 17)
        Me.dev_pidLbl.TabIndex = 4
        Me.dev_pidLbl.Text = "识别模型："
        '
        'TimeOutLbl
        '
        Me.TimeOutLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TimeOutLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TimeOutLbl.Appearance.Options.UseBackColor = True
        Me.TimeOutLbl.Appearance.Options.UseFont = True
        Me.TimeOutLbl.Location = New System.Drawing.Point(11, 236)
        Me.TimeOutLbl.Name = "TimeOutLbl"
        Me.TimeOutLbl.Size = New System.Drawing.Size(162, 17)
        Me.TimeOutLbl.TabIndex = 8
        Me.TimeOutLbl.Text = "识别超时时间（TimeOut）："
        '
        'rateLbl
        '
        Me.rateLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rateLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.rateLbl.Appearance.Options.UseBackColor = True
        Me.rateLbl.Appearance.Options.UseFont = True
        Me.rateLbl.Location = New System.Drawing.Point(11, 138)
        Me.rateLbl.Name = "rateLbl"
        Me.rateLbl.Size = New System.Drawing.Size(48, 17)
        Me.rateLbl.TabIndex = 6
        Me.rateLbl.Text = "采样率："
        '
        'dev_pidBox
        '
        Me.dev_pidBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dev_pidBox.EditValue = 1536
        Me.dev_pidBox.Location = New System.Drawing.Point(100, 100)
        Me.dev_pidBox.Name = "dev_pidBox"
        Me.dev_pidBox.Properties.AllowFocused = False
        Me.dev_pidBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dev_pidBox.Properties.Appearance.Options.UseFont = True
        Me.dev_pidBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dev_pidBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.dev_pidBox.Properties.AppearanceDropDown.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dev_pidBox.Properties.AppearanceDropDown.Options.UseFont = True
        Me.dev_pidBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dev_pidBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.dev_pidBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dev_pidBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.dev_pidBox.Properties.AutoHeight = False
        Me.dev_pidBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dev_pidBox.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("普通话(支持简单的英文识别)", 1536, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("普通话(纯中文识别)", 1537, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("英语", 1737, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("粤语", 1637, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("四川话", 1837, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("普通话远场", 1936, -1)})
        Me.dev_pidBox.Size = New System.Drawing.Size(256, 30)
        Me.dev_pidBox.TabIndex = 5
        '
        'FilePathBox
        '
        Me.FilePathBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilePathBox.EditValue = ""
        Me.FilePathBox.Location = New System.Drawing.Point(100, 28)
        Me.FilePathBox.Name = "FilePathBox"
        Me.FilePathBox.Properties.AllowFocused = False
        Me.FilePathBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FilePathBox.Properties.Appearance.Options.UseFont = True
        Me.FilePathBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FilePathBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.FilePathBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FilePathBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.FilePathBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FilePathBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.FilePathBox.Properties.AutoHeight = False
        Me.FilePathBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "选择文件", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.FilePathBox.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.FilePathBox.Size = New System.Drawing.Size(256, 30)
        Me.FilePathBox.TabIndex = 1
        '
        'FilePathLbl
        '
        Me.FilePathLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FilePathLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FilePathLbl.Appearance.Options.UseBackColor = True
        Me.FilePathLbl.Appearance.Options.UseFont = True
        Me.FilePathLbl.Location = New System.Drawing.Point(10, 34)
        Me.FilePathLbl.Name = "FilePathLbl"
        Me.FilePathLbl.Size = New System.Drawing.Size(84, 17)
        Me.FilePathLbl.TabIndex = 0
        Me.FilePathLbl.Text = "待识别的文件："
        '
        'StepGroup4
        '
        Me.StepGroup4.Controls.Add(Me.DoPlayBtn)
        Me.StepGroup4.Controls.Add(Me.TxtBox)
        Me.StepGroup4.Controls.Add(Me.DoAddParamBtn)
        Me.StepGroup4.Controls.Add(Me.DoTtsBtn)
        Me.StepGroup4.Controls.Add(Me.pitLbl)
        Me.StepGroup4.Controls.Add(Me.pitBox)
        Me.StepGroup4.Controls.Add(Me.spdBox)
        Me.StepGroup4.Controls.Add(Me.volBox)
        Me.StepGroup4.Controls.Add(Me.spdLbl)
        Me.StepGroup4.Controls.Add(Me.volLbl)
        Me.StepGroup4.Controls.Add(Me.TxtLbl)
        Me.StepGroup4.Controls.Add(Me.aueLbl)
        Me.StepGroup4.Controls.Add(Me.perLbl)
        Me.StepGroup4.Controls.Add(Me.aueBox)
        Me.StepGroup4.Controls.Add(Me.perBox)
        Me.StepGroup4.Controls.Add(Me.SaveFileNameLbl)
        Me.StepGroup4.Controls.Add(Me.SaveFileNameBox)
        Me.StepGroup4.Location = New System.Drawing.Point(395, 12)
        Me.StepGroup4.Name = "StepGroup4"
        Me.StepGroup4.Padding = New System.Windows.Forms.Padding(10)
        Me.StepGroup4.Size = New System.Drawing.Size(369, 557)
        Me.StepGroup4.TabIndex = 1
        Me.StepGroup4.Text = "Step2：合成"
        '
        'DoPlayBtn
        '
        Me.DoPlayBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DoPlayBtn.EditValue = CType(resources.GetObject("DoPlayBtn.EditValue"), Object)
        Me.DoPlayBtn.Location = New System.Drawing.Point(12, 496)
        Me.DoPlayBtn.Name = "DoPlayBtn"
        Me.DoPlayBtn.Properties.AllowFocused = False
        Me.DoPlayBtn.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.DoPlayBtn.Properties.Appearance.Options.UseBackColor = True
        Me.DoPlayBtn.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.DoPlayBtn.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.DoPlayBtn.Properties.ShowMenu = False
        Me.DoPlayBtn.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.DoPlayBtn.Size = New System.Drawing.Size(50, 50)
        Me.DoPlayBtn.TabIndex = 15
        Me.DoPlayBtn.ToolTip = "左键单击：播放合成的语音" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "右键单击：停止播放" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "注意：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1、只针对简单模式的试听"
        '
        'TxtBox
        '
        Me.TxtBox.Location = New System.Drawing.Point(103, 33)
        Me.TxtBox.Name = "TxtBox"
        Me.TxtBox.Properties.MaxLength = 2048
        Me.TxtBox.Size = New System.Drawing.Size(251, 108)
        Me.TxtBox.TabIndex = 1
        '
        'DoAddParamBtn
        '
        Me.DoAddParamBtn.AllowFocus = False
        Me.DoAddParamBtn.Location = New System.Drawing.Point(148, 516)
        Me.DoAddParamBtn.Name = "DoAddParamBtn"
        Me.DoAddParamBtn.Size = New System.Drawing.Size(100, 30)
        Me.DoAddParamBtn.TabIndex = 14
        Me.DoAddParamBtn.Text = "添加到高级合成"
        Me.DoAddParamBtn.ToolTip = "输出文件默认输出在程序目录下的Export目录"
        '
        'DoTtsBtn
        '
        Me.DoTtsBtn.AllowFocus = False
        Me.DoTtsBtn.Location = New System.Drawing.Point(254, 516)
        Me.DoTtsBtn.Name = "DoTtsBtn"
        Me.DoTtsBtn.Size = New System.Drawing.Size(100, 30)
        Me.DoTtsBtn.TabIndex = 14
        Me.DoTtsBtn.Text = "开始合成"
        Me.DoTtsBtn.ToolTip = "输出文件默认输出在程序目录下的Export目录"
        '
        'pitLbl
        '
        Me.pitLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pitLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.pitLbl.Appearance.Options.UseBackColor = True
        Me.pitLbl.Appearance.Options.UseFont = True
        Me.pitLbl.Location = New System.Drawing.Point(12, 360)
        Me.pitLbl.Name = "pitLbl"
        Me.pitLbl.Size = New System.Drawing.Size(36, 17)
        Me.pitLbl.TabIndex = 10
        Me.pitLbl.Text = "音调："
        '
        'pitBox
        '
        Me.pitBox.EditValue = 5
        Me.pitBox.Location = New System.Drawing.Point(103, 346)
        Me.pitBox.Name = "pitBox"
        Me.pitBox.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.pitBox.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.pitBox.Properties.Labels.AddRange(New DevExpress.XtraEditors.Repository.TrackBarLabel() {New DevExpress.XtraEditors.Repository.TrackBarLabel("0", 0), New DevExpress.XtraEditors.Repository.TrackBarLabel("3", 3), New DevExpress.XtraEditors.Repository.TrackBarLabel("6", 6), New DevExpress.XtraEditors.Repository.TrackBarLabel("9", 9)})
        Me.pitBox.Properties.LargeChange = 3
        Me.pitBox.Properties.Maximum = 9
        Me.pitBox.Properties.ShowLabels = True
        Me.pitBox.Properties.ShowLabelsForHiddenTicks = True
        Me.pitBox.Properties.ShowValueToolTip = True
        Me.pitBox.Size = New System.Drawing.Size(251, 73)
        Me.pitBox.TabIndex = 11
        Me.pitBox.Value = 5
        '
        'spdBox
        '
        Me.spdBox.EditValue = 5
        Me.spdBox.Location = New System.Drawing.Point(103, 259)
        Me.spdBox.Name = "spdBox"
        Me.spdBox.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.spdBox.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.spdBox.Properties.Labels.AddRange(New DevExpress.XtraEditors.Repository.TrackBarLabel() {New DevExpress.XtraEditors.Repository.TrackBarLabel("0", 0), New DevExpress.XtraEditors.Repository.TrackBarLabel("3", 3), New DevExpress.XtraEditors.Repository.TrackBarLabel("6", 6), New DevExpress.XtraEditors.Repository.TrackBarLabel("9", 9)})
        Me.spdBox.Properties.LargeChange = 3
        Me.spdBox.Properties.Maximum = 9
        Me.spdBox.Properties.ShowLabels = True
        Me.spdBox.Properties.ShowLabelsForHiddenTicks = True
        Me.spdBox.Properties.ShowValueToolTip = True
        Me.spdBox.Size = New System.Drawing.Size(251, 73)
        Me.spdBox.TabIndex = 9
        Me.spdBox.Value = 5
        '
        'volBox
        '
        Me.volBox.EditValue = 5
        Me.volBox.Location = New System.Drawing.Point(103, 437)
        Me.volBox.Name = "volBox"
        Me.volBox.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.volBox.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.volBox.Properties.Labels.AddRange(New DevExpress.XtraEditors.Repository.TrackBarLabel() {New DevExpress.XtraEditors.Repository.TrackBarLabel("0", 0), New DevExpress.XtraEditors.Repository.TrackBarLabel("5", 5), New DevExpress.XtraEditors.Repository.TrackBarLabel("10", 10), New DevExpress.XtraEditors.Repository.TrackBarLabel("15", 15)})
        Me.volBox.Properties.Maximum = 15
        Me.volBox.Properties.ShowLabels = True
        Me.volBox.Properties.ShowLabelsForHiddenTicks = True
        Me.volBox.Properties.ShowValueToolTip = True
        Me.volBox.Size = New System.Drawing.Size(251, 73)
        Me.volBox.TabIndex = 13
        Me.volBox.Value = 5
        '
        'spdLbl
        '
        Me.spdLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.spdLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.spdLbl.Appearance.Options.UseBackColor = True
        Me.spdLbl.Appearance.Options.UseFont = True
        Me.spdLbl.Location = New System.Drawing.Point(12, 273)
        Me.spdLbl.Name = "spdLbl"
        Me.spdLbl.Size = New System.Drawing.Size(36, 17)
        Me.spdLbl.TabIndex = 8
        Me.spdLbl.Text = "语速："
        '
        'volLbl
        '
        Me.volLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.volLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.volLbl.Appearance.Options.UseBackColor = True
        Me.volLbl.Appearance.Options.UseFont = True
        Me.volLbl.Location = New System.Drawing.Point(12, 451)
        Me.volLbl.Name = "volLbl"
        Me.volLbl.Size = New System.Drawing.Size(36, 17)
        Me.volLbl.TabIndex = 12
        Me.volLbl.Text = "音量："
        '
        'TxtLbl
        '
        Me.TxtLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.TxtLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtLbl.Appearance.Options.UseBackColor = True
        Me.TxtLbl.Appearance.Options.UseFont = True
        Me.TxtLbl.Location = New System.Drawing.Point(12, 34)
        Me.TxtLbl.Name = "TxtLbl"
        Me.TxtLbl.Size = New System.Drawing.Size(72, 17)
        Me.TxtLbl.TabIndex = 0
        Me.TxtLbl.Text = "待合成文本："
        '
        'aueLbl
        '
        Me.aueLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.aueLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.aueLbl.Appearance.Options.UseBackColor = True
        Me.aueLbl.Appearance.Options.UseFont = True
        Me.aueLbl.Location = New System.Drawing.Point(12, 225)
        Me.aueLbl.Name = "aueLbl"
        Me.aueLbl.Size = New System.Drawing.Size(60, 17)
        Me.aueLbl.TabIndex = 6
        Me.aueLbl.Text = "编码格式："
        '
        'perLbl
        '
        Me.perLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.perLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.perLbl.Appearance.Options.UseBackColor = True
        Me.perLbl.Appearance.Options.UseFont = True
        Me.perLbl.Location = New System.Drawing.Point(12, 153)
        Me.perLbl.Name = "perLbl"
        Me.perLbl.Size = New System.Drawing.Size(72, 17)
        Me.perLbl.TabIndex = 2
        Me.perLbl.Text = "语音发音人："
        '
        'aueBox
        '
        Me.aueBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.aueBox.EditValue = 3
        Me.aueBox.Location = New System.Drawing.Point(103, 219)
        Me.aueBox.Name = "aueBox"
        Me.aueBox.Properties.AllowFocused = False
        Me.aueBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.aueBox.Properties.Appearance.Options.UseFont = True
        Me.aueBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.aueBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.aueBox.Properties.AppearanceDropDown.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.aueBox.Properties.AppearanceDropDown.Options.UseFont = True
        Me.aueBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.aueBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.aueBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.aueBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.aueBox.Properties.AutoHeight = False
        Me.aueBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.aueBox.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("mp3格式", 3, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("pcm-16k", 4, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("pcm-8k", 5, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("wav（内容同pcm-16k）", 6, -1)})
        Me.aueBox.Size = New System.Drawing.Size(251, 30)
        Me.aueBox.TabIndex = 7
        '
        'perBox
        '
        Me.perBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.perBox.EditValue = 0
        Me.perBox.Location = New System.Drawing.Point(103, 147)
        Me.perBox.Name = "perBox"
        Me.perBox.Properties.AllowFocused = False
        Me.perBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.perBox.Properties.Appearance.Options.UseFont = True
        Me.perBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.perBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.perBox.Properties.AppearanceDropDown.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.perBox.Properties.AppearanceDropDown.Options.UseFont = True
        Me.perBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.perBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.perBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.perBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.perBox.Properties.AutoHeight = False
        Me.perBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.perBox.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("普通女声", 0, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("普通男声", 1, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("情感合成-度逍遥", 3, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("情感合成-度丫丫", 4, -1)})
        Me.perBox.Size = New System.Drawing.Size(251, 30)
        Me.perBox.TabIndex = 3
        '
        'SaveFileNameLbl
        '
        Me.SaveFileNameLbl.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.SaveFileNameLbl.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SaveFileNameLbl.Appearance.Options.UseBackColor = True
        Me.SaveFileNameLbl.Appearance.Options.UseFont = True
        Me.SaveFileNameLbl.Location = New System.Drawing.Point(12, 191)
        Me.SaveFileNameLbl.Name = "SaveFileNameLbl"
        Me.SaveFileNameLbl.Size = New System.Drawing.Size(72, 17)
        Me.SaveFileNameLbl.TabIndex = 4
        Me.SaveFileNameLbl.Text = "输出文件名："
        '
        'SaveFileNameBox
        '
        Me.SaveFileNameBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveFileNameBox.EditValue = ""
        Me.SaveFileNameBox.Location = New System.Drawing.Point(103, 183)
        Me.SaveFileNameBox.Name = "SaveFileNameBox"
        Me.SaveFileNameBox.Properties.AllowFocused = False
        Me.SaveFileNameBox.Properties.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SaveFileNameBox.Properties.Appearance.Options.UseFont = True
        Me.SaveFileNameBox.Properties.AppearanceDisabled.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SaveFileNameBox.Properties.AppearanceDisabled.Options.UseFont = True
        Me.SaveFileNameBox.Properties.AppearanceFocused.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SaveFileNameBox.Properties.AppearanceFocused.Options.UseFont = True
        Me.SaveFileNameBox.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SaveFileNameBox.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.SaveFileNameBox.Properties.AutoHeight = False
        Me.SaveFileNameBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        Me.SaveFileNameBox.Size = New System.Drawing.Size(251, 30)
        Me.SaveFileNameBox.TabIndex = 5
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.DataGroup)
        Me.GroupControl1.Controls.Add(Me.DoExportBtn)
        Me.GroupControl1.Controls.Add(Me.DoModifyBtn)
        Me.GroupControl1.Controls.Add(Me.DoImportBtn)
        Me.GroupControl1.Controls.Add(Me.DoClearBtn)
        Me.GroupControl1.Controls.Add(Me.DoAdvTtsByOneBtn)
        Me.GroupControl1.Controls.Add(Me.DoAdvTtsBtn)
        Me.GroupControl1.Location = New System.Drawing.Point(770, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupControl1.Size = New System.Drawing.Size(519, 557)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Step3：高级合成"
        '
        'DataGroup
        '
        Me.DataGroup.Appearance.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DataGroup.Appearance.Options.UseFont = True
        Me.DataGroup.AppearanceCaption.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DataGroup.AppearanceCaption.Options.UseFont = True
        Me.DataGroup.Controls.Add(Me.DataTree)
        Me.DataGroup.Location = New System.Drawing.Point(12, 34)
        Me.DataGroup.Name = "DataGroup"
        Me.DataGroup.Size = New System.Drawing.Size(492, 476)
        Me.DataGroup.TabIndex = 16
        Me.DataGroup.Text = "合成明细(按Delete删除当前行)"
        '
        'DataTree
        '
        Me.DataTree.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataTree.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataTree.Appearance.FocusedRow.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DataTree.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.DataTree.Appearance.FocusedRow.Options.UseBackColor = True
        Me.DataTree.Appearance.FocusedRow.Options.UseFont = True
        Me.DataTree.Appearance.FocusedRow.Options.UseForeColor = True
        Me.DataTree.CaptionHeight = 35
        Me.DataTree.ColumnPanelRowHeight = 35
        Me.DataTree.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.DataObjCol, Me.perCol, Me.TxtCol})
        Me.DataTree.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataTree.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DataTree.HorzScrollStep = 1
        Me.DataTree.Location = New System.Drawing.Point(2, 24)
        Me.DataTree.Name = "DataTree"
        Me.DataTree.OptionsBehavior.AutoNodeHeight = False
        Me.DataTree.OptionsBehavior.Editable = False
        Me.DataTree.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[False]
        Me.DataTree.OptionsFind.ExpandNodesOnIncrementalSearch = True
        Me.DataTree.OptionsPrint.AutoRowHeight = False
        Me.DataTree.OptionsPrint.AutoWidth = False
        Me.DataTree.OptionsPrint.PrintAllNodes = True
        Me.DataTree.OptionsPrint.PrintReportFooter = False
        Me.DataTree.OptionsPrint.PrintTree = False
        Me.DataTree.OptionsPrint.ShowPrintExportProgress = True
        Me.DataTree.OptionsPrint.UsePrintStyles = False
        Me.DataTree.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.DataTree.OptionsSelection.MultiSelect = True
        Me.DataTree.OptionsSelection.UseIndicatorForSelection = True
        Me.DataTree.OptionsView.AnimationType = DevExpress.XtraTreeList.TreeListAnimationType.NeverAnimate
        Me.DataTree.OptionsView.FocusRectStyle = DevExpress.XtraTreeList.DrawFocusRectStyle.None
        Me.DataTree.OptionsView.ShowIndentAsRowStyle = True
        Me.DataTree.OptionsView.TreeLineStyle = DevExpress.XtraTreeList.LineStyle.Solid
        Me.DataTree.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.QRCodeBox})
        Me.DataTree.RootValue = -1
        Me.DataTree.RowHeight = 35
        Me.DataTree.Size = New System.Drawing.Size(488, 450)
        Me.DataTree.TabIndex = 1
        Me.DataTree.TreeLevelWidth = 12
        '
        'DataObjCol
        '
        Me.DataObjCol.AppearanceCell.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DataObjCol.AppearanceCell.Options.UseFont = True
        Me.DataObjCol.AppearanceCell.Options.UseTextOptions = True
        Me.DataObjCol.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.DataObjCol.AppearanceHeader.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DataObjCol.AppearanceHeader.Options.UseFont = True
        Me.DataObjCol.AppearanceHeader.Options.UseTextOptions = True
        Me.DataObjCol.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DataObjCol.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.DataObjCol.Caption = "数据源"
        Me.DataObjCol.FieldName = "数据源"
        Me.DataObjCol.Name = "DataObjCol"
        Me.DataObjCol.OptionsColumn.AllowEdit = False
        Me.DataObjCol.OptionsColumn.AllowFocus = False
        Me.DataObjCol.OptionsColumn.AllowMove = False
        Me.DataObjCol.OptionsColumn.AllowMoveToCustomizationForm = False
        Me.DataObjCol.OptionsColumn.AllowSize = False
        Me.DataObjCol.OptionsColumn.AllowSort = False
        Me.DataObjCol.OptionsColumn.ShowInCustomizationForm = False
        Me.DataObjCol.Width = 150
        '
        'perCol
        '
        Me.perCol.AppearanceCell.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.perCol.AppearanceCell.Options.UseFont = True
        Me.perCol.AppearanceCell.Options.UseTextOptions = True
        Me.perCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.perCol.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.perCol.AppearanceHeader.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold)
        Me.perCol.AppearanceHeader.Options.UseFont = True
        Me.perCol.AppearanceHeader.Options.UseTextOptions = True
        Me.perCol.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.perCol.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.perCol.Caption = "发音人"
        Me.perCol.FieldName = "per"
        Me.perCol.Name = "perCol"
        Me.perCol.OptionsColumn.AllowEdit = False
        Me.perCol.OptionsColumn.AllowFocus = False
        Me.perCol.OptionsColumn.AllowMove = False
        Me.perCol.OptionsColumn.AllowMoveToCustomizationForm = False
        Me.perCol.OptionsColumn.AllowSize = False
        Me.perCol.OptionsColumn.AllowSort = False
        Me.perCol.OptionsColumn.ShowInCustomizationForm = False
        Me.perCol.OptionsFilter.AllowAutoFilter = False
        Me.perCol.OptionsFilter.AllowFilter = False
        Me.perCol.Visible = True
        Me.perCol.VisibleIndex = 0
        Me.perCol.Width = 150
        '
        'TxtCol
        '
        Me.TxtCol.AppearanceCell.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.TxtCol.AppearanceCell.Options.UseFont = True
        Me.TxtCol.AppearanceCell.Options.UseTextOptions = True
        Me.TxtCol.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.TxtCol.AppearanceHeader.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCol.AppearanceHeader.Options.UseFont = True
        Me.TxtCol.AppearanceHeader.Options.UseTextOptions = True
        Me.TxtCol.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TxtCol.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.TxtCol.Caption = "发音文本"
        Me.TxtCol.FieldName = "Txt"
        Me.TxtCol.Name = "TxtCol"
        Me.TxtCol.OptionsColumn.AllowEdit = False
        Me.TxtCol.OptionsColumn.AllowFocus = False
        Me.TxtCol.OptionsColumn.AllowMove = False
        Me.TxtCol.OptionsColumn.AllowMoveToCustomizationForm = False
        Me.TxtCol.OptionsColumn.AllowSize = False
        Me.TxtCol.OptionsColumn.AllowSort = False
        Me.TxtCol.OptionsColumn.ShowInCustomizationForm = False
        Me.TxtCol.OptionsFilter.AllowAutoFilter = False
        Me.TxtCol.OptionsFilter.AllowFilter = False
        Me.TxtCol.Visible = True
        Me.TxtCol.VisibleIndex = 1
        Me.TxtCol.Width = 320
        '
        'QRCodeBox
        '
        Me.QRCodeBox.CustomHeight = 100
        Me.QRCodeBox.Name = "QRCodeBox"
        '
        'DoExportBtn
        '
        Me.DoExportBtn.AllowFocus = False
        Me.DoExportBtn.Location = New System.Drawing.Point(204, 516)
        Me.DoExportBtn.Name = "DoExportBtn"
        Me.DoExportBtn.Size = New System.Drawing.Size(70, 30)
        Me.DoExportBtn.TabIndex = 14
        Me.DoExportBtn.Text = "导出明细"
        '
        'DoModifyBtn
        '
        Me.DoModifyBtn.AllowFocus = False
        Me.DoModifyBtn.Location = New System.Drawing.Point(52, 516)
        Me.DoModifyBtn.Name = "DoModifyBtn"
        Me.DoModifyBtn.Size = New System.Drawing.Size(70, 30)
        Me.DoModifyBtn.TabIndex = 14
        Me.DoModifyBtn.Text = "修改明细"
        '
        'DoImportBtn
        '
        Me.DoImportBtn.AllowFocus = False
        Me.DoImportBtn.Location = New System.Drawing.Point(128, 516)
        Me.DoImportBtn.Name = "DoImportBtn"
        Me.DoImportBtn.Size = New System.Drawing.Size(70, 30)
        Me.DoImportBtn.TabIndex = 14
        Me.DoImportBtn.Text = "导入明细"
        Me.DoImportBtn.ToolTip = "格式：发音人|发音文本" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "注意：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1、第一行为标题行，不要存放数据" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2、数据将按照先后顺序依次导入" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3、支持选择多个文件导入" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'DoClearBtn
        '
        Me.DoClearBtn.AllowFocus = False
        Me.DoClearBtn.Location = New System.Drawing.Point(280, 516)
        Me.DoClearBtn.Name = "DoClearBtn"
        Me.DoClearBtn.Size = New System.Drawing.Size(70, 30)
        Me.DoClearBtn.TabIndex = 14
        Me.DoClearBtn.Text = "清空明细"
        Me.DoClearBtn.ToolTip = "输出文件默认输出在程序目录下的Export目录"
        '
        'DoAdvTtsByOneBtn
        '
        Me.DoAdvTtsByOneBtn.AllowFocus = False
        Me.DoAdvTtsByOneBtn.Location = New System.Drawing.Point(356, 516)
        Me.DoAdvTtsByOneBtn.Name = "DoAdvTtsByOneBtn"
        Me.DoAdvTtsByOneBtn.Size = New System.Drawing.Size(70, 30)
        Me.DoAdvTtsByOneBtn.TabIndex = 14
        Me.DoAdvTtsByOneBtn.Text = "逐个合成"
        Me.DoAdvTtsByOneBtn.ToolTip = "输出文件默认输出在程序目录下的Export目录"
        '
        'DoAdvTtsBtn
        '
        Me.DoAdvTtsBtn.AllowFocus = False
        Me.DoAdvTtsBtn.Location = New System.Drawing.Point(432, 516)
        Me.DoAdvTtsBtn.Name = "DoAdvTtsBtn"
        Me.DoAdvTtsBtn.Size = New System.Drawing.Size(70, 30)
        Me.DoAdvTtsBtn.TabIndex = 14
        Me.DoAdvTtsBtn.Text = "全部合成"
        Me.DoAdvTtsBtn.ToolTip = "输出文件默认输出在程序目录下的Export目录"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1301, 578)
        Me.Controls.Add(Me.StepGroup3)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.StepGroup4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "MainForm"
        Me.Opacity = 0.95R
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "语音识别合成助手"
        CType(Me.StepGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StepGroup2.ResumeLayout(False)
        CType(Me.TextBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StepGroup3.ResumeLayout(False)
        Me.StepGroup3.PerformLayout()
        CType(Me.TimeOutBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeOutBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rateBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormatBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dev_pidBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilePathBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StepGroup4.ResumeLayout(False)
        Me.StepGroup4.PerformLayout()
        CType(Me.DoPlayBtn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pitBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pitBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spdBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.volBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.volBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aueBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.perBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveFileNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.DataGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DataGroup.ResumeLayout(False)
        CType(Me.DataTree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QRCodeBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StepGroup2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextBox As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents StepGroup3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents FilePathLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rateBox As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents rateLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents StepGroup4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SaveFileNameLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SaveFileNameBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents DoAsrBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DoPlayBtn As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents dev_pidBox As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents FormatLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FormatBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents FilePathBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents dev_pidLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TimeOutBox As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents TimeOutLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents perLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents perBox As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents spdBox As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents volBox As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents spdLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents volLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DoTtsBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pitLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pitBox As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents TxtBox As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TxtLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents aueLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents aueBox As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DoAdvTtsBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataGroup As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DataTree As DevExpress.XtraTreeList.TreeList
    Friend WithEvents DataObjCol As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents perCol As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TxtCol As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents QRCodeBox As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents DoAddParamBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DoClearBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DoExportBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DoImportBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DoModifyBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DoAdvTtsByOneBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DoRegisterUserBtn As DevExpress.XtraEditors.SimpleButton
End Class
