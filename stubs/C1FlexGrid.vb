' Replaces the commercial grid control C1.Win.C1FlexGrid.C1FlexGrid (ComponentOne FlexGrid) used
' by AutoForm: an owner-drawn grid of cells laid out from column widths and row heights, with
' hit testing and repainting of cell ranges. Only what AutoForm uses.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace Global.C1.Win.C1FlexGrid.Util.BaseControls
    Public Enum BorderStyleEnum
        None
    End Enum
End Namespace

Namespace Global.C1.Win.C1FlexGrid

    Public Enum AllowDraggingEnum
        None
    End Enum
    Public Enum AllowSortingEnum
        None
    End Enum
    Public Enum AllowResizingEnum
        None
    End Enum
    Public Enum AllowMergingEnum
        None
    End Enum
    Public Enum SelectionModeEnum
        Cell
    End Enum
    Public Enum HighLightEnum
        Never
    End Enum
    Public Enum DrawModeEnum
        OwnerDraw
    End Enum
    Public Enum BorderStyleEnum
        None
    End Enum
    Public Enum CellStyleEnum
        Normal
        EmptyArea
    End Enum

    Public Class C1FlexGrid
        Inherits Control

        Public Event OwnerDrawCell(sender As Object, e As OwnerDrawCellEventArgs)

        Public ReadOnly Rows As New RowColCollection(Of Row)
        Public ReadOnly Cols As New RowColCollection(Of Column)

        ' Settings AutoForm makes once; the grid has no editing, dragging, sorting, resizing,
        ' merging, selection display, border or scroll bars, and always draws through OwnerDrawCell.
        Public AllowEditing As Boolean
        Public AllowDragging As AllowDraggingEnum
        Public AllowSorting As AllowSortingEnum
        Public AllowResizing As AllowResizingEnum
        Public AllowMerging As AllowMergingEnum
        Public SelectionMode As SelectionModeEnum
        Public HighLight As HighLightEnum
        Public ShowCursor As Boolean
        Public ExtendLastCol As Boolean
        Public DrawMode As DrawModeEnum
        Public BorderStyle As Util.BaseControls.BorderStyleEnum
        Public ScrollBars As ScrollBars

        Private ReadOnly _Styles() As CellStyle = {New CellStyle(SystemColors.Window), New CellStyle(SystemColors.AppWorkspace)}

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property Styles(pKind As CellStyleEnum) As CellStyle
            Get
                Return _Styles(pKind)
            End Get
        End Property

        ''' <summary>
        ''' Offsets are summed from the control's top-left corner with no scroll offset, so row 0,
        ''' column 0 always starts at (0,0); C1FlexGrid shifts the rectangle by its current scroll
        ''' position.
        ''' </summary>
        Public Function GetCellRect(pRow As Integer, pCol As Integer) As Rectangle
            Return New Rectangle(Cols.Start(pCol), Rows.Start(pRow), Cols.SizeOf(pCol), Rows.SizeOf(pRow))
        End Function

        Public Function HitTest(x As Integer, y As Integer) As HitTestInfo
            Dim r As Integer = Rows.IndexAt(y)
            Dim c As Integer = Cols.IndexAt(x)
            If r < 0 OrElse c < 0 Then
                r = -1
                c = -1
            End If
            Return New HitTestInfo(r, c)
        End Function

        Public Overloads Sub Invalidate(pRow1 As Integer, pCol1 As Integer, pRow2 As Integer, pCol2 As Integer)
            Invalidate(Rectangle.Union(GetCellRect(pRow1, pCol1), GetCellRect(pRow2, pCol2)))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim w As Integer = Cols.Start(Cols.Count)
            Dim h As Integer = Rows.Start(Rows.Count)
            Using b As New SolidBrush(Styles(CellStyleEnum.EmptyArea).BackColor)
                g.FillRectangle(b, w, 0, Width - w, Height)
                g.FillRectangle(b, 0, h, w, Height - h)
            End Using
            Dim y As Integer = 0
            For r As Integer = 0 To Rows.Count - 1
                Dim x As Integer = 0
                For c As Integer = 0 To Cols.Count - 1
                    Dim rc As New Rectangle(x, y, Cols.SizeOf(c), Rows.SizeOf(r))
                    If rc.IntersectsWith(e.ClipRectangle) Then
                        Dim st As GraphicsState = g.Save()
                        g.SetClip(rc, CombineMode.Intersect)
                        Dim a As New OwnerDrawCellEventArgs(g, rc, r, c)
                        RaiseEvent OwnerDrawCell(Me, a)
                        ' When a handler leaves Handled false, this stub only fills the cell with
                        ' the Normal style's back colour, whereas C1FlexGrid then draws the cell's
                        ' own content and borders itself.
                        If Not a.Handled Then
                            Using b As New SolidBrush(Styles(CellStyleEnum.Normal).BackColor)
                                g.FillRectangle(b, rc)
                            End Using
                        End If
                        g.Restore(st)
                    End If
                    x += rc.Width
                Next
                y += Rows.SizeOf(r)
            Next
            MyBase.OnPaint(e)
        End Sub
    End Class

    ''' <summary>A row or column; Size is its height or width.</summary>
    Public Class RowCol
        Friend Size As Integer
    End Class

    Public Class Row
        Inherits RowCol
        Public Property Height As Integer
            Get
                Return Size
            End Get
            Set(value As Integer)
                Size = value
            End Set
        End Property
    End Class

    Public Class Column
        Inherits RowCol
        Public Property Width As Integer
            Get
                Return Size
            End Get
            Set(value As Integer)
                Size = value
            End Set
        End Property
    End Class

    Public Class RowColCollection(Of T As {RowCol, New})
        Private ReadOnly _Items As New List(Of T)
        ''' <summary>
        ''' Fixed is stored but never read, so every row and column is sized, drawn and hit-tested
        ''' alike; in C1FlexGrid the fixed rows and columns are headers that do not scroll and use
        ''' their own style.
        ''' </summary>
        Public Fixed As Integer
        Public MinSize As Integer

        Public Property Count As Integer
            Get
                Return _Items.Count
            End Get
            Set(value As Integer)
                Do While _Items.Count < value
                    _Items.Add(New T)
                Loop
                If _Items.Count > value Then _Items.RemoveRange(value, _Items.Count - value)
            End Set
        End Property

        Default Public ReadOnly Property Item(i As Integer) As T
            Get
                Return _Items(i)
            End Get
        End Property

        Friend Function SizeOf(i As Integer) As Integer
            Return Math.Max(_Items(i).Size, MinSize)
        End Function

        ''' <summary>Offset of line i from the grid's edge (i = Count gives the total).</summary>
        Friend Function Start(i As Integer) As Integer
            Dim p As Integer = 0
            For k As Integer = 0 To i - 1
                p += SizeOf(k)
            Next
            Return p
        End Function

        ''' <summary>The line containing offset p, or -1.</summary>
        Friend Function IndexAt(p As Integer) As Integer
            If p < 0 Then Return -1
            For k As Integer = 0 To Count - 1
                p -= SizeOf(k)
                If p < 0 Then Return k
            Next
            Return -1
        End Function
    End Class

    Public Class CellStyle
        Public BackColor As Color
        Public ReadOnly Border As New CellBorder
        Public Sub New(pBackColor As Color)
            BackColor = pBackColor
        End Sub
    End Class

    Public Class CellBorder
        Public Style As BorderStyleEnum
    End Class

    Public Structure HitTestInfo
        Public ReadOnly Row As Integer
        Public ReadOnly Column As Integer
        Public Sub New(pRow As Integer, pColumn As Integer)
            Row = pRow
            Column = pColumn
        End Sub
    End Structure

    Public Class OwnerDrawCellEventArgs
        Inherits EventArgs
        Public ReadOnly Graphics As Graphics
        Public ReadOnly Bounds As Rectangle
        Public ReadOnly Row As Integer
        Public ReadOnly Col As Integer
        ' This grid never measures cells, so handlers are only called to paint.
        Public ReadOnly Measuring As Boolean = False
        Public Handled As Boolean
        Public Sub New(pGraphics As Graphics, pBounds As Rectangle, pRow As Integer, pCol As Integer)
            Graphics = pGraphics
            Bounds = pBounds
            Row = pRow
            Col = pCol
        End Sub
    End Class

End Namespace
