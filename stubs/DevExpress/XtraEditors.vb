' Stand-in for DevExpress.XtraEditors (DevExpress WinForms is not served here): the editors MainForm uses, on System.Windows.Forms.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class XtraForm
        Inherits Form
    End Class

    ''' <summary>A captioned group.</summary>
    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        ''' <summary>
        ''' This caption appearance belongs to no control, so whatever is set on it is kept but
        ''' never drawn; in DevExpress, it styles the group's caption.
        ''' </summary>
        Public ReadOnly Property AppearanceCaption As New AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label

        Public Sub New()
            AutoSize = True
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Class SimpleButton
        Inherits Button

        ''' <summary>False keeps the button out of the tab order.</summary>
        Public Property AllowFocus As Boolean
            Get
                Return TabStop
            End Get
            Set(value As Boolean)
                ' Only the tab stop changes here, so a click still focuses the button; in
                ' DevExpress, AllowFocus False keeps the button from taking focus at all.
                TabStop = value
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return ToolTips.Shown.GetToolTip(Me)
            End Get
            Set(value As String)
                ToolTips.Shown.SetToolTip(Me, value)
            End Set
        End Property
    End Class

    ''' <summary>Multi-line text.</summary>
    Public Class MemoEdit
        Inherits TextBox

        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Vertical
            Properties = New RepositoryItemMemoEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemMemoEdit
    End Class

    ''' <summary>Text with editor buttons beside it; a click on one raises ButtonClick with that button.</summary>
    Public Class ButtonEdit
        Inherits Panel
        Private ReadOnly box As New TextBox With {.Dock = DockStyle.Fill}

        Public Event ButtonClick(sender As Object, e As ButtonPressedEventArgs)

        Public Sub New()
            Controls.Add(box)
            Properties = New RepositoryItemButtonEdit(Me, box, AddressOf AddButton)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemButtonEdit

        Public Overrides Property Text As String
            Get
                Return box.Text
            End Get
            Set(value As String)
                box.Text = value
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = CStr(value)
            End Set
        End Property

        Private Sub AddButton(button As EditorButton)
            Dim shown As New Button With {.Dock = If(button.IsLeft, DockStyle.Left, DockStyle.Right), .AutoSize = True,
                .Enabled = button.Enabled, .Visible = button.Visible, .Text = button.Caption}
            If button.Caption = "" Then shown.Text = If(button.Kind = ButtonPredefines.Close, "×", "…")
            AddHandler shown.Click, Sub() RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
            Controls.Add(shown)
        End Sub
    End Class

    ''' <summary>A drop-down of (description, value) items; EditValue is the selected item's value.</summary>
    Public Class ImageComboBoxEdit
        Inherits ComboBox
        ' The value asked for before an item with it was added.
        Private wanted As Object

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            Properties = New RepositoryItemImageComboBox(Me, AddressOf AddItem)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemImageComboBox

        Public Property EditValue As Object
            Get
                Return If(SelectedItem Is Nothing, wanted, CType(SelectedItem, ImageComboBoxItem).Value)
            End Get
            Set(value As Object)
                wanted = value
                SelectedItem = Properties.Items.FirstOrDefault(Function(item) Equals(item.Value, value))
            End Set
        End Property

        Private Sub AddItem(item As ImageComboBoxItem)
            Items.Add(item)
            If SelectedItem Is Nothing AndAlso Equals(item.Value, wanted) Then SelectedItem = item
        End Sub
    End Class

    ''' <summary>A track bar whose EditValue is its Value. The designer sets EditValue before the range, so it holds until EndInit.</summary>
    Public Class TrackBarControl
        Inherits TrackBar
        Implements ISupportInitialize
        Private initialValue As Integer?

        Public Sub New()
            Properties = New RepositoryItemTrackBar(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTrackBar

        Public Property EditValue As Object
            Get
                Return If(initialValue, Value)
            End Get
            Set(value As Object)
                If initialValue.HasValue Then initialValue = CInt(value) Else Me.Value = CInt(value)
            End Set
        End Property

        Public Shadows Sub BeginInit() Implements ISupportInitialize.BeginInit
            MyBase.BeginInit()
            initialValue = Value
        End Sub

        Public Shadows Sub EndInit() Implements ISupportInitialize.EndInit
            MyBase.EndInit()
            Dim wanted = initialValue.Value
            initialValue = Nothing
            Value = wanted
        End Sub
    End Class

    ''' <summary>Shows the image in EditValue.</summary>
    Public Class PictureEdit
        Inherits PictureBox

        Public Sub New()
            Properties = New RepositoryItemPictureEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemPictureEdit

        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(value As Object)
                ' Only an Image is shown here; a byte array, which DevExpress's PictureEdit would
                ' load as a picture, leaves the box empty.
                Image = TryCast(value, Image)
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return ToolTips.Shown.GetToolTip(Me)
            End Get
            Set(value As String)
                ToolTips.Shown.SetToolTip(Me, value)
            End Set
        End Property
    End Class

End Namespace
