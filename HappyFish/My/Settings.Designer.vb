Namespace My
<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"),  _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)
    
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
    
    Public Shared ReadOnly Property [Default]() As MySettings
        Get
            
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
    Public Property feedPanelDockState() As Integer
        Get
            Return CType(Me("feedPanelDockState"),Integer)
        End Get
        Set
            Me("feedPanelDockState") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
    Public Property feedItemPanelDockState() As Integer
        Get
            Return CType(Me("feedItemPanelDockState"),Integer)
        End Get
        Set
            Me("feedItemPanelDockState") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
    Public Property downloadPanelDockState() As Integer
        Get
            Return CType(Me("downloadPanelDockState"),Integer)
        End Get
        Set
            Me("downloadPanelDockState") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
    Public Property syncPanelDockState() As Integer
        Get
            Return CType(Me("syncPanelDockState"),Integer)
        End Get
        Set
            Me("syncPanelDockState") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property checkForUpdates() As Boolean
        Get
            Return CType(Me("checkForUpdates"),Boolean)
        End Get
        Set
            Me("checkForUpdates") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property skipDownloadsLastChoice() As Boolean
        Get
            Return CType(Me("skipDownloadsLastChoice"),Boolean)
        End Get
        Set
            Me("skipDownloadsLastChoice") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showPanelsToolbar() As Boolean
        Get
            Return CType(Me("showPanelsToolbar"),Boolean)
        End Get
        Set
            Me("showPanelsToolbar") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property alwaysDownloadMissingFiles() As Boolean
        Get
            Return CType(Me("alwaysDownloadMissingFiles"),Boolean)
        End Get
        Set
            Me("alwaysDownloadMissingFiles") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property allowErrorReport() As Integer
        Get
            Return CType(Me("allowErrorReport"),Integer)
        End Get
        Set
            Me("allowErrorReport") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://hfservices.example/webservices/hferrorreport.asmx")>  _
    Public ReadOnly Property HappyFish_net_meldavo_hferrorreport() As String
        Get
            Return CType(Me("HappyFish_net_meldavo_hferrorreport"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://hfservices.example/webservices/hfcurrentversion.asmx")>  _
    Public ReadOnly Property HappyFish_net_meldavo_hfcurrentversion() As String
        Get
            Return CType(Me("HappyFish_net_meldavo_hfcurrentversion"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property doMigrateSettings() As Boolean
        Get
            Return CType(Me("doMigrateSettings"),Boolean)
        End Get
        Set
            Me("doMigrateSettings") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property proxyURL() As String
        Get
            Return CType(Me("proxyURL"),String)
        End Get
        Set
            Me("proxyURL") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property proxyRequiresAuthentication() As Boolean
        Get
            Return CType(Me("proxyRequiresAuthentication"),Boolean)
        End Get
        Set
            Me("proxyRequiresAuthentication") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property proxyOption() As Integer
        Get
            Return CType(Me("proxyOption"),Integer)
        End Get
        Set
            Me("proxyOption") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property localDataDirectory() As String
        Get
            Return CType(Me("localDataDirectory"),String)
        End Get
        Set
            Me("localDataDirectory") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property promptForDBLocationAtStartup() As Boolean
        Get
            Return CType(Me("promptForDBLocationAtStartup"),Boolean)
        End Get
        Set
            Me("promptForDBLocationAtStartup") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property quickSearchTitle() As Boolean
        Get
            Return CType(Me("quickSearchTitle"),Boolean)
        End Get
        Set
            Me("quickSearchTitle") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property quickSearchDescription() As Boolean
        Get
            Return CType(Me("quickSearchDescription"),Boolean)
        End Get
        Set
            Me("quickSearchDescription") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property quickSearchAuthor() As Boolean
        Get
            Return CType(Me("quickSearchAuthor"),Boolean)
        End Get
        Set
            Me("quickSearchAuthor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property quickSearchItemCategory() As Boolean
        Get
            Return CType(Me("quickSearchItemCategory"),Boolean)
        End Get
        Set
            Me("quickSearchItemCategory") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property quickSearchTags() As Boolean
        Get
            Return CType(Me("quickSearchTags"),Boolean)
        End Get
        Set
            Me("quickSearchTags") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
    Public Property quickSearchEnclosures() As Integer
        Get
            Return CType(Me("quickSearchEnclosures"),Integer)
        End Get
        Set
            Me("quickSearchEnclosures") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property quickSearchCache() As String
        Get
            Return CType(Me("quickSearchCache"),String)
        End Get
        Set
            Me("quickSearchCache") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property quickSearchFeedCategory() As Boolean
        Get
            Return CType(Me("quickSearchFeedCategory"),Boolean)
        End Get
        Set
            Me("quickSearchFeedCategory") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property compactDatabase() As Boolean
        Get
            Return CType(Me("compactDatabase"),Boolean)
        End Get
        Set
            Me("compactDatabase") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showColPubdate() As Boolean
        Get
            Return CType(Me("showColPubdate"),Boolean)
        End Get
        Set
            Me("showColPubdate") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showColFileSize() As Boolean
        Get
            Return CType(Me("showColFileSize"),Boolean)
        End Get
        Set
            Me("showColFileSize") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showColDateAquired() As Boolean
        Get
            Return CType(Me("showColDateAquired"),Boolean)
        End Get
        Set
            Me("showColDateAquired") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showColHFComments() As Boolean
        Get
            Return CType(Me("showColHFComments"),Boolean)
        End Get
        Set
            Me("showColHFComments") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showColFeedTitle() As Boolean
        Get
            Return CType(Me("showColFeedTitle"),Boolean)
        End Get
        Set
            Me("showColFeedTitle") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showColCategories() As Boolean
        Get
            Return CType(Me("showColCategories"),Boolean)
        End Get
        Set
            Me("showColCategories") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showColAuthor() As Boolean
        Get
            Return CType(Me("showColAuthor"),Boolean)
        End Get
        Set
            Me("showColAuthor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property firstRun1405() As Boolean
        Get
            Return CType(Me("firstRun1405"),Boolean)
        End Get
        Set
            Me("firstRun1405") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showCommonToolbar() As Boolean
        Get
            Return CType(Me("showCommonToolbar"),Boolean)
        End Get
        Set
            Me("showCommonToolbar") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showSearchToolbar() As Boolean
        Get
            Return CType(Me("showSearchToolbar"),Boolean)
        End Get
        Set
            Me("showSearchToolbar") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property showCompletedDownloads() As Boolean
        Get
            Return CType(Me("showCompletedDownloads"),Boolean)
        End Get
        Set
            Me("showCompletedDownloads") = value
        End Set
    End Property    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
    Public Property colPubDateWidth() As Integer
        Get
            Return CType(Me("colPubDateWidth"),Integer)
        End Get
        Set
            Me("colPubDateWidth") = value
        End Set
    End Property    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("250")>  _
    Public Property colTitleWidth() As Integer
        Get
            Return CType(Me("colTitleWidth"),Integer)
        End Get
        Set
            Me("colTitleWidth") = value
        End Set
    End Property    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("70")>  _
    Public Property colFileSizeWidth() As Integer
        Get
            Return CType(Me("colFileSizeWidth"),Integer)
        End Get
        Set
            Me("colFileSizeWidth") = value
        End Set
    End Property    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
    Public Property colDateAquiredWidth() As Integer
        Get
            Return CType(Me("colDateAquiredWidth"),Integer)
        End Get
        Set
            Me("colDateAquiredWidth") = value
        End Set
    End Property    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
    Public Property colCommentWidth() As Integer
        Get
            Return CType(Me("colCommentWidth"),Integer)
        End Get
        Set
            Me("colCommentWidth") = value
        End Set
    End Property    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("120")>  _
    Public Property colFeedNameWidth() As Integer
        Get
            Return CType(Me("colFeedNameWidth"),Integer)
        End Get
        Set
            Me("colFeedNameWidth") = value
        End Set
    End Property    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
    Public Property colAuthorWidth() As Integer
        Get
            Return CType(Me("colAuthorWidth"),Integer)
        End Get
        Set
            Me("colAuthorWidth") = value
        End Set
    End Property    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("120")>  _
    Public Property colCategoriesWidth() As Integer
        Get
            Return CType(Me("colCategoriesWidth"),Integer)
        End Get
        Set
            Me("colCategoriesWidth") = value
        End Set
    End Property
End Class

End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.HappyFish.My.MySettings
            Get
                Return Global.HappyFish.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
