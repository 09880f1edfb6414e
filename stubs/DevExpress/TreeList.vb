' Stand-in for DevExpress.XtraTreeList (DevExpress WinForms is not served here): a list of rows on a WinForms ListView.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList

    Public Enum TreeListAnimationType
        [Default]
        NeverAnimate
    End Enum

    Public Enum DrawFocusRectStyle
        [Default]
        None
    End Enum

    Public Enum LineStyle
        [Default]
        Solid
    End Enum

    Public Class TreeListAppearanceCollection
        Public ReadOnly Property FocusedRow As New AppearanceObject
    End Class

    Public Class TreeListOptionsBehavior
        Public Property AutoNodeHeight As Boolean = True
        ''' <summary>
        ''' Stored only: ListView cells can't be edited in place, so rows here are never editable,
        ''' while DevExpress opens a cell editor when Editable is True.
        ''' </summary>
        Public Property Editable As Boolean = True
    End Class

    Public Class TreeListOptionsClipboard
        Public Property AllowCopy As DefaultBoolean
    End Class

    Public Class TreeListOptionsFind
        Public Property ExpandNodesOnIncrementalSearch As Boolean
    End Class

    Public Class TreeListOptionsPrint
        Public Property AutoRowHeight As Boolean = True
        Public Property AutoWidth As Boolean = True
        Public Property PrintAllNodes As Boolean
        Public Property PrintReportFooter As Boolean = True
        Public Property PrintTree As Boolean = True
        Public Property ShowPrintExportProgress As Boolean
        Public Property UsePrintStyles As Boolean = True
    End Class

    Public Class TreeListOptionsSelection
        Private ReadOnly list As ListView

        Friend Sub New(list As ListView)
            Me.list = list
        End Sub

        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property UseIndicatorForSelection As Boolean

        Public Property MultiSelect As Boolean
            Get
                Return list.MultiSelect
            End Get
            Set(value As Boolean)
                list.MultiSelect = value
            End Set
        End Property
    End Class

    Public Class TreeListOptionsView
        Public Property AnimationType As TreeListAnimationType
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property ShowIndentAsRowStyle As Boolean
        Public Property TreeLineStyle As LineStyle
    End Class

    Public Class FocusedNodeChangedEventArgs
        Inherits EventArgs

        Public Sub New(oldNode As TreeListNode, node As TreeListNode)
            Me.OldNode = oldNode
            Me.Node = node
        End Sub

        Public ReadOnly Property OldNode As TreeListNode
        Public ReadOnly Property Node As TreeListNode
    End Class

    ''' <summary>
    ''' Rows of values by column index, shown in a details ListView with the visible columns in VisibleIndex order.
    ''' Every node is a root row: the callers append with no parent.
    ''' </summary>
    Public Class TreeList
        Inherits ListView
        Implements ISupportInitialize
        Private _focusedNode As TreeListNode

        Public Event FocusedNodeChanged(sender As Object, e As FocusedNodeChangedEventArgs)

        Public Sub New()
            View = View.Details
            FullRowSelect = True
            HideSelection = False
            OptionsSelection = New TreeListOptionsSelection(Me)
            Nodes = New TreeListNodes(Me)
        End Sub

        Public Shadows ReadOnly Property Columns As New OwnedCollection(Of TreeListColumn)
        Public ReadOnly Property Nodes As TreeListNodes
        Public ReadOnly Property RepositoryItems As New OwnedCollection(Of RepositoryItem)
        Public ReadOnly Property Appearance As New TreeListAppearanceCollection
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public ReadOnly Property OptionsClipboard As New TreeListOptionsClipboard
        Public ReadOnly Property OptionsFind As New TreeListOptionsFind
        Public ReadOnly Property OptionsPrint As New TreeListOptionsPrint
        Public ReadOnly Property OptionsSelection As TreeListOptionsSelection
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public Property CaptionHeight As Integer
        Public Property ColumnPanelRowHeight As Integer
        Public Property HorzScrollStep As Integer
        Public Property RowHeight As Integer
        Public Property TreeLevelWidth As Integer
        Public Property RootValue As Object

        Friend ReadOnly Property VisibleColumns As IEnumerable(Of TreeListColumn)
            Get
                Return Columns.Where(Function(column) column.Visible).OrderBy(Function(column) column.VisibleIndex)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        ''' <summary>Makes a header for each visible column.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Headers are built only here, so columns added or shown after EndInit get no header,
            ' unlike DevExpress, which updates its header panel on column changes.
            MyBase.Columns.Clear()
            For Each column In VisibleColumns
                MyBase.Columns.Add(column.Caption, column.Width)
            Next
            EndUpdate()
        End Sub

        Public Sub BeginUnboundLoad()
            BeginUpdate()
        End Sub

        Public Sub EndUnboundLoad()
            EndUpdate()
        End Sub

        ''' <summary>Root rows have no children to expand.</summary>
        Public Sub ExpandAll()
        End Sub

        ''' <summary>Appends a row whose cells are the values, by column index.</summary>
        Public Function AppendNode(nodeData As Object, parentNode As TreeListNode) As TreeListNode
            ' parentNode is ignored, so a row given a parent still appears at the top level, where
            ' DevExpress would nest it as a child.
            Dim node As New TreeListNode(Me, CType(nodeData, Object()))
            Items.Add(node.Item)
            Return node
        End Function

        Public Property FocusedNode As TreeListNode
            Get
                Return _focusedNode
            End Get
            Set(value As TreeListNode)
                If value Is _focusedNode Then Return
                Dim oldNode = _focusedNode
                _focusedNode = value
                If value IsNot Nothing Then
                    value.Item.Selected = True
                    value.Item.Focused = True
                End If
                RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(oldNode, value))
            End Set
        End Property

        Protected Overrides Sub OnItemSelectionChanged(e As ListViewItemSelectionChangedEventArgs)
            MyBase.OnItemSelectionChanged(e)
            If e.IsSelected Then FocusedNode = CType(e.Item.Tag, TreeListNode)
        End Sub

        ''' <summary>Writes a header line of the visible columns' captions, then a line a row, joined by the separator.</summary>
        Public Sub ExportToText(filePath As String, options As TextExportOptions)
            ' TextExportMode is ignored: every cell is written as its value's ToString, empty for
            ' Nothing, whereas DevExpress distinguishes exported values from display text.
            Dim columns = VisibleColumns.ToList()
            Dim lines = {String.Join(options.Separator, columns.Select(Function(column) column.Caption))}.Concat(
                Nodes.Select(Function(node) String.Join(options.Separator, columns.Select(Function(column) node.GetDisplayText(column)))))
            File.WriteAllLines(filePath, lines, options.Encoding)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Columns

    Public Class TreeListColumnOptions
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowMoveToCustomizationForm As Boolean = True
        Public Property AllowSize As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property ShowInCustomizationForm As Boolean = True
    End Class

    Public Class TreeListColumnFilterOptions
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    ''' <summary>A column: hidden unless Visible, shown in VisibleIndex order.</summary>
    Public Class TreeListColumn
        Public Property Name As String
        Public Property Caption As String
        Public Property FieldName As String
        ''' <summary>
        ''' Visible and VisibleIndex are independent here, so a column with VisibleIndex 0 stays
        ''' hidden until Visible is set. DevExpress keeps them in step, and setting VisibleIndex to
        ''' 0 or more shows the column.
        ''' </summary>
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 50
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New TreeListColumnOptions
        Public ReadOnly Property OptionsFilter As New TreeListColumnFilterOptions
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Nodes

    ''' <summary>A row: its values by column index, shown in the ListView item it owns.</summary>
    Public Class TreeListNode
        Private ReadOnly tree As TreeList
        Private ReadOnly values As Object()
        Friend ReadOnly Item As New ListViewItem

        Friend Sub New(tree As TreeList, values As Object())
            Me.tree = tree
            Me.values = values
            Array.Resize(Me.values, Math.Max(values.Length, tree.Columns.Count))
            Item.Tag = Me
            ShowValues()
        End Sub

        Public Function GetValue(columnIndex As Integer) As Object
            Return values(columnIndex)
        End Function

        Public Sub SetValue(columnIndex As Integer, value As Object)
            values(columnIndex) = value
            ShowValues()
        End Sub

        Friend Function GetDisplayText(column As TreeListColumn) As String
            Return If(values(tree.Columns.IndexOf(column)), "").ToString()
        End Function

        Private Sub ShowValues()
            Dim texts = tree.VisibleColumns.Select(AddressOf GetDisplayText).ToList()
            For i = 0 To texts.Count - 1
                If i < Item.SubItems.Count Then Item.SubItems(i).Text = texts(i) Else Item.SubItems.Add(texts(i))
            Next
        End Sub
    End Class

    ''' <summary>The rows, in order.</summary>
    Public Class TreeListNodes
        Implements IEnumerable(Of TreeListNode)
        Private ReadOnly tree As TreeList

        Friend Sub New(tree As TreeList)
            Me.tree = tree
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return tree.Items.Count
            End Get
        End Property

        Public Sub Remove(node As TreeListNode)
            If tree.FocusedNode Is node Then tree.FocusedNode = Nothing
            tree.Items.Remove(node.Item)
        End Sub

        Public Sub Clear()
            tree.FocusedNode = Nothing
            tree.Items.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of TreeListNode) Implements IEnumerable(Of TreeListNode).GetEnumerator
            Return tree.Items.Cast(Of ListViewItem)().Select(Function(item) CType(item.Tag, TreeListNode)).GetEnumerator()
        End Function

        Private Function GetEnumeratorOfObjects() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraPrinting

    Public Enum TextExportMode
        Value
        Text
    End Enum

    Public Class TextExportOptions
        Public Sub New(separator As String, encoding As Text.Encoding, textExportMode As TextExportMode)
            Me.Separator = separator
            Me.Encoding = encoding
            Me.TextExportMode = textExportMode
        End Sub

        Public ReadOnly Property Separator As String
        Public ReadOnly Property Encoding As Text.Encoding
        Public ReadOnly Property TextExportMode As TextExportMode
    End Class

End Namespace
