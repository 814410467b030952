' Stand-in for WeifenLuo.WinFormsUI (the DockPanel 1.x docking library): DockPanel, the control that
' holds the DockContents. Built on plain Windows Forms: documents are tabs of a TabControl filling
' the panel, docked contents are tabs of a TabControl docked to their side with a splitter, an
' AutoHide content is a button on a strip at its side that opens it over the panel, and a Float
' content sits in its own tool window. Right-click a tab (or strip button) to close or move it.
Imports System.Collections.ObjectModel

Namespace WeifenLuo.WinFormsUI

    Public Class DockPanel
        Inherits Panel

        Private ReadOnly _contents As New List(Of DockContent)
        Private ReadOnly _documents As New TabControl
        Private ReadOnly _sideTabs As New Dictionary(Of DockStyle, TabControl)
        Private ReadOnly _splitters As New Dictionary(Of DockStyle, Splitter)
        Private ReadOnly _strips As New Dictionary(Of DockStyle, FlowLayoutPanel)
        Private ReadOnly _tabMenu As New ContextMenuStrip
        Private _activeContent As DockContent
        Private _documentStyle As DocumentStyles = DocumentStyles.DockingWindow

        Private Shared ReadOnly Sides As DockStyle() = {DockStyle.Left, DockStyle.Right, DockStyle.Top, DockStyle.Bottom}

        Public Sub New()
            ' Docked controls are laid out from the last added to the first: the AutoHide strips
            ' go outermost, then each side with its splitter, and the documents fill the rest.
            _documents.Dock = DockStyle.Fill
            AddHandler _documents.SelectedIndexChanged, AddressOf Documents_SelectedIndexChanged
            AddHandler _documents.MouseUp, AddressOf Tabs_MouseUp
            Me.Controls.Add(_documents)
            For Each side As DockStyle In Sides
                Dim sp As New Splitter With {.Dock = side, .Visible = False}
                Dim tc As New TabControl With {.Dock = side, .Visible = False, .Alignment = TabAlignment.Bottom}
                AddHandler tc.MouseUp, AddressOf Tabs_MouseUp
                Me.Controls.Add(sp)
                Me.Controls.Add(tc)
                _splitters(side) = sp
                _sideTabs(side) = tc
            Next
            For Each side As DockStyle In Sides
                Dim strip As New FlowLayoutPanel With {.Dock = side, .Visible = False, .WrapContents = False}
                If side = DockStyle.Left OrElse side = DockStyle.Right Then
                    strip.Width = 22
                    strip.FlowDirection = FlowDirection.TopDown
                Else
                    strip.Height = 22
                    strip.FlowDirection = FlowDirection.LeftToRight
                End If
                Me.Controls.Add(strip)
                _strips(side) = strip
            Next
        End Sub

        Public Property DocumentStyle() As DocumentStyles
            Get
                Return _documentStyle
            End Get
            Set(ByVal value As DocumentStyles)
                _documentStyle = value
            End Set
        End Property

        ''' <summary>
        ''' The contents shown in the panel. A closed content leaves it.
        ''' </summary>
        Public ReadOnly Property Contents() As ReadOnlyCollection(Of DockContent)
            Get
                Return _contents.AsReadOnly()
            End Get
        End Property

        ''' <summary>
        ''' The content last activated, focused or selected as the document tab.
        ''' </summary>
        Public ReadOnly Property ActiveContent() As DockContent
            Get
                Return _activeContent
            End Get
        End Property

        Friend Sub AddContent(ByVal c As DockContent)
            _contents.Add(c)
            AddHandler c.Enter, AddressOf Content_Enter
            AddHandler c.Leave, AddressOf Content_Leave
            AddHandler c.Disposed, AddressOf Content_Disposed
        End Sub

        ''' <summary>
        ''' Puts the content in the host of its new state and drops its old host.
        ''' </summary>
        Friend Sub MoveContent(ByVal c As DockContent, ByVal state As DockState)
            If state = DockState.Unknown Then state = DockState.Document
            If state = c.DockState AndAlso c.Host IsNot Nothing Then Exit Sub
            Dim oldHost As Control = c.Host
            Dim oldButton As Control = c.StripButton
            c.StripButton = Nothing
            Select Case state
                Case DockState.Document
                    c.Host = AddPage(_documents, c)
                Case DockState.DockLeft, DockState.DockRight, DockState.DockTop, DockState.DockBottom
                    c.Host = AddPage(_sideTabs(SideOf(state)), c)
                Case DockState.Float
                    Dim f As New Form With {.FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False, _
                                            .Text = c.TabText, .Size = c.Size, .Owner = Me.FindForm()}
                    AddHandler f.FormClosing, AddressOf Float_FormClosing
                    c.Host = f
                    Place(c, f)
                    f.Show()
                Case Else
                    ' AutoHide: a hidden pop-up panel at its side, opened by a button on the side's strip.
                    Dim side As DockStyle = SideOf(state)
                    Dim p As New Panel With {.Visible = False, .BorderStyle = BorderStyle.FixedSingle}
                    Me.Controls.Add(p)
                    c.Host = p
                    Place(c, p)
                    ' A label takes no focus, so clicking it leaves the opened content's focus alone.
                    Dim b As New Label With {.Tag = c, .BorderStyle = BorderStyle.FixedSingle, .Margin = New Padding(1), .TextAlign = ContentAlignment.MiddleCenter}
                    If side = DockStyle.Left OrElse side = DockStyle.Right Then
                        b.Size = New Size(20, 100)
                        AddHandler b.Paint, AddressOf VerticalButton_Paint
                    Else
                        b.Size = New Size(100, 20)
                        b.Text = c.TabText
                    End If
                    AddHandler b.Click, AddressOf StripButton_Click
                    AddHandler b.MouseUp, AddressOf StripButton_MouseUp
                    _strips(side).Controls.Add(b)
                    c.StripButton = b
            End Select
            c.SetDockStateField(state)
            DropHost(oldHost, oldButton)
            UpdateAreas()
        End Sub

        Private Function AddPage(ByVal tc As TabControl, ByVal c As DockContent) As TabPage
            Dim page As New TabPage(c.TabText) With {.Tag = c}
            tc.TabPages.Add(page)
            Place(c, page)
            tc.SelectedTab = page
            Return page
        End Function

        Private Sub Place(ByVal c As DockContent, ByVal host As Control)
            c.TopLevel = False
            c.FormBorderStyle = FormBorderStyle.None
            c.Dock = DockStyle.Fill
            c.Parent = host
            c.Visible = True
        End Sub

        Private Sub DropHost(ByVal host As Control, ByVal button As Control)
            If button IsNot Nothing Then button.Dispose()
            If host Is Nothing Then Exit Sub
            If TypeOf host Is Form Then RemoveHandler CType(host, Form).FormClosing, AddressOf Float_FormClosing
            If TypeOf host Is TabPage AndAlso host.Parent IsNot Nothing Then CType(host.Parent, TabControl).TabPages.Remove(CType(host, TabPage))
            host.Dispose()
        End Sub

        ''' <summary>
        ''' Shows each side, splitter and strip only while it holds a content.
        ''' </summary>
        Private Sub UpdateAreas()
            For Each side As DockStyle In Sides
                Dim tc As TabControl = _sideTabs(side)
                If tc.TabCount > 0 AndAlso Not tc.Visible Then
                    If side = DockStyle.Left OrElse side = DockStyle.Right Then tc.Width = Math.Max(Me.Width \ 4, 150) Else tc.Height = Math.Max(Me.Height \ 3, 100)
                End If
                tc.Visible = tc.TabCount > 0
                _splitters(side).Visible = tc.Visible
                _strips(side).Visible = _strips(side).Controls.Count > 0
            Next
        End Sub

        ''' <summary>
        ''' Selects the content's tab, opens it when it is AutoHide, brings its float window up.
        ''' </summary>
        Friend Sub ActivateContent(ByVal c As DockContent)
            If TypeOf c.Host Is TabPage Then
                CType(c.Host.Parent, TabControl).SelectedTab = CType(c.Host, TabPage)
            ElseIf TypeOf c.Host Is Form Then
                CType(c.Host, Form).Activate()
            ElseIf c.Host IsNot Nothing Then
                OpenAutoHide(c)
            End If
            _activeContent = c
        End Sub

        Private Sub OpenAutoHide(ByVal c As DockContent)
            For Each other As DockContent In _contents
                If other IsNot c AndAlso other.StripButton IsNot Nothing Then other.Host.Visible = False
            Next
            Dim area As Rectangle = _documents.Bounds
            Select Case SideOf(c.DockState)
                Case DockStyle.Left
                    area.Width = Math.Max(area.Width \ 3, 150)
                Case DockStyle.Right
                    area.X = area.Right - Math.Max(area.Width \ 3, 150)
                    area.Width = Math.Max(area.Width \ 3, 150)
                Case DockStyle.Top
                    area.Height = Math.Max(area.Height \ 3, 100)
                Case DockStyle.Bottom
                    area.Y = area.Bottom - Math.Max(area.Height \ 3, 100)
                    area.Height = Math.Max(area.Height \ 3, 100)
            End Select
            c.Host.Bounds = area
            c.Host.Visible = True
            c.Host.BringToFront()
            c.Focus()
        End Sub

        Friend Sub RefreshCaption(ByVal c As DockContent)
            If c.StripButton IsNot Nothing Then
                If c.StripButton.Width > c.StripButton.Height Then c.StripButton.Text = c.TabText
                c.StripButton.Invalidate()
            ElseIf c.Host IsNot Nothing Then
                c.Host.Text = c.TabText
            End If
        End Sub

        Private Shared Function SideOf(ByVal state As DockState) As DockStyle
            Select Case state
                Case DockState.DockLeft, DockState.DockLeftAutoHide : Return DockStyle.Left
                Case DockState.DockRight, DockState.DockRightAutoHide : Return DockStyle.Right
                Case DockState.DockTop, DockState.DockTopAutoHide : Return DockStyle.Top
                Case Else : Return DockStyle.Bottom
            End Select
        End Function

        Private Sub Documents_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _documents.SelectedTab IsNot Nothing Then _activeContent = CType(_documents.SelectedTab.Tag, DockContent)
        End Sub

        Private Sub Content_Enter(ByVal sender As Object, ByVal e As EventArgs)
            _activeContent = CType(sender, DockContent)
        End Sub

        ''' <summary>An opened AutoHide content folds back to its strip when the focus leaves it.</summary>
        Private Sub Content_Leave(ByVal sender As Object, ByVal e As EventArgs)
            Dim c As DockContent = CType(sender, DockContent)
            If c.StripButton IsNot Nothing Then c.Host.Visible = False
        End Sub

        ''' <summary>A closed content is disposed: it leaves Contents and its host goes. Its DockState stays the last one.</summary>
        Private Sub Content_Disposed(ByVal sender As Object, ByVal e As EventArgs)
            Dim c As DockContent = CType(sender, DockContent)
            _contents.Remove(c)
            If _activeContent Is c Then _activeContent = Nothing
            Dim host As Control = c.Host
            Dim button As Control = c.StripButton
            c.Host = Nothing
            c.StripButton = Nothing
            ' When the panel itself is being disposed, the hosts go with it.
            If host Is Nothing OrElse host.Disposing OrElse Me.Disposing OrElse Me.IsDisposed Then Exit Sub
            DropHost(host, button)
            UpdateAreas()
            If _activeContent Is Nothing AndAlso _documents.SelectedTab IsNot Nothing Then _activeContent = CType(_documents.SelectedTab.Tag, DockContent)
        End Sub

        ''' <summary>Closing a float window closes its content, when the content may be closed.</summary>
        Private Sub Float_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
            If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
            e.Cancel = True
            Dim c As DockContent = CType(CType(sender, Form).Controls(0), DockContent)
            If c.CloseButton Then c.Close()
        End Sub

        Private Sub StripButton_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim c As DockContent = CType(CType(sender, Control).Tag, DockContent)
            If c.Host.Visible Then
                c.Host.Visible = False
            Else
                ActivateContent(c)
            End If
        End Sub

        Private Sub VerticalButton_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim b As Control = CType(sender, Control)
            e.Graphics.TranslateTransform(b.Width, 0)
            e.Graphics.RotateTransform(90)
            e.Graphics.DrawString(CType(b.Tag, DockContent).TabText, b.Font, SystemBrushes.ControlText, 3, 3)
        End Sub

        Private Sub Tabs_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim tc As TabControl = CType(sender, TabControl)
            For i As Integer = 0 To tc.TabCount - 1
                If tc.GetTabRect(i).Contains(e.Location) Then
                    Dim c As DockContent = CType(tc.TabPages(i).Tag, DockContent)
                    If e.Button = MouseButtons.Right Then ShowTabMenu(c, tc, e.Location)
                    Exit Sub
                End If
            Next
        End Sub

        Private Sub StripButton_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Right Then ShowTabMenu(CType(CType(sender, Control).Tag, DockContent), CType(sender, Control), e.Location)
        End Sub

        ''' <summary>
        ''' The tab's menu: the content's TabPageContextMenuStrip when it has one, else close
        ''' (when the content allows it) or move it to another state.
        ''' </summary>
        Private Sub ShowTabMenu(ByVal c As DockContent, ByVal owner As Control, ByVal location As Point)
            If c.TabPageContextMenuStrip IsNot Nothing Then
                c.TabPageContextMenuStrip.Show(owner, location)
                Exit Sub
            End If
            _tabMenu.Items.Clear()
            Dim closeItem As ToolStripItem = _tabMenu.Items.Add("Close", Nothing, Sub() c.Close())
            closeItem.Enabled = c.CloseButton
            _tabMenu.Items.Add(New ToolStripSeparator)
            For Each state As DockState In New DockState() {DockState.Document, DockState.DockLeft, DockState.DockRight, DockState.DockTop, DockState.DockBottom, _
                                                           DockState.DockLeftAutoHide, DockState.DockRightAutoHide, DockState.DockTopAutoHide, DockState.DockBottomAutoHide, DockState.Float}
                Dim target As DockState = state
                Dim item As ToolStripItem = _tabMenu.Items.Add(state.ToString(), Nothing, Sub() c.DockState = target)
                item.Enabled = state <> c.DockState
            Next
            _tabMenu.Show(owner, location)
        End Sub

    End Class

End Namespace
