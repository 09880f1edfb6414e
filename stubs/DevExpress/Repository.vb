' Stand-in for DevExpress.XtraEditors.Repository (DevExpress WinForms is not served here): the editors' Properties objects.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>
    ''' An editor's settings; the ones WinForms also has are applied to the editor.
    ''' </summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Protected Sub New(owner As Control)
            Appearance = New AppearanceObject(owner)
        End Sub

        Public Property Name As String
        ''' <summary>
        ''' AllowFocused and AutoHeight are only stored here and change nothing on the control; in
        ''' DevExpress, AllowFocused False keeps the editor from taking focus.
        ''' </summary>
        Public Property AllowFocused As Boolean = True
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceFocused As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItem
        Private ReadOnly box As TextBox

        Friend Sub New(box As TextBox)
            MyBase.New(box)
            Me.box = box
        End Sub

        Public Property MaxLength As Integer
            Get
                Return box.MaxLength
            End Get
            Set(value As Integer)
                box.MaxLength = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem
        Private ReadOnly box As TextBox

        Friend Sub New(owner As Control, box As TextBox, buttonAdded As Action(Of EditorButton))
            MyBase.New(owner)
            Me.box = box
            Buttons = New OwnedCollection(Of EditorButton)(buttonAdded)
        End Sub

        Public ReadOnly Property Buttons As OwnedCollection(Of EditorButton)

        Public Property [ReadOnly] As Boolean
            Get
                Return box.ReadOnly
            End Get
            Set(value As Boolean)
                box.ReadOnly = value
            End Set
        End Property

        ''' <summary>HideTextEditor hides the text part, leaving the buttons.</summary>
        Public Property TextEditStyle As TextEditStyles
            Get
                Return If(box.Visible, TextEditStyles.Standard, TextEditStyles.HideTextEditor)
            End Get
            Set(value As TextEditStyles)
                box.Visible = value <> TextEditStyles.HideTextEditor
            End Set
        End Property
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItem

        Friend Sub New(owner As Control, itemAdded As Action(Of ImageComboBoxItem))
            MyBase.New(owner)
            Items = New OwnedCollection(Of ImageComboBoxItem)(itemAdded)
        End Sub

        Public ReadOnly Property Buttons As New OwnedCollection(Of EditorButton)
        Public ReadOnly Property Items As OwnedCollection(Of ImageComboBoxItem)
    End Class

    Public Class TrackBarLabel
        Public Sub New(label As String, value As Integer)
            Me.Label = label
            Me.Value = value
        End Sub

        Public ReadOnly Property Label As String
        Public ReadOnly Property Value As Integer
    End Class

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItem
        Private ReadOnly bar As TrackBar

        Friend Sub New(bar As TrackBar)
            MyBase.New(bar)
            Me.bar = bar
        End Sub

        Public ReadOnly Property Labels As New OwnedCollection(Of TrackBarLabel)
        Public ReadOnly Property LabelAppearance As New AppearanceObject
        ''' <summary>
        ''' ReadOnly and the label settings are only stored: the WinForms bar still moves and draws
        ''' no labels, whereas DevExpress blocks user changes when ReadOnly is set and draws Labels
        ''' when ShowLabels is set.
        ''' </summary>
        Public Property [ReadOnly] As Boolean
        Public Property ShowLabels As Boolean
        Public Property ShowLabelsForHiddenTicks As Boolean
        Public Property ShowValueToolTip As Boolean

        Public Property Minimum As Integer
            Get
                Return bar.Minimum
            End Get
            Set(value As Integer)
                bar.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return bar.Maximum
            End Get
            Set(value As Integer)
                bar.Maximum = value
            End Set
        End Property

        Public Property SmallChange As Integer
            Get
                Return bar.SmallChange
            End Get
            Set(value As Integer)
                bar.SmallChange = value
            End Set
        End Property

        Public Property LargeChange As Integer
            Get
                Return bar.LargeChange
            End Get
            Set(value As Integer)
                bar.LargeChange = value
            End Set
        End Property

        Public Property TickFrequency As Integer
            Get
                Return bar.TickFrequency
            End Get
            Set(value As Integer)
                bar.TickFrequency = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Private ReadOnly picture As PictureBox

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(picture As PictureBox)
            MyBase.New(picture)
            Me.picture = picture
        End Sub

        Public Property CustomHeight As Integer
        Public Property BorderStyle As BorderStyles
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility
        ''' <summary>
        ''' Stored only: this stub shows no context menu whatever ShowMenu says, while DevExpress's
        ''' picture editor offers one when it is True.
        ''' </summary>
        Public Property ShowMenu As Boolean = True
        Private _sizeMode As PictureSizeMode

        Public Property SizeMode As PictureSizeMode
            Get
                Return _sizeMode
            End Get
            Set(value As PictureSizeMode)
                _sizeMode = value
                If picture IsNot Nothing Then picture.SizeMode = If(value = PictureSizeMode.Zoom, PictureBoxSizeMode.Zoom, PictureBoxSizeMode.Normal)
            End Set
        End Property
    End Class

End Namespace
