' Stand-in for GlacialComponents.Controls (the GlacialList list control) on plain Windows Forms: an
' owner-drawn list with a header, rows of cells, check boxes in the columns that ask for them and
' embedded controls (such as a progress bar) kept over their cells. Properties the designer sets
' that change nothing here (hover, hot tracking, sorting, word wrap, grid styles, control style)
' are kept as given.

''' <summary>
''' A list of GLItems under a header of GLColumns.
''' </summary>
Public Class GlacialList
    Inherits Control

    Private ReadOnly _columns As New GLColumnCollection
    Private ReadOnly _items As GLItemCollection
    Private ReadOnly _vScroll As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False}
    Private _resizeColumn As Integer = -1
    Private _resizeStartX As Integer
    Private _resizeStartWidth As Integer

    Public Property AllowColumnResize As Boolean = True
    Public Property AllowMultiselect As Boolean
    Public Property AlternateBackground As Color = Color.WhiteSmoke
    Public Property AlternatingColors As Boolean
    Public Property AutoHeight As Boolean
    Public Property BackgroundStretchToFit As Boolean
    Public Property ControlStyle As GLControlStyles
    Public Property FullRowSelect As Boolean = True
    Public Property GridColor As Color = Color.LightGray
    Public Property GridLines As GLGridLines
    Public Property GridLineStyle As GLGridLineStyles
    Public Property GridTypes As GLGridTypes
    Public Property HeaderHeight As Integer = 18
    Public Property HeaderVisible As Boolean = True
    Public Property HeaderWordWrap As Boolean
    Public Property HotColumnTracking As Boolean
    Public Property HotItemTracking As Boolean
    Public Property HotTrackingColor As Color = Color.LightGray
    Public Property HoverEvents As Boolean
    Public Property HoverTime As Integer
    ''' <summary>
    ''' ImageList is only stored here and no image is ever drawn, and a column's ImageIndex is
    ''' ignored, unlike GlacialList, which draws the images that ImageList and the columns'
    ''' ImageIndex name.
    ''' </summary>
    Public Property ImageList As ImageList
    Public Property ItemHeight As Integer = 17
    Public Property ItemWordWrap As Boolean
    Public Property Selectable As Boolean = True
    Public Property SelectedTextColor As Color = Color.White
    Public Property SelectionColor As Color = Color.DarkBlue
    Public Property ShowBorder As Boolean = True
    Public Property ShowFocusRect As Boolean
    Public Property SortType As SortTypes
    Public Property SuperFlatHeaderColor As Color = Color.White

    Public Sub New()
        _items = New GLItemCollection(Me)
        Me.DoubleBuffered = True
        Me.SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        Me.Controls.Add(_vScroll)
        AddHandler _vScroll.ValueChanged, Sub() LayoutRows()
    End Sub

    Public ReadOnly Property Columns() As GLColumnCollection
        Get
            Return _columns
        End Get
    End Property

    Public ReadOnly Property Items() As GLItemCollection
        Get
            Return _items
        End Get
    End Property

    ''' <summary>The number of rows.</summary>
    Public ReadOnly Property Count() As Integer
        Get
            Return _items.Count
        End Get
    End Property

    Private ReadOnly Property RowsTop() As Integer
        Get
            Return If(HeaderVisible, HeaderHeight, 0)
        End Get
    End Property

    Private ReadOnly Property VisibleRows() As Integer
        Get
            Return Math.Max(1, (Me.ClientSize.Height - RowsTop) \ Math.Max(1, ItemHeight))
        End Get
    End Property

    Private Function CellBounds(ByVal row As Integer, ByVal column As Integer) As Rectangle
        Dim x As Integer = 0
        For c As Integer = 0 To column - 1
            x += _columns(c).Width
        Next
        Return New Rectangle(x, RowsTop + (row - _vScroll.Value) * ItemHeight, _columns(column).Width, ItemHeight)
    End Function

    ''' <summary>
    ''' Sets the scroll bar for the rows, places each embedded control over its cell (hidden when
    ''' its row is scrolled out of view) and repaints.
    ''' </summary>
    Friend Sub LayoutRows()
        Dim shown As Integer = VisibleRows
        _vScroll.Maximum = Math.Max(0, _items.Count - 1)
        _vScroll.LargeChange = shown
        _vScroll.Visible = _items.Count > shown
        If Not _vScroll.Visible Then _vScroll.Value = 0
        If _vScroll.Value > Math.Max(0, _items.Count - shown) Then _vScroll.Value = Math.Max(0, _items.Count - shown)
        For row As Integer = 0 To _items.Count - 1
            Dim item As GLItem = _items(row)
            For col As Integer = 0 To Math.Min(item.SubItems.Count, _columns.Count) - 1
                Dim ctl As Control = item.SubItems(col).Control
                If ctl Is Nothing Then Continue For
                If ctl.Parent IsNot Me Then Me.Controls.Add(ctl)
                Dim r As Rectangle = CellBounds(row, col)
                r.Inflate(-2, -2)
                ctl.Bounds = r
                ctl.Visible = row >= _vScroll.Value AndAlso row < _vScroll.Value + shown
            Next
        Next
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        LayoutRows()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.Clear(Me.BackColor)
        If HeaderVisible Then
            For c As Integer = 0 To _columns.Count - 1
                Dim r As Rectangle = CellBounds(0, c)
                r.Y = 0
                r.Height = HeaderHeight
                ControlPaint.DrawButton(g, r, ButtonState.Normal)
                DrawText(g, _columns(c).Text, r, _columns(c).TextAlignment, SystemColors.ControlText)
            Next
        End If
        Dim last As Integer = Math.Min(_items.Count - 1, _vScroll.Value + VisibleRows)
        For row As Integer = _vScroll.Value To last
            Dim item As GLItem = _items(row)
            For c As Integer = 0 To Math.Min(item.SubItems.Count, _columns.Count) - 1
                Dim r As Rectangle = CellBounds(row, c)
                Dim fore As Color = Me.ForeColor
                If item.Selected AndAlso (FullRowSelect OrElse c = 0) Then
                    Using b As New SolidBrush(SelectionColor)
                        g.FillRectangle(b, r)
                    End Using
                    fore = SelectedTextColor
                ElseIf AlternatingColors AndAlso row Mod 2 = 1 Then
                    Using b As New SolidBrush(AlternateBackground)
                        g.FillRectangle(b, r)
                    End Using
                End If
                If _columns(c).CheckBoxes Then
                    ControlPaint.DrawCheckBox(g, CheckBoxBounds(r), If(item.SubItems(c).Checked, ButtonState.Checked, ButtonState.Normal))
                    r = New Rectangle(r.X + 16, r.Y, Math.Max(0, r.Width - 16), r.Height)
                End If
                DrawText(g, item.SubItems(c).Text, r, _columns(c).TextAlignment, fore)
            Next
        Next
        If ShowBorder Then ControlPaint.DrawBorder3D(g, Me.ClientRectangle, Border3DStyle.SunkenOuter)
        MyBase.OnPaint(e)
    End Sub

    Private Shared Function CheckBoxBounds(ByVal cell As Rectangle) As Rectangle
        Return New Rectangle(cell.X + 2, cell.Y + (cell.Height - 13) \ 2, 13, 13)
    End Function

    Private Sub DrawText(ByVal g As Graphics, ByVal text As String, ByVal r As Rectangle, ByVal align As ContentAlignment, ByVal color As Color)
        Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine
        Select Case align
            Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                flags = flags Or TextFormatFlags.HorizontalCenter
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                flags = flags Or TextFormatFlags.Right
        End Select
        r.Inflate(-2, 0)
        TextRenderer.DrawText(g, text, Me.Font, r, color, flags)
    End Sub

    ''' <summary>The column whose right edge in the header is under x, or -1.</summary>
    Private Function ColumnEdgeAt(ByVal x As Integer, ByVal y As Integer) As Integer
        If Not HeaderVisible OrElse y >= HeaderHeight Then Return -1
        Dim edge As Integer = 0
        For c As Integer = 0 To _columns.Count - 1
            edge += _columns(c).Width
            If Math.Abs(x - edge) <= 3 Then Return c
        Next
        Return -1
    End Function

    ''' <summary>
    ''' A header edge starts a column resize; a check box toggles its cell's Checked; a row click
    ''' selects the row (Ctrl adds to the selection when AllowMultiselect). The MouseDown event
    ''' is raised afterwards.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        Me.Focus()
        If AllowColumnResize AndAlso ColumnEdgeAt(e.X, e.Y) >= 0 Then
            _resizeColumn = ColumnEdgeAt(e.X, e.Y)
            _resizeStartX = e.X
            _resizeStartWidth = _columns(_resizeColumn).Width
        ElseIf e.Y >= RowsTop Then
            Dim row As Integer = _vScroll.Value + (e.Y - RowsTop) \ Math.Max(1, ItemHeight)
            If row < _items.Count Then
                For c As Integer = 0 To Math.Min(_items(row).SubItems.Count, _columns.Count) - 1
                    If _columns(c).CheckBoxes AndAlso e.Button = MouseButtons.Left AndAlso CheckBoxBounds(CellBounds(row, c)).Contains(e.Location) Then
                        _items(row).SubItems(c).Checked = Not _items(row).SubItems(c).Checked
                    End If
                Next
                If Selectable Then
                    If Not (AllowMultiselect AndAlso (Control.ModifierKeys And Keys.Control) = Keys.Control) Then
                        For Each item As GLItem In _items
                            item.Selected = False
                        Next
                    End If
                    _items(row).Selected = True
                    Me.Invalidate()
                End If
            End If
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        If _resizeColumn >= 0 Then
            _columns(_resizeColumn).Width = Math.Max(10, _resizeStartWidth + e.X - _resizeStartX)
            LayoutRows()
        Else
            Me.Cursor = If(AllowColumnResize AndAlso ColumnEdgeAt(e.X, e.Y) >= 0, Cursors.VSplit, Cursors.Default)
        End If
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        _resizeColumn = -1
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        If _vScroll.Visible Then
            _vScroll.Value = Math.Max(0, Math.Min(_vScroll.Maximum - _vScroll.LargeChange + 1, _vScroll.Value - Math.Sign(e.Delta) * 3))
        End If
        MyBase.OnMouseWheel(e)
    End Sub

End Class
