Imports System.Collections.ObjectModel
Imports System.Reflection
Imports HappyFish

''' <summary>
''' The program's own start (frmMain's Load) on a fresh data file and again on the same file.
''' The data file is set beforehand, which is the setting that skips the first run's import
''' question. The test host's own command line is hidden from My.Application, as the start
''' closes at once when it is handed arguments.
''' </summary>
<Collection("HappyFishDataSource settings")>
Public Class StartTests

    ''' <summary>
    ''' Returns the program's settings object through its Default property. It is used late-bound by
    ''' key name, and these are the values frmMain reads when it starts.
    ''' </summary>
    Friend Shared Function Setting(ByVal asm As [Assembly]) As Object
        Return asm.GetType("HappyFish.My.MySettings").GetProperty("Default", BindingFlags.Public Or BindingFlags.Static).GetValue(Nothing, Nothing)
    End Function

    <Fact>
    Public Sub FirstStartCreatesTheDataFileAndTheSecondStartFindsIt()
        Dim asm As [Assembly] = GetType(frmMain).Assembly
        ' InternalCommandLine is a non-public member declared on ConsoleApplicationBase, so it is
        ' looked up on that type and set on the program's My.Application object to an empty
        ' collection.
        Dim app As Object = asm.GetType("HappyFish.My.MyProject").GetProperty("Application", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing, Nothing)
        GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(app, New ReadOnlyCollection(Of String)(New String() {}), Nothing)

        ' Each run uses a new folder named by a GUID without hyphens ("N"), so no data file from
        ' an earlier run is ever present. Only the folder is made here; the test expects the start
        ' to create the file itself.
        Dim dataFile As String = Path.Combine(Path.GetTempPath(), "hfstart-" & Guid.NewGuid().ToString("N"), "hf.sdf")
        Directory.CreateDirectory(Path.GetDirectoryName(dataFile))
        Dim s As Object = Setting(asm)
        ' These settings put the start on its first-run path with the data file already given,
        ' with no settings migration, no location prompt and proxyOption 0.
        s("firstRun1405") = True
        s("doMigrateSettings") = False
        s("localDataDirectory") = dataFile
        s("promptForDBLocationAtStartup") = False
        s("proxyOption") = 0

        Dim first As New frmMain
        first.Show()
        Dim installationID As String
        Try
            ' Show runs Load, so by the first assert the data file must exist and all four
            ' persistent panels must be docked. The feed tree is expected to be empty on a new
            ' file.
            Assert.True(File.Exists(dataFile))
            Assert.Contains(first._persistentFeedPanel, first._dockPanel.Contents)
            Assert.Contains(first._persistentFeedItemsPanel, first._dockPanel.Contents)
            Assert.Contains(first._persistentDownloadMonitorPanel, first._dockPanel.Contents)
            Assert.Contains(first._persistentSynchronizationPanel, first._dockPanel.Contents)
            Assert.Empty(CType(first._persistentFeedPanel.Controls.Find("tvFeeds", True)(0), TreeView).Nodes)
            ' The installation ID is kept so the test can check that the file holds exactly one
            ' settings row carrying it, and that the second start reuses it.
            installationID = first._appSettings.InstallationID
        Finally
            first.Close()
        End Try

        Dim again As New HappyFishDataSource.HFDataSetConfiguration(dataFile, False, False, False)
        Dim rows As HappyFishDataSource.dsHappyFish.applicationSettingsDataTable = again.HFDataSet.applicationSettings
        Assert.Equal(1, rows.Count)
        Assert.Equal(installationID, rows(0).installationID)

        ' A previous version's data imported in between: the second start shows its feeds, the one
        ' with a NULL image too.
        Dim previousFile As String = Path.Combine(Path.GetDirectoryName(dataFile), "hf.db")
        ' The previous version's data is converted into the same data file between the two starts.
        ConverterTests.MakePreviousDatabase(previousFile)
        Call New TorveMex.DataConverter().Convert(previousFile, dataFile)

        ' The first start is expected to have cleared firstRun1405 in the settings, so the second
        ' start is not a first run.
        Assert.False(CBool(s("firstRun1405")))
        Dim second As New frmMain
        second.Show()
        Try
            Assert.Equal(installationID, second._appSettings.InstallationID)
            ' The node keyed f12 must appear exactly once, and showing its items must list a
            ' single item.
            Dim feedB As TreeNode = CType(second._persistentFeedPanel.Controls.Find("tvFeeds", True)(0), TreeView).Nodes.Find("f12", True).Single()
            second._persistentFeedItemsPanel.ShowFeedItems(feedB, True)
            Assert.Single(CType(second._persistentFeedItemsPanel.Controls.Find("lvFeedItems", True)(0), ListView).Items)
            ' Hiding one toolbar leaves the others showing above the panels.
            Dim view As ToolStripMenuItem = CType(CType(second.Controls.Find("mnuMain", True)(0), MenuStrip).Items("mnuView"), ToolStripMenuItem)
            Dim panelsToolbar As ToolStripItem = view.DropDownItems("mnuView_ShowPanelToolbar")
            ' The panel toolbar item is clicked twice, once to hide the toolbar and once to
            ' restore it. DoEvents lets layout run before the content panel's top is compared with
            ' the search strip's bottom.
            panelsToolbar.PerformClick()
            Application.DoEvents()
            Assert.True(CType(second.Controls.Find("tsContainer", True)(0), ToolStripContainer).ContentPanel.Top >= second.Controls.Find("tbSearchStrip", True)(0).Bottom)
            panelsToolbar.PerformClick()
        Finally
            second.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OneClickChannel_IsTheSameFromTwoWorkingFolders()
        ' ChannelName is read from two different working folders, and the assert requires it not
        ' to depend on the current directory. The original directory is restored in Finally so
        ' later tests are unaffected.
        Dim before As String = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = Path.GetTempPath()
            Dim fromTemp As String = OneClickMDI.ChannelName
            Environment.CurrentDirectory = Path.GetPathRoot(before)
            Assert.Equal(fromTemp, OneClickMDI.ChannelName)
        Finally
            Environment.CurrentDirectory = before
        End Try
    End Sub

End Class
