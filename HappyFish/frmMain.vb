Imports System.Threading
Imports SearchWidget
Imports HFInterfaces

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can update controls
    ''' directly, but a long step inside it blocks the window.
    ''' </summary>
    Friend WithEvents tmrFeedCheck As System.Windows.Forms.Timer
    Friend WithEvents niSysTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents ilSysTrayIcons As System.Windows.Forms.ImageList
    Friend WithEvents tsContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_AddNewFeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_CurrentPageAsFeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit_SelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView_Feeds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView_OPML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbFeed As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbDownloadTab As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEdit_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEdit_InvertSelection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllUnreadItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFile_Import As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_PollForDevices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sbMain As System.Windows.Forms.StatusStrip
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents cmSysTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuFile_FeedInNewTab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFeed_CloseAllTabs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFile_NewBrowsingTab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView_Sync As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSynchronization As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuOptions_PollForDevicesOnStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_Directory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptions_Settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmNIUpdate As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmNIUpdateGetNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmNIUpdateDismiss As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_Updates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrStartup As System.Windows.Forms.Timer
    Friend WithEvents mnuView_ShowSearchToolbar As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Created in its field initializer, so the dock panel already exists before
    ''' InitializeComponent runs in New and before any persistent panel below is built.
    ''' </summary>
    Public WithEvents _dockPanel As New WeifenLuo.WinFormsUI.DockPanel  'we move the docpanel to a position that can accessed properly by other windows (mainly for controling the cursor)

#Region "Panel constructs"

#Region "Data panel constructs"
    ' - the panels below are created once with the main form and kept for its lifetime,
    '   so that they can be accessed outwith the Dock Container by the other windows.
    '
    '   OPERATION YOU CODES MUST FOLLOW (to ensure persistance operation)
    '   instead of using New [forms], you must use [forms]._persistent[form]

    Public _persistentFeedPanel As New FeedsPanel(Me)
    ''' <summary>
    ''' These panels are built in field initializers, which run before the constructor body. Each
    ''' receives Me before InitializeComponent has created the form's designer controls, so a panel
    ''' constructor must not reach into those controls.
    ''' </summary>
    Public _persistentFeedItemsPanel As New FeedItemsPanel(Me, True, False)
    Public _persistentDownloadMonitorPanel As New DownloadMonitorPanel(Me)
    Public _persistentSynchronizationPanel As New SynchronizationPanel(Me)
    Private _persistentOPMLViewer As New OPMLViewer(Me)
    ''' <summary>
    ''' Not created with the form and stays Nothing until assigned, so check it before use.
    ''' </summary>
    Private _applicationPreferencesPanel As ApplicationPreferencesPanel

    ''' <summary>
    ''' Nothing whenever no feed check result dialog is open, so test it before touching the dialog.
    ''' </summary>
    Public _feedCheckResultDialogWindow As FeedCheckResultDialog = Nothing
    Dim _persistantFeedItemsPanelTitle As String

#End Region
#End Region

#Region "Feed check objects"


    Public _feedCheckOrSubscriptionInProgress As Boolean = False 'this object allows you to check whether another feed check is in progress
    ' since this is a global variable, if you are actively performing a feed check
    ' you must ALWAYS set it to false once you are done with the feed check
    ' common faliure points include the catch points of your error handling

    Dim _feedCheckCancelRequsted As Boolean = False


    ''' <summary>
    ''' Starts empty with the form. Ids collected during a check build up here until something
    ''' clears the list.
    ''' </summary>
    Dim _newItemIDs As New List(Of Integer) 'holds a list of newly downloaded feed item ids

    Dim _newFeedItemsFound As Boolean = False 'does what it says.  Basically if, during a feed check,
    'new items are added, change to True

    Dim _feedCheckThread As Thread

    Dim _withinNoCancelFeedCheckWindow As Boolean = False
    '    This variable marks a small window of the feed check in which
    '    a cancel request should not be acted upon

    Dim _isManualFeedCheck As Boolean = False

#End Region

    ''' <summary>
    ''' Created with the form as a separate tray icon from niSysTray, so an update notice can be
    ''' shown and dismissed on its own.
    ''' </summary>
    Private WithEvents niUpdate As New NotifyIcon  'Identifies when an update is available

#Region "Exit detection parameters"
    ''' <summary>
    ''' Checked to move onto a safer startup path when corruption or a crash is suspected. It starts
    ''' False on every launch.
    ''' </summary>
    Public _crashOnStart As Boolean = False 'enables us to warn and trip to a safe datapath where we think there's a coruption or danger of crash
    Public _applicationSettingsDialogInUse As Boolean = False
    ''' <summary>
    ''' Set when a settings change only takes effect after the application restarts.
    ''' </summary>
    Public _restartRequired As Boolean = False
#End Region

#Region "Globally exposed datasetobjects"

    ''' <summary>
    ''' Nothing until the data source is loaded. Other windows read it through this public field, so
    ''' they must not run earlier.
    ''' </summary>
    Public _dsHF As HappyFishDataSource.dsHappyFish
    ''' <summary>
    ''' Nothing until the configuration is loaded, like _dsHF.
    ''' </summary>
    Public _dsConfig As HappyFishDataSource.HFDataSetConfiguration
    Public _allFeeds As New List(Of ILocalFeed)
    Public _searchRules As New List(Of SRule)
    Public _proxyUserName As String = "x"
    Public _proxyPassword As String = "y"

#End Region

#Region "Mobile device communication variables"

    ''' <summary>
    ''' One entry for each storage drive key. The list starts empty, and the shown code does nothing
    ''' to stop duplicates.
    ''' </summary>
    Dim _storageIDList As New List(Of String)  'this string is a key that identifies a storage drive (memory card)

    'these TRUE/FALSE values just help us work out when to ping the mobile device for new info
    Dim _skipMTPDevicePoll As Boolean = True
    ''' <summary>
    ''' Stays True for the length of a device scan, so a timer tick can skip starting a second scan.
    ''' </summary>
    Dim _isScanningForNewDevices As Boolean = False  'tracks if we are currently looking for a device

    Dim _updateExceptionOccured As Boolean = False

#End Region

#Region "Appsettings objects"
    ''' <summary>
    ''' Nothing until settings are loaded, so code that runs during construction cannot read it.
    ''' </summary>
    Public _appSettings As IApplicationSettings

#End Region


#Region "Plugin installation objects"
    ''' <summary>
    ''' Nothing until plugins are discovered. An empty array and Nothing are different states.
    ''' </summary>
    Public _plugins As PluginService.AvailablePlugin()
#End Region

#Region "Data Import and ViaDataDialog support"

    ''' <summary>
    ''' Raised by the import path so that later steps can tell the data was replaced.
    ''' </summary>
    Public _dataImportRequested As Boolean = False

    ''' <summary>
    ''' The SaveSearch form writes this public field, and the caller reads it after that form
    ''' closes.
    ''' </summary>
    Public _newSearchSaved As Boolean = False
    'This obejct is used to return a value from the SaveSearch subform.

    Public _exitRequestedByViaDataDialog As Boolean = False
    'sets this true to trigger if the exit was called via the viadata

#End Region

    ''' <summary>
    ''' Field initializers have already run when this starts, so the dock panel, persistent panels,
    ''' update icon and lists exist before the designer code lays out the form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added nothing that needs a container. When
        ' disposing is False the call comes from finalization, so managed members are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its window handle.
        MyBase.Dispose(disposing)
    End Sub

End Class
