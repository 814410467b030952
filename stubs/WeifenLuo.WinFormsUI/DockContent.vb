' Stand-in for WeifenLuo.WinFormsUI (the DockPanel 1.x docking library): DockContent, a Form that
' is shown inside a DockPanel. Until it is shown in a panel it is an ordinary Form (ShowDialog
' works); once shown it becomes a borderless child form filling the host its DockState gives it.
Namespace WeifenLuo.WinFormsUI

    Public Class DockContent
        Inherits Form

        Private _dockPanel As DockPanel
        Private _dockState As DockState = DockState.Unknown
        Private _tabText As String
        Private _showHint As DockState = DockState.Unknown
        Private _closeButton As Boolean = True

        ''' <summary>The control the content currently sits in (tab page, pop-up panel or float window).</summary>
        Friend Host As Control
        ''' <summary>The strip button of an AutoHide content, Nothing otherwise.</summary>
        Friend StripButton As Control

        ''' <summary>
        ''' The DockState used by Show(panel). Unknown shows the content as a document.
        ''' </summary>
        Public Property ShowHint() As DockState
            Get
                Return _showHint
            End Get
            Set(ByVal value As DockState)
                _showHint = value
            End Set
        End Property

        ''' <summary>
        ''' Where the content is shown. Setting it moves a shown content to its new place.
        ''' </summary>
        Public Property DockState() As DockState
            Get
                Return _dockState
            End Get
            Set(ByVal value As DockState)
                If _dockPanel Is Nothing OrElse Me.IsDisposed Then
                    _dockState = value
                Else
                    _dockPanel.MoveContent(Me, value)
                End If
            End Set
        End Property

        Friend Sub SetDockStateField(ByVal value As DockState)
            _dockState = value
        End Sub

        ''' <summary>
        ''' The caption of the content's tab; the form's Text when none is set.
        ''' </summary>
        Public Property TabText() As String
            Get
                If String.IsNullOrEmpty(_tabText) Then Return Me.Text
                Return _tabText
            End Get
            Set(ByVal value As String)
                _tabText = value
                If _dockPanel IsNot Nothing Then _dockPanel.RefreshCaption(Me)
            End Set
        End Property

        ''' <summary>
        ''' Whether the user may close the content from its tab.
        ''' </summary>
        Public Property CloseButton() As Boolean
            Get
                Return _closeButton
            End Get
            Set(ByVal value As Boolean)
                _closeButton = value
            End Set
        End Property

        ''' <summary>
        ''' The menu shown on a right-click of the content's tab, in place of the panel's own.
        ''' </summary>
        Public Property TabPageContextMenuStrip() As ContextMenuStrip

        Public Overloads Sub Show(ByVal dockPanel As DockPanel)
            If _showHint = DockState.Unknown Then
                Show(dockPanel, DockState.Document)
            Else
                Show(dockPanel, _showHint)
            End If
        End Sub

        Public Overloads Sub Show(ByVal dockPanel As DockPanel, ByVal dockState As DockState)
            If _dockPanel IsNot dockPanel Then
                _dockPanel = dockPanel
                dockPanel.AddContent(Me)
            End If
            dockPanel.MoveContent(Me, dockState)
            ' An AutoHide content stays folded on its strip until it is activated.
            If StripButton Is Nothing Then dockPanel.ActivateContent(Me)
        End Sub

        ''' <summary>
        ''' Brings the content to the front of its panel (selects its tab, opens an AutoHide
        ''' content); a content not shown in a panel is activated as a Form.
        ''' </summary>
        Public Shadows Sub Activate()
            If _dockPanel Is Nothing Then
                MyBase.Activate()
            Else
                _dockPanel.ActivateContent(Me)
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If _dockPanel IsNot Nothing AndAlso String.IsNullOrEmpty(_tabText) Then _dockPanel.RefreshCaption(Me)
        End Sub

    End Class

End Namespace
