' Provides small WinForms helpers: a combo box entry that shows one string and carries another as
' a tag, a wrapper and comparer for sorting ListView rows by one column, a TreeNode subclass that
' reorders its children by text, and three double-buffered control subclasses. The comparer reads
' the wrapper's item and column fields directly, so the two classes work as a pair. The ListView,
' Panel and TreeView subclasses share the same constructor styles and message check, and the
' TreeView one also discards double-click messages.
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles
Imports System.ComponentModel
Imports System.Drawing.Design

Public Class ComboBoxItem
    Private _tag As String
    Private _text As String

    Public Sub New(ByVal tag As String, ByVal text As String)
        Me._tag = tag
        Me._text = text
    End Sub
    ''' <summary>
    ''' The combo box displays whatever ToString returns, so the visible text is _text while the tag
    ''' stays hidden for lookups.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me._text
    End Function
    Public Property Tag() As String
        Get
            Return Me._tag
        End Get
        Set(ByVal value As String)
            Me._tag = value
        End Set
    End Property
End Class

''' <summary>
''' Pairs a row with the column index to sort on; SortComparer expects every wrapper it compares to
''' hold the same column.
''' </summary>
Public Class SortWrapper
    Friend sortItem As ListViewItem
    Friend sortColumn As Integer
    Public Sub New(ByVal Item As ListViewItem, ByVal iColumn As Integer)
        Me.sortItem = Item
        Me.sortColumn = iColumn
    End Sub
    Public ReadOnly Property Text() As String
        Get
            Return Me.sortItem.SubItems(Me.sortColumn).Text
        End Get
    End Property

    Public Class SortComparer
        Implements IComparer

        Private ascending As Boolean

        Public Sub New(ByVal asc As Boolean)
            ascending = asc
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim item1 As SortWrapper = DirectCast(x, SortWrapper)
            Dim item2 As SortWrapper = DirectCast(y, SortWrapper)
            Dim val1 As String = item1.sortItem.SubItems(item1.sortColumn).Text
            Dim val2 As String = item2.sortItem.SubItems(item2.sortColumn).Text
            Dim ival1 As Integer
            Dim ival2 As Integer

            ' The column is taken from the first item only. Column 0 and columns 2 and up compare
            ' as integers, and column 1 compares as text.
            Select Case item1.sortColumn
                Case 0
                    ' Empty cells count as 100 here, so ascending order puts an empty cell after
                    ' "5" (100 vs 5), and descending order flips the sign to put it first.
                    ival1 = CType(If(val1 = "", "100", val1), Integer)
                    ival2 = CType(If(val2 = "", "100", val2), Integer)
                    Return ival1.CompareTo(ival2) * If(ascending, 1, -1)
                Case 1
                    Return val1.CompareTo(val2) * If(ascending, 1, -1)
                Case Else
                    ' Here empty cells count as 0, so in ascending order they sort before any
                    ' positive value.
                    ival1 = CType(If(val1 = "", "0", val1), Integer)
                    ival2 = CType(If(val2 = "", "0", val2), Integer)
                    Return ival1.CompareTo(ival2) * If(ascending, 1, -1)
            End Select
        End Function

    End Class
End Class

Public Class TreeNodeItem
    Inherits TreeNode
    Implements IComparable(Of TreeNodeItem)

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal text As String)
        MyBase.New(text)
    End Sub

    Public Sub Sort()
        ' Passing Nothing makes Array.Sort fall back to CompareTo below, which orders all children
        ' by Text.
        Sort(0, Nodes.Count, Nothing)
    End Sub

    Public Sub Sort(ByVal index As Integer, ByVal count As Integer, _
     ByVal comparer As IComparer(Of TreeNodeItem))

        ' Every child must be a TreeNodeItem, because CopyTo fills a TreeNodeItem array; with no
        ' children the array is empty.
        Dim nodeArray(Nodes.Count - 1) As TreeNodeItem
        Nodes.CopyTo(nodeArray, 0)
        Array.Sort(nodeArray, index, count, comparer)
        ' Clearing and re-adding is how the new order reaches the tree; nodes outside index to
        ' index+count keep their positions.
        Nodes.Clear()
        Nodes.AddRange(nodeArray)

    End Sub

    Public Function CompareTo(ByVal other As TreeNodeItem) As Integer _
     Implements IComparable(Of TreeNodeItem).CompareTo

        Return Me.Text.CompareTo(other.Text)
    End Function
End Class

Public Class ListViewEX '"My" ListView class (I think I'll call it MListView :)
    Inherits ListView
    Public Sub New()
        ' EnableNotifyMessage is what makes the control call OnNotifyMessage below.
        Me.SetStyle(ControlStyles.EnableNotifyMessage Or _
            ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint _
            , True) 'This avoids flickering
    End Sub

    Protected Overrides Sub OnNotifyMessage(ByVal m As Message)
        'Filter out the WM_ERASEBKGND message, this is another way to avoid flickering
        If m.Msg <> &H14 Then  ' WM_ERASEBKGND Then
            MyBase.OnNotifyMessage(m)
        End If
    End Sub

End Class

Public Class PanelEX
    Inherits Panel
    Public Sub New()
        Me.SetStyle(ControlStyles.EnableNotifyMessage Or _
            ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint _
            , True) 'This avoids flickering
    End Sub

    Protected Overrides Sub OnNotifyMessage(ByVal m As Message)
        'Filter out the WM_ERASEBKGND message, this is another way to avoid flickering
        If m.Msg <> &H14 Then  ' WM_ERASEBKGND Then
            MyBase.OnNotifyMessage(m)
        End If
    End Sub

End Class

Public Class TreeViewEX
    Inherits TreeView
    Public Sub New()
        ' Default setting
        Me.SetStyle(ControlStyles.EnableNotifyMessage Or _
            ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint _
           , True)
    End Sub
    Protected Overrides Sub OnNotifyMessage(ByVal m As Message)
        If m.Msg <> &H14 Then
            MyBase.OnNotifyMessage(m)
        End If
    End Sub
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Suppress WM_LBUTTONDBLCLK messages
        If m.Msg = 515& Then
            m.Result = IntPtr.Zero
            Return
        End If
        MyBase.WndProc(m)
    End Sub
End Class
