' STAND-IN for the ActiveX control Microsoft FlexGrid (AxMSFlexGridLib.AxMSFlexGrid and the enums of
' MSFlexGridLib). ActiveX/COM can't be had under Mono, so this is a managed Windows Forms control with
' the members the forms call. It keeps the cells, draws them (fixed rows and columns apart), keeps the
' current cell, moves it with the arrow keys and the mouse, scrolls, and raises KeyPressEvent,
' EnterCell, LeaveCell, DblClick and Scroll. Sizes are in twips (15 to a pixel). OcxState is accepted
' and ignored; as the designers' saved state is lost with it, writing to a column past Cols adds the
' column instead of failing, and FixedRows/FixedCols past Rows/Cols add rows/columns (the designers
' set the fixed counts that their forms rely on).

Namespace Global.MSFlexGridLib
    Public Enum AlignmentSettings
        flexAlignLeftTop = 0
        flexAlignLeftCenter = 1
        flexAlignLeftBottom = 2
        flexAlignCenterTop = 3
        flexAlignCenterCenter = 4
        flexAlignCenterBottom = 5
        flexAlignRightTop = 6
        flexAlignRightCenter = 7
        flexAlignRightBottom = 8
        flexAlignGeneral = 9
    End Enum

    Public Enum MergeCellsSettings
        flexMergeNever = 0
        flexMergeFree = 1
        flexMergeRestrictRows = 2
        flexMergeRestrictColumns = 3
        flexMergeRestrictAll = 4
    End Enum
End Namespace

Namespace Global.AxMSFlexGridLib
    Public Class DMSFlexGridEvents_KeyPressEvent
        Public keyAscii As Short
        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class

    Public Delegate Sub DMSFlexGridEvents_KeyPressEventHandler(ByVal sender As Object, ByVal e As DMSFlexGridEvents_KeyPressEvent)

    ''' <summary>The grid itself. Its indexed properties sit here so that AxMSFlexGrid can also
    ''' offer them as get_/set_ methods, as the forms call them both ways.</summary>
    Public MustInherit Class AxMSFlexGridBase
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const TPP As Integer = 15
        Private Const DefaultColPx As Integer = 64
        Private Const Pad As Integer = 2
        Private Const B As Integer = 1

        Private Class GridRow
            Public Text As String()
            Public Back As Color()
            Public Bold As Boolean()
            Public Align As Short()
            Public Height As Integer = -1
            Public Merge As Boolean
            Public Sub New(ByVal n As Integer)
                Text = New String() {} : Back = New Color() {} : Bold = New Boolean() {} : Align = New Short() {}
                Resize(n)
            End Sub
            Public Sub Resize(ByVal n As Integer)
                Dim old As Integer = Text.Length
                ReDim Preserve Text(n - 1) : ReDim Preserve Back(n - 1) : ReDim Preserve Bold(n - 1) : ReDim Preserve Align(n - 1)
                For i As Integer = old To n - 1
                    Text(i) = "" : Back(i) = Color.Empty : Bold(i) = False : Align(i) = -1
                Next
            End Sub
            Public Sub ClearCells()
                For i As Integer = 0 To Text.Length - 1
                    Text(i) = "" : Back(i) = Color.Empty : Bold(i) = False : Align(i) = -1
                Next
            End Sub
        End Class

        Private mRows As New List(Of GridRow)
        Private mColWidth As New List(Of Integer)
        Private mColAlign As New List(Of Short)
        Private mCols As Integer
        Private mFixedRows As Integer = 1
        Private mFixedCols As Integer = 1
        Private mRow As Integer = 1
        Private mCol As Integer = 1
        Private mRowSel As Integer = 1
        Private mColSel As Integer = 1
        Private mTopRow As Integer = 1
        Private mLeftCol As Integer = 1
        Private mMerge As MSFlexGridLib.MergeCellsSettings = MSFlexGridLib.MergeCellsSettings.flexMergeNever
        Private mFormat As String = ""
        Private mState As AxHost.State
        Private mDragging As Boolean
        Private WithEvents vs As New VScrollBar
        Private WithEvents hs As New HScrollBar
        Private mSyncing As Boolean
        Private mDefaultRowPx As Integer = 16

        Public Event KeyPressEvent As DMSFlexGridEvents_KeyPressEventHandler
        Public Event EnterCell As EventHandler
        Public Event LeaveCell As EventHandler
        Public Event DblClick As EventHandler
        Public Event Scroll As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            mDefaultRowPx = Font.Height + 3
            BackColor = SystemColors.Window
            ForeColor = SystemColors.WindowText
            vs.Visible = False : hs.Visible = False
            vs.TabStop = False : hs.TabStop = False
            Controls.Add(vs) : Controls.Add(hs)
            Cols = 2
            Rows = 2
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            UpdateScroll()
        End Sub

        ''' <summary>The ActiveX control's saved properties: kept, not read.</summary>
        <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property OcxState As AxHost.State
            Get
                Return mState
            End Get
            Set(ByVal value As AxHost.State)
                mState = value
            End Set
        End Property

#Region "Cell store"
        Public Property Rows As Integer
            Get
                Return mRows.Count
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then Throw New ArgumentException("Invalid Rows value")
                While mRows.Count < value
                    mRows.Add(New GridRow(mCols))
                End While
                If mRows.Count > value Then mRows.RemoveRange(value, mRows.Count - value)
                If mFixedRows > value Then mFixedRows = value
                Reclamp()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mCols
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then Throw New ArgumentException("Invalid Cols value")
                mCols = value
                For Each r As GridRow In mRows
                    r.Resize(value)
                Next
                While mColWidth.Count < value
                    mColWidth.Add(-1) : mColAlign.Add(CShort(MSFlexGridLib.AlignmentSettings.flexAlignGeneral))
                End While
                If mColWidth.Count > value Then
                    mColWidth.RemoveRange(value, mColWidth.Count - value)
                    mColAlign.RemoveRange(value, mColAlign.Count - value)
                End If
                If mFixedCols > value Then mFixedCols = value
                Reclamp()
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return mFixedRows
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then Throw New ArgumentException("Invalid FixedRows value")
                If value > Rows Then Rows = value
                mFixedRows = value
                Reclamp()
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return mFixedCols
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then Throw New ArgumentException("Invalid FixedCols value")
                If value > Cols Then Cols = value
                mFixedCols = value
                Reclamp()
            End Set
        End Property

        Private Sub Reclamp()
            mRow = Math.Max(0, Math.Min(mRow, Rows - 1))
            mRowSel = Math.Max(0, Math.Min(mRowSel, Rows - 1))
            mCol = Math.Max(0, Math.Min(mCol, mCols - 1))
            mColSel = Math.Max(0, Math.Min(mColSel, mCols - 1))
            mTopRow = Math.Max(mFixedRows, Math.Min(mTopRow, MaxTopRow()))
            mLeftCol = Math.Max(mFixedCols, Math.Min(mLeftCol, MaxLeftCol()))
            UpdateScroll()
            Invalidate()
        End Sub

        Private Sub CheckRow(ByVal r As Integer)
            If r < 0 OrElse r >= Rows Then Throw New ArgumentException("Subscript out of range (row " & r & ")")
        End Sub

        ''' <summary>A column written past Cols is added (the column count came from the lost OcxState).</summary>
        Private Sub EnsureCol(ByVal c As Integer)
            If c < 0 Then Throw New ArgumentException("Subscript out of range (column " & c & ")")
            If c >= mCols Then Cols = c + 1
        End Sub

        Public Property TextMatrix(ByVal row As Integer, ByVal col As Integer) As String
            Get
                CheckRow(row)
                If col < 0 Then Throw New ArgumentException("Subscript out of range (column " & col & ")")
                If col >= mCols Then Return ""
                Return mRows(row).Text(col)
            End Get
            Set(ByVal value As String)
                CheckRow(row)
                EnsureCol(col)
                mRows(row).Text(col) = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If mRows Is Nothing OrElse mRow >= mRows.Count OrElse mCol >= mCols Then Return ""
                Return mRows(mRow).Text(mCol)
            End Get
            Set(ByVal value As String)
                If mRows Is Nothing Then Return
                TextMatrix(mRow, mCol) = value
            End Set
        End Property

        Public Property ColWidth(ByVal index As Integer) As Integer
            Get
                If index < 0 Then Throw New ArgumentException("Subscript out of range")
                Return ColPx(index) * TPP
            End Get
            Set(ByVal value As Integer)
                EnsureCol(index)
                mColWidth(index) = value
                Reclamp()
            End Set
        End Property

        Public Property RowHeight(ByVal index As Integer) As Integer
            Get
                CheckRow(index)
                Return RowPx(index) * TPP
            End Get
            Set(ByVal value As Integer)
                CheckRow(index)
                mRows(index).Height = value
                Reclamp()
            End Set
        End Property

        Public Property ColAlignment(ByVal index As Integer) As Short
            Get
                If index < 0 OrElse index >= mCols Then Return CShort(MSFlexGridLib.AlignmentSettings.flexAlignGeneral)
                Return mColAlign(index)
            End Get
            Set(ByVal value As Short)
                EnsureCol(index)
                mColAlign(index) = value
                Invalidate()
            End Set
        End Property

        Public Property MergeRow(ByVal index As Integer) As Boolean
            Get
                CheckRow(index)
                Return mRows(index).Merge
            End Get
            Set(ByVal value As Boolean)
                CheckRow(index)
                mRows(index).Merge = value
                Invalidate()
            End Set
        End Property

        Public Property MergeCells As MSFlexGridLib.MergeCellsSettings
            Get
                Return mMerge
            End Get
            Set(ByVal value As MSFlexGridLib.MergeCellsSettings)
                mMerge = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Clears the text and the formatting of every cell; rows, columns and sizes stay.</summary>
        Public Sub Clear()
            For Each r As GridRow In mRows
                r.ClearCells()
            Next
            Invalidate()
        End Sub

        Public Sub RemoveItem(ByVal index As Integer)
            CheckRow(index)
            If Rows - 1 <= mFixedRows AndAlso index >= mFixedRows Then Throw New InvalidOperationException("Cannot remove last non-fixed row")
            mRows.RemoveAt(index)
            If mFixedRows > Rows Then mFixedRows = Rows
            Reclamp()
        End Sub

        ''' <summary>Captions separated by |, each led by &lt; ^ or &gt; for the column's alignment;
        ''' after a ; the captions of the rows. Sets Cols (and Rows when needed), the fixed row's text
        ''' and each column's width to its caption.</summary>
        Public Property FormatString As String
            Get
                Return mFormat
            End Get
            Set(ByVal value As String)
                mFormat = If(value, "")
                Dim colPart As String = mFormat, rowPart As String = Nothing
                Dim semi As Integer = mFormat.IndexOf(";"c)
                If semi >= 0 Then colPart = mFormat.Substring(0, semi) : rowPart = mFormat.Substring(semi + 1)
                If semi <> 0 Then
                    Dim caps As String() = colPart.Split("|"c)
                    Cols = caps.Length
                    If Rows = 0 Then Rows = 1
                    For i As Integer = 0 To caps.Length - 1
                        Dim cap As String = caps(i)
                        If cap.Length > 0 AndAlso "<^>".IndexOf(cap(0)) >= 0 Then
                            Select Case cap(0)
                                Case "<"c : mColAlign(i) = CShort(MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter)
                                Case "^"c : mColAlign(i) = CShort(MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                                Case ">"c : mColAlign(i) = CShort(MSFlexGridLib.AlignmentSettings.flexAlignRightCenter)
                            End Select
                            cap = cap.Substring(1)
                        End If
                        mRows(0).Text(i) = cap
                        mColWidth(i) = CaptionPx(cap) * TPP
                    Next
                End If
                If rowPart IsNot Nothing Then
                    Dim caps As String() = rowPart.Split("|"c)
                    If mCols = 0 Then Cols = 1
                    If Rows < caps.Length Then Rows = caps.Length
                    Dim w As Integer = 0
                    For i As Integer = 0 To caps.Length - 1
                        If i > 0 OrElse semi = 0 OrElse caps(i) <> "" Then mRows(i).Text(0) = caps(i)
                        w = Math.Max(w, CaptionPx(caps(i)))
                    Next
                    mColWidth(0) = Math.Max(mColWidth(0), w * TPP)
                End If
                Reclamp()
            End Set
        End Property

        Private Function CaptionPx(ByVal s As String) As Integer
            Return TextRenderer.MeasureText(s, Font).Width + 2 * Pad + 2
        End Function
#End Region

#Region "Current cell and selection"
        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                CheckRow(value)
                MoveTo(value, mCol)
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal value As Integer)
                EnsureCol(value)
                MoveTo(mRow, value)
            End Set
        End Property

        Public Property ColSel As Integer
            Get
                Return mColSel
            End Get
            Set(ByVal value As Integer)
                EnsureCol(value)
                mColSel = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Makes (r, c) the current cell; LeaveCell before and EnterCell after a change (as
        ''' with the control, no EnterCell on a row inside the fixed rows). The selection shrinks to
        ''' the cell.</summary>
        Private Sub MoveTo(ByVal r As Integer, ByVal c As Integer)
            If r = mRow AndAlso c = mCol Then
                mRowSel = r : mColSel = c
                Invalidate()
                Return
            End If
            RaiseEvent LeaveCell(Me, EventArgs.Empty)
            mRow = r : mCol = c : mRowSel = r : mColSel = c
            Invalidate()
            If r >= mFixedRows Then RaiseEvent EnterCell(Me, EventArgs.Empty)
        End Sub

        Public Property TopRow As Integer
            Get
                Return mTopRow
            End Get
            Set(ByVal value As Integer)
                CheckRow(value)
                SetTop(value, mLeftCol)
            End Set
        End Property

        Private Sub SetTop(ByVal top As Integer, ByVal left As Integer)
            top = Math.Max(mFixedRows, Math.Min(top, MaxTopRow()))
            left = Math.Max(mFixedCols, Math.Min(left, MaxLeftCol()))
            If top = mTopRow AndAlso left = mLeftCol Then Return
            mTopRow = top : mLeftCol = left
            UpdateScroll()
            Invalidate()
            RaiseEvent Scroll(Me, EventArgs.Empty)
        End Sub

        Private ReadOnly Property CurRow As GridRow
            Get
                If mRow < mRows.Count Then Return mRows(mRow)
                Throw New ArgumentException("No current cell")
            End Get
        End Property

        Public Property CellBackColor As Color
            Get
                Dim c As Color = CurRow.Back(mCol)
                Return If(c.IsEmpty, BackColor, c)
            End Get
            Set(ByVal value As Color)
                CurRow.Back(mCol) = value
                Invalidate()
            End Set
        End Property

        Public Property CellFontBold As Boolean
            Get
                Return CurRow.Bold(mCol)
            End Get
            Set(ByVal value As Boolean)
                CurRow.Bold(mCol) = value
                Invalidate()
            End Set
        End Property

        Public Property CellAlignment As Short
            Get
                Dim a As Short = CurRow.Align(mCol)
                Return If(a < 0, ColAlignment(mCol), a)
            End Get
            Set(ByVal value As Short)
                CurRow.Align(mCol) = value
                Invalidate()
            End Set
        End Property

        ' Position and size of the current cell in twips, from the control's top left corner. Reading
        ' them scrolls the cell into view, as the forms lay an editor over it.
        Public ReadOnly Property CellLeft As Integer
            Get
                ShowCell(mRow, mCol)
                Return ColX(mCol) * TPP
            End Get
        End Property

        Public ReadOnly Property CellTop As Integer
            Get
                ShowCell(mRow, mCol)
                Return RowY(mRow) * TPP
            End Get
        End Property

        Public ReadOnly Property CellWidth As Integer
            Get
                Return ColPx(mCol) * TPP
            End Get
        End Property

        Public ReadOnly Property CellHeight As Integer
            Get
                Return RowPx(mRow) * TPP
            End Get
        End Property
#End Region

#Region "Geometry"
        Private Function ColPx(ByVal c As Integer) As Integer
            If c >= mCols OrElse mColWidth(c) < 0 Then Return DefaultColPx
            Return mColWidth(c) \ TPP
        End Function

        Private Function RowPx(ByVal r As Integer) As Integer
            If r >= mRows.Count OrElse mRows(r).Height < 0 Then Return mDefaultRowPx
            Return mRows(r).Height \ TPP
        End Function

        Private Function FixedW() As Integer
            Dim w As Integer = 0
            For c As Integer = 0 To mFixedCols - 1 : w += ColPx(c) : Next
            Return w
        End Function

        Private Function FixedH() As Integer
            Dim h As Integer = 0
            For r As Integer = 0 To mFixedRows - 1 : h += RowPx(r) : Next
            Return h
        End Function

        Private Function AreaW() As Integer
            Return ClientSize.Width - 2 * B - If(vs.Visible, vs.Width, 0)
        End Function

        Private Function AreaH() As Integer
            Return ClientSize.Height - 2 * B - If(hs.Visible, hs.Height, 0)
        End Function

        ''' <summary>Left edge (pixels) of column c as drawn now.</summary>
        Private Function ColX(ByVal c As Integer) As Integer
            Dim x As Integer = B
            If c < mFixedCols Then
                For i As Integer = 0 To c - 1 : x += ColPx(i) : Next
            Else
                x += FixedW()
                If c >= mLeftCol Then
                    For i As Integer = mLeftCol To c - 1 : x += ColPx(i) : Next
                Else
                    For i As Integer = c To mLeftCol - 1 : x -= ColPx(i) : Next
                End If
            End If
            Return x
        End Function

        Private Function RowY(ByVal r As Integer) As Integer
            Dim y As Integer = B
            If r < mFixedRows Then
                For i As Integer = 0 To r - 1 : y += RowPx(i) : Next
            Else
                y += FixedH()
                If r >= mTopRow Then
                    For i As Integer = mTopRow To r - 1 : y += RowPx(i) : Next
                Else
                    For i As Integer = r To mTopRow - 1 : y -= RowPx(i) : Next
                End If
            End If
            Return y
        End Function

        ''' <summary>The highest top row that still fills the area down to the last row.</summary>
        Private Function MaxTopRow() As Integer
            Dim room As Integer = AreaH() - FixedH()
            Dim r As Integer = Rows - 1
            Dim used As Integer = 0
            While r >= mFixedRows
                used += RowPx(r)
                If used > room Then Exit While
                r -= 1
            End While
            Return Math.Max(mFixedRows, Math.Min(r + 1, Rows - 1))
        End Function

        Private Function MaxLeftCol() As Integer
            Dim room As Integer = AreaW() - FixedW()
            Dim c As Integer = mCols - 1
            Dim used As Integer = 0
            While c >= mFixedCols
                used += ColPx(c)
                If used > room Then Exit While
                c -= 1
            End While
            Return Math.Max(mFixedCols, Math.Min(c + 1, mCols - 1))
        End Function

        Private Sub ShowCell(ByVal r As Integer, ByVal c As Integer)
            Dim top As Integer = mTopRow, left As Integer = mLeftCol
            If r >= mFixedRows Then
                If r < top Then top = r
                While top < r AndAlso RowY(r) - RowY(top) + FixedH() + RowPx(r) > AreaH()
                    top += 1
                End While
            End If
            If c >= mFixedCols Then
                If c < left Then left = c
                Dim w As Integer
                Do
                    w = FixedW()
                    For i As Integer = left To c : w += ColPx(i) : Next
                    If w <= AreaW() OrElse left >= c Then Exit Do
                    left += 1
                Loop
            End If
            SetTop(top, left)
        End Sub

        Private Sub UpdateScroll()
            If vs Is Nothing OrElse mRows Is Nothing Then Return
            mSyncing = True
            Dim w As Integer = ClientSize.Width - 2 * B, h As Integer = ClientSize.Height - 2 * B
            ' Summed only as far as the area, which is all the comparisons below need.
            Dim rowsH As Integer = 0, colsW As Integer = 0
            For r As Integer = 0 To Rows - 1
                rowsH += RowPx(r)
                If rowsH > h Then Exit For
            Next
            For c As Integer = 0 To mCols - 1
                colsW += ColPx(c)
                If colsW > w Then Exit For
            Next
            Dim needV As Boolean = rowsH > h, needH As Boolean = colsW > w
            If needV AndAlso Not needH Then needH = colsW > w - SystemInformation.VerticalScrollBarWidth
            If needH AndAlso Not needV Then needV = rowsH > h - SystemInformation.HorizontalScrollBarHeight
            vs.Visible = needV : hs.Visible = needH
            Dim sw As Integer = SystemInformation.VerticalScrollBarWidth, sh As Integer = SystemInformation.HorizontalScrollBarHeight
            vs.SetBounds(ClientSize.Width - B - sw, B, sw, Math.Max(0, h - If(needH, sh, 0)))
            hs.SetBounds(B, ClientSize.Height - B - sh, Math.Max(0, w - If(needV, sw, 0)), sh)
            If needV Then
                Dim maxTop As Integer = MaxTopRow()
                Dim page As Integer = Math.Max(1, Rows - maxTop)
                vs.Minimum = mFixedRows
                vs.Maximum = Math.Max(mFixedRows, maxTop + page - 1)
                vs.LargeChange = page
                vs.SmallChange = 1
                vs.Value = Math.Max(vs.Minimum, Math.Min(mTopRow, maxTop))
            ElseIf mTopRow <> mFixedRows Then
                mTopRow = mFixedRows
            End If
            If needH Then
                Dim maxLeft As Integer = MaxLeftCol()
                Dim page As Integer = Math.Max(1, mCols - maxLeft)
                hs.Minimum = mFixedCols
                hs.Maximum = Math.Max(mFixedCols, maxLeft + page - 1)
                hs.LargeChange = page
                hs.SmallChange = 1
                hs.Value = Math.Max(hs.Minimum, Math.Min(mLeftCol, maxLeft))
            ElseIf mLeftCol <> mFixedCols Then
                mLeftCol = mFixedCols
            End If
            mSyncing = False
        End Sub

        Private Sub vs_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles vs.ValueChanged
            If Not mSyncing Then SetTop(vs.Value, mLeftCol)
        End Sub

        Private Sub hs_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles hs.ValueChanged
            If Not mSyncing Then SetTop(mTopRow, hs.Value)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Reclamp()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            mDefaultRowPx = Font.Height + 3
            Reclamp()
        End Sub

        ''' <summary>The cell under a point, or False when the point is on no cell.</summary>
        Private Function HitTest(ByVal p As Point, ByRef r As Integer, ByRef c As Integer) As Boolean
            r = -1 : c = -1
            For Each i As Integer In VisibleRows()
                If p.Y >= RowY(i) AndAlso p.Y < RowY(i) + RowPx(i) Then r = i
            Next
            For Each i As Integer In VisibleCols()
                If p.X >= ColX(i) AndAlso p.X < ColX(i) + ColPx(i) Then c = i
            Next
            Return r >= 0 AndAlso c >= 0
        End Function

        Private Function VisibleRows() As List(Of Integer)
            Dim l As New List(Of Integer)
            For r As Integer = 0 To mFixedRows - 1 : l.Add(r) : Next
            Dim y As Integer = B + FixedH()
            Dim r2 As Integer = mTopRow
            While r2 < Rows AndAlso y < B + AreaH()
                l.Add(r2) : y += RowPx(r2) : r2 += 1
            End While
            Return l
        End Function

        Private Function VisibleCols() As List(Of Integer)
            Dim l As New List(Of Integer)
            For c As Integer = 0 To mFixedCols - 1 : l.Add(c) : Next
            Dim x As Integer = B + FixedW()
            Dim c2 As Integer = mLeftCol
            While c2 < mCols AndAlso x < B + AreaW()
                l.Add(c2) : x += ColPx(c2) : c2 += 1
            End While
            Return l
        End Function
#End Region

#Region "Drawing"
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(SystemColors.AppWorkspace)
            Dim area As New Rectangle(B, B, AreaW(), AreaH())
            g.SetClip(area)
            Dim cols As List(Of Integer) = VisibleCols()
            Dim r1 As Integer = Math.Min(mRow, mRowSel), r2 As Integer = Math.Max(mRow, mRowSel)
            Dim c1 As Integer = Math.Min(mCol, mColSel), c2 As Integer = Math.Max(mCol, mColSel)
            For Each r As Integer In VisibleRows()
                Dim h As Integer = RowPx(r)
                If h <= 0 Then Continue For
                Dim y As Integer = RowY(r)
                Dim merge As Boolean = mMerge <> MSFlexGridLib.MergeCellsSettings.flexMergeNever AndAlso mRows(r).Merge
                Dim k As Integer = 0
                While k < cols.Count
                    Dim c As Integer = cols(k)
                    Dim w As Integer = ColPx(c)
                    Dim last As Integer = k
                    If merge Then
                        While last + 1 < cols.Count AndAlso (cols(last + 1) < mFixedCols) = (c < mFixedCols) AndAlso mRows(r).Text(cols(last + 1)) = mRows(r).Text(c)
                            last += 1 : w += ColPx(cols(last))
                        End While
                    End If
                    If w > 0 Then
                        Dim sel As Boolean = r >= r1 AndAlso r <= r2 AndAlso c >= c1 AndAlso cols(last) <= c2 AndAlso Not (r = mRow AndAlso c = mCol AndAlso last = k)
                        DrawCell(g, r, c, New Rectangle(ColX(c), y, w, h), sel)
                    End If
                    k = last + 1
                End While
            Next
            g.ResetClip()
            ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub

        Private Sub DrawCell(ByVal g As Graphics, ByVal r As Integer, ByVal c As Integer, ByVal rc As Rectangle, ByVal selected As Boolean)
            Dim row As GridRow = mRows(r)
            Dim fixed As Boolean = r < mFixedRows OrElse c < mFixedCols
            Dim back As Color = If(fixed, SystemColors.Control, BackColor)
            Dim fore As Color = If(fixed, SystemColors.ControlText, ForeColor)
            If Not row.Back(c).IsEmpty Then
                back = row.Back(c)
            ElseIf selected AndAlso Not fixed Then
                back = SystemColors.Highlight : fore = SystemColors.HighlightText
            End If
            Using br As New SolidBrush(back)
                g.FillRectangle(br, rc)
            End Using
            Using pen As New Pen(If(fixed, SystemColors.ControlDark, Color.LightGray))
                g.DrawLine(pen, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
                g.DrawLine(pen, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
            End Using
            Dim text As String = row.Text(c)
            If text <> "" Then
                Dim a As Integer = If(row.Align(c) >= 0, row.Align(c), mColAlign(c))
                Dim flags As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix
                If a = MSFlexGridLib.AlignmentSettings.flexAlignGeneral Then
                    a = If(Not fixed AndAlso IsNumeric(text), MSFlexGridLib.AlignmentSettings.flexAlignRightCenter, MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter)
                End If
                Select Case a \ 3
                    Case 0 : flags = flags Or TextFormatFlags.Left
                    Case 1 : flags = flags Or TextFormatFlags.HorizontalCenter
                    Case Else : flags = flags Or TextFormatFlags.Right
                End Select
                Select Case a Mod 3
                    Case 0 : flags = flags Or TextFormatFlags.Top
                    Case 1 : flags = flags Or TextFormatFlags.VerticalCenter
                    Case Else : flags = flags Or TextFormatFlags.Bottom
                End Select
                Dim inner As New Rectangle(rc.X + Pad, rc.Y + 1, rc.Width - 2 * Pad - 1, rc.Height - 2)
                If row.Bold(c) Then
                    Using f As New Font(Font, FontStyle.Bold)
                        TextRenderer.DrawText(g, text, f, inner, fore, flags)
                    End Using
                Else
                    TextRenderer.DrawText(g, text, Font, inner, fore, flags)
                End If
            End If
            If r = mRow AndAlso c = mCol AndAlso Focused AndAlso Not fixed Then
                ControlPaint.DrawFocusRectangle(g, New Rectangle(rc.X, rc.Y, rc.Width - 1, rc.Height - 1))
            End If
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub
#End Region

#Region "Keys and mouse"
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Rows <= mFixedRows OrElse mCols <= mFixedCols Then Return
            Dim r As Integer = mRow, c As Integer = mCol
            Dim page As Integer = Math.Max(1, VisibleRows().Count - mFixedRows - 1)
            Select Case e.KeyCode
                Case Keys.Up : r = NextRow(r, -1)
                Case Keys.Down : r = NextRow(Math.Max(r, mFixedRows - 1), 1)
                Case Keys.Left : c = NextCol(c, -1)
                Case Keys.Right : c = NextCol(Math.Max(c, mFixedCols - 1), 1)
                Case Keys.PageUp : r = Math.Max(mFixedRows, r - page)
                Case Keys.PageDown : r = Math.Min(Rows - 1, Math.Max(r, mFixedRows) + page)
                Case Keys.Home : c = NextCol(mFixedCols - 1, 1)
                Case Keys.End : c = NextCol(mCols, -1)
                Case Else : Return
            End Select
            e.Handled = True
            MoveTo(r, c)
            ShowCell(r, c)
        End Sub

        ''' <summary>The next row in a direction that has a height, or r when there is none.</summary>
        Private Function NextRow(ByVal r As Integer, ByVal d As Integer) As Integer
            Dim i As Integer = r + d
            While i >= mFixedRows AndAlso i < Rows
                If RowPx(i) > 0 Then Return i
                i += d
            End While
            Return r
        End Function

        Private Function NextCol(ByVal c As Integer, ByVal d As Integer) As Integer
            Dim i As Integer = c + d
            While i >= mFixedCols AndAlso i < mCols
                If ColPx(i) > 0 Then Return i
                i += d
            End While
            Return c
        End Function

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim ev As New DMSFlexGridEvents_KeyPressEvent(CShort(AscW(e.KeyChar)))
            RaiseEvent KeyPressEvent(Me, ev)
            If ev.keyAscii = 0 Then
                e.Handled = True
            Else
                e.KeyChar = ChrW(ev.keyAscii)
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If CanFocus AndAlso Not Focused Then Focus()
            Dim r, c As Integer
            If e.Button = MouseButtons.Left AndAlso HitTest(e.Location, r, c) AndAlso r >= mFixedRows AndAlso c >= mFixedCols Then
                MoveTo(r, c)
                mDragging = True
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            Dim r, c As Integer
            If mDragging AndAlso HitTest(e.Location, r, c) AndAlso r >= mFixedRows AndAlso c >= mFixedCols Then
                If r <> mRowSel OrElse c <> mColSel Then
                    mRowSel = r : mColSel = c
                    Invalidate()
                End If
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            mDragging = False
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Rows > mFixedRows Then SetTop(mTopRow - Math.Sign(e.Delta) * 3, mLeftCol)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, EventArgs.Empty)
        End Sub
#End Region
    End Class

    ''' <summary>The control the forms hold: the grid, with its indexed properties also as the
    ''' get_/set_ methods of the ActiveX wrapper.</summary>
    Public Class AxMSFlexGrid
        Inherits AxMSFlexGridBase

        Public Function get_TextMatrix(ByVal row As Integer, ByVal col As Integer) As String
            Return TextMatrix(row, col)
        End Function

        Public Sub set_TextMatrix(ByVal row As Integer, ByVal col As Integer, ByVal value As String)
            TextMatrix(row, col) = value
        End Sub

        Public Function get_ColWidth(ByVal index As Integer) As Integer
            Return ColWidth(index)
        End Function

        Public Sub set_ColWidth(ByVal index As Integer, ByVal value As Integer)
            ColWidth(index) = value
        End Sub

        Public Sub set_RowHeight(ByVal index As Integer, ByVal value As Integer)
            RowHeight(index) = value
        End Sub

        Public Sub set_ColAlignment(ByVal index As Integer, ByVal value As Short)
            ColAlignment(index) = value
        End Sub

        Public Sub set_MergeRow(ByVal index As Integer, ByVal value As Boolean)
            MergeRow(index) = value
        End Sub
    End Class
End Namespace
