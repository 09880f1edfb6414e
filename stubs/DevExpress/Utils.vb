' Stand-in for DevExpress.Utils (DevExpress WinForms is not served here): appearance values and the designer's collections.
Imports System.Collections.ObjectModel

Namespace DevExpress.Utils

    ''' <summary>
    ''' Only Default and Center exist here; DevExpress's HorzAlignment also has Near and Far, and
    ''' its VertAlignment has Top and Bottom.
    ''' </summary>
    Public Enum HorzAlignment
        [Default]
        Center
    End Enum

    Public Enum VertAlignment
        [Default]
        Center
    End Enum

    Public Enum DefaultBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum ToolTipAnchor
        [Default]
    End Enum

    Public Class KeyShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As Keys
    End Class

    ''' <summary>
    ''' Nothing in the stub reads these flags, and a font or colour set on a control's appearance is
    ''' applied to the control at once; in DevExpress, a value takes effect only where its Use flag
    ''' is on.
    ''' </summary>
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
    End Class

    ''' <summary>
    ''' Font and colours; where the appearance belongs to a control, they are applied to it.
    ''' </summary>
    Public Class AppearanceObject
        Private ReadOnly owner As Control
        Private _font As Font
        Private _backColor, _foreColor As Color

        Public Sub New()
        End Sub

        Friend Sub New(owner As Control)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property BackColor2 As Color

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                If owner IsNot Nothing Then owner.Font = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                If owner IsNot Nothing Then owner.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                If owner IsNot Nothing Then owner.ForeColor = value
            End Set
        End Property
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>
    ''' A collection that the designer fills with AddRange; the owning control is told of each item added.
    ''' </summary>
    Public Class OwnedCollection(Of T)
        Inherits Collection(Of T)
        Private ReadOnly added As Action(Of T)

        Public Sub New(Optional added As Action(Of T) = Nothing)
            Me.added = added
        End Sub

        Public Sub AddRange(items As T())
            For Each entry In items
                Add(entry)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            added?.Invoke(item)
        End Sub
    End Class

    ''' <summary>
    ''' The tooltips of the stand-in controls.
    ''' </summary>
    Friend Module ToolTips
        Friend ReadOnly Shown As New ToolTip()
    End Module

End Namespace
