' Stand-in for DevExpress.XtraEditors.Controls (DevExpress WinForms is not served here): editor buttons and combo items.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Combo
        Close
    End Enum

    Public Enum TextEditStyles
        Standard
        HideTextEditor
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
    End Enum

    Public Enum PictureSizeMode
        Clip
        Zoom
    End Enum

    Public Class EditorButtonImageOptions
    End Class

    ''' <summary>
    ''' A button beside an editor's text.
    ''' </summary>
    Public Class EditorButton
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        ''' <summary>
        ''' Width, image options, shortcut, appearances, tool tips, tag and super tip are dropped
        ''' here; DevExpress keeps them on the button.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut, appearance As SerializableAppearanceObject,
                       appearanceHovered As SerializableAppearanceObject, appearancePressed As SerializableAppearanceObject,
                       appearanceDisabled As SerializableAppearanceObject, toolTip As String, tag As Object, superTip As Object, toolTipAnchor As ToolTipAnchor)
            Me.Kind = kind
            Me.Caption = caption
            Me.Enabled = enabled
            Me.Visible = visible
            Me.IsLeft = isLeft
        End Sub

        Public ReadOnly Property Kind As ButtonPredefines
        Public ReadOnly Property Caption As String = ""
        Public ReadOnly Property Enabled As Boolean = True
        Public ReadOnly Property Visible As Boolean = True
        Public ReadOnly Property IsLeft As Boolean
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    ''' <summary>
    ''' A drop-down item: the description shown and the value it stands for.
    ''' </summary>
    Public Class ImageComboBoxItem
        ''' <summary>
        ''' imageIndex is dropped here, while DevExpress keeps it as the item's ImageIndex.
        ''' </summary>
        Public Sub New(description As String, value As Object, imageIndex As Integer)
            Me.Description = description
            Me.Value = value
        End Sub

        Public ReadOnly Property Description As String
        Public ReadOnly Property Value As Object

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

End Namespace
