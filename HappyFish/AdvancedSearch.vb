' Builds and runs a search made of one fixed rule control plus up to three stacked extra ones, and
' stores it as a named search whose rules are each serialized into rows of the caller's dataset.
' The constructor either starts a fresh single rule or, given a rule list, rebuilds the stacked
' controls for editing and remembers the search name. The And and Or buttons add the next control
' below the last, and Remove takes away the lowest. Find and Save both walk the present controls
' in order 1 to 4, stamping the chosen enclosure option onto each before reading its rule. Saving
' writes through the caller's table adapters, then refills the caller's related tables so its
' views pick up the search.
Imports SearchWidget
Imports System.Collections.Generic
Imports HappyFishDataSource

Public Class AdvancedSearch

    ''' <summary>
    ''' ThreadSafeTableUpdate hands this delegate to the caller's thread. Its argument says which of
    ''' the caller's tables to refresh.
    ''' </summary>
    Public Delegate Sub UpdateTableFromSearchDelegate(ByVal tableToUpdate As frmMain.ThreadSafeUpdateTables)
    Private _updateTableFromSearchDelegate As UpdateTableFromSearchDelegate
    ''' <summary>
    ''' This is the same object as _caller, held as ISynchronizeInvoke so that Invoke can run the
    ''' delegate on the thread that owns the caller.
    ''' </summary>
    Private _synchronizingObject As System.ComponentModel.ISynchronizeInvoke

    ''' <summary>
    ''' These are the extra rule controls for sequences 2 to 4, and each stays Nothing until it is
    ''' first added. Code tests whether one is present with Me.Controls.Contains rather than Is
    ''' Nothing, because a removed control still leaves its disposed reference in the field.
    ''' </summary>
    Private srchRuleCtrl2, srchRuleCtrl3, srchRuleCtrl4 As SearchWidget.SearchRuleControl
    ''' <summary>
    ''' Holds the rules passed in for editing. Nothing means the form is building a new search.
    ''' </summary>
    Private _editList As List(Of SRule) = Nothing
    Private _searchIsBeingEdited As Boolean = False
    ''' <summary>
    ''' Holds the title used at save time to find the existing searches row whose rules get
    ''' replaced.
    ''' </summary>
    Private _nameOfSearchBeingEdited As String = Nothing
    Private _caller As frmMain


    ''' <summary>
    ''' A non-Nothing rule list puts the form into edit mode. In that mode searchRuleName is what
    ''' SaveSearch uses to find the stored search.
    ''' </summary>
    Public Sub New(ByRef caller As frmMain, ByVal UpdateDelegate As UpdateTableFromSearchDelegate, ByVal searchRuleList As List(Of SRule), ByVal searchRuleName As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _caller = caller
        _synchronizingObject = caller

        _updateTableFromSearchDelegate = UpdateDelegate
        _editList = searchRuleList
        If _editList Is Nothing Then
            ' A new search starts with only the designer's first control, numbered 1.
            srchRuleCtrl1.SearchRuleSequenceNumber = 1
        Else
            LoadSRulesForEdit()
            _searchIsBeingEdited = True
            _nameOfSearchBeingEdited = searchRuleName
        End If
    End Sub

    ''' <summary>
    ''' Puts each rule into the control that matches its FilterSequence, and ignores sequences
    ''' outside 1 to 4. The case for 3 places its control from srchRuleCtrl2's position, and the
    ''' case for 4 from srchRuleCtrl3's. So the list must contain sequences 2 and 3, ahead of 3 and
    ''' 4, or the control it reads is still Nothing.
    ''' </summary>
    Private Sub LoadSRulesForEdit()
        For Each searchRule As SRule In _editList
            Select Case searchRule.FilterSequence
                Case 1
                    ' Only the rule with sequence 1 sets the radio buttons, because one enclosure
                    ' option applies to the whole search.
                    Select Case searchRule.FilterEnclosureOption
                        Case SRule.FilterEnclosureOptions.Both
                            rbLimitAll.Checked = True
                        Case SRule.FilterEnclosureOptions.WithEnclosures
                            rbLimitEnclosures.Checked = True
                        Case SRule.FilterEnclosureOptions.WithoutEnclosures
                            rbLimitNews.Checked = True
                    End Select
                    srchRuleCtrl1.SrchRule = searchRule
                Case 2
                    ' Each extra rule makes the form 60 pixels taller and sits 60 pixels below the
                    ' control before it, which matches the layout the And and Or buttons produce.
                    ' For example, rule 3 lands 120 pixels below rule 1.
                    Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
                    srchRuleCtrl2 = New SearchRuleControl
                    With srchRuleCtrl2
                        .Location = New Point(srchRuleCtrl1.Location.X, srchRuleCtrl1.Location.Y + 60)
                        .SrchRule = searchRule
                    End With
                    Me.Controls.Add(srchRuleCtrl2)

                Case 3
                    Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
                    srchRuleCtrl3 = New SearchRuleControl
                    With srchRuleCtrl3
                        .Location = New Point(srchRuleCtrl1.Location.X, srchRuleCtrl2.Location.Y + 60)
                        .SrchRule = searchRule
                    End With
                    Me.Controls.Add(srchRuleCtrl3)

                Case 4
                    Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
                    srchRuleCtrl4 = New SearchRuleControl
                    With srchRuleCtrl4
                        .Location = New Point(srchRuleCtrl1.Location.X, srchRuleCtrl3.Location.Y + 60)
                        .SrchRule = searchRule
                    End With
                    Me.Controls.Add(srchRuleCtrl4)
            End Select

        Next
    End Sub

    ''' <summary>
    ''' Serializes one rule with BinaryFormatter into a byte array and adds it as a searchRules row
    ''' keyed by searchID and the rule's FilterSequence. It then writes the table and reloads it at
    ''' once, so each rule is its own round trip to the database.
    ''' </summary>
    Private Sub SerializeAndStoreSearchRule(ByVal searchID As Integer, ByVal searchRule As SRule)
        Dim stream As New System.IO.MemoryStream
        Dim formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        formatter.Serialize(stream, searchRule)
        stream.Seek(0, System.IO.SeekOrigin.Begin)
        Dim srchRuleRow As dsHappyFish.searchRulesRow = _caller._dsHF.searchRules.NewsearchRulesRow
        With srchRuleRow
            .searchID = (searchID)
            .searchSequence = searchRule.FilterSequence
            .searchRule = stream.ToArray
        End With
        _caller._dsHF.searchRules.Rows.Add(srchRuleRow)
        _caller._dsConfig.taSearchRules.Update(_caller._dsHF.searchRules)
        ' Refilling after Update makes the in-memory table match what the database holds after the
        ' insert.
        _caller._dsConfig.taSearchRules.Fill(_caller._dsHF.searchRules)
    End Sub

    ''' <summary>
    ''' When editing, replaces the rules of the existing search and keeps its searchID. Otherwise it
    ''' asks for a title, inserts a searches row and reads back the ID that row received. In both
    ''' cases it then stores the rule of every present control and refreshes the caller's grouping
    ''' tables.
    ''' </summary>
    Private Sub SaveSearch()

        Dim searchID As Integer = 0
        If _searchIsBeingEdited Then
            ' Single quotes are doubled so that a title with an apostrophe stays a valid string
            ' literal in the Select filter expression.
            Dim diffSearchRows() As dsHappyFish.searchesRow = _caller._dsHF.searches.Select("searchTitle = '" & _nameOfSearchBeingEdited.ToLower.Replace("'", "''") & "'")
            For Each diffSearchRow As dsHappyFish.searchesRow In diffSearchRows
                ' Every rule row of each matching search is marked deleted. The caller's
                ' UpdateAndFillSearchRules then pushes those deletions before any new rules are
                ' added under the same ID.
                Dim oldRules() As dsHappyFish.searchRulesRow = _caller._dsHF.searchRules.Select("searchID = '" & diffSearchRow.searchID & "'")
                For Each oldRule As dsHappyFish.searchRulesRow In oldRules
                    oldRule.Delete()
                Next
            Next
            _caller.UpdateAndFillSearchRules()
            ' The first matching search supplies the ID that the replacement rules are stored
            ' under.
            searchID = diffSearchRows(0).searchID
        Else

            ' Get search title from user, insert into searches table
            Dim searchTitle As String = InputBox("Please provide a title for this search.", "Search Title")
            ' InputBox returns an empty string on Cancel, so cancelling ends the save just like an
            ' empty title, with nothing written.
            If searchTitle = "" Then
                MsgBox("Your search was not saved.")
                Return
            ElseIf searchTitle.Length > 100 Then
                MsgBox("Your search title is too long.  Please provide a title of 100 characters or less.")
                Return
            End If

            Dim searchRow As dsHappyFish.searchesRow = _caller._dsHF.searches.NewsearchesRow
            searchRow.searchTitle = searchTitle
            _caller._dsHF.searches.Rows.Add(searchRow)

            Try
                _caller._dsConfig.taSearches.Update(_caller._dsHF.searches)
                ' The refill brings back the stored row, and the code below reads its searchID
                ' from there.
                _caller._dsConfig.taSearches.Fill(_caller._dsHF.searches)
            Catch ex As Exception
                ' A duplicate title is recognised only by the engine's message text. Any other failure is
                ' written to the console, and the save is abandoned with _newSearchSaved left
                ' as it was.
                If ex.ToString.Contains("duplicate value cannot be inserted into a unique index") OrElse ex.ToString.Contains("UNIQUE constraint failed") Then
                    MsgBox("A search has already been saved using this title.  " & vbCrLf & _
                            "Please choose another name under which to save this search.")
                Else
                    Console.WriteLine(ex.ToString)
                End If
                ' The refused row is taken out again, so it is not sent with the next save.
                searchRow.RejectChanges()
                Return
            End Try
            ' The new row's searchID is read by title from the refilled table, with the same quote
            ' doubling as the edit path.
            Dim updatedSearches() As dsHappyFish.searchesRow = _caller._dsHF.searches.Select("searchTitle = '" & searchTitle.Replace("'", "''") & "'")
            searchID = updatedSearches(0).searchID
        End If

        ' Insert search rules into searchRules table keyed on searchID
        Dim searchEnclosureFilterOption As SRule.FilterEnclosureOptions = CType(SRule.FilterEnclosureOptions.Both, SRule.FilterEnclosureOptions)
        If rbLimitEnclosures.Checked Then searchEnclosureFilterOption = CType(SRule.FilterEnclosureOptions.WithEnclosures, SRule.FilterEnclosureOptions)
        If rbLimitNews.Checked Then searchEnclosureFilterOption = CType(SRule.FilterEnclosureOptions.WithoutEnclosures, SRule.FilterEnclosureOptions)

        srchRuleCtrl1.EnclosureFilterOption = searchEnclosureFilterOption
        SerializeAndStoreSearchRule(searchID, srchRuleCtrl1.SrchRule)
        ' Controls 2 to 4 are saved only while they are on the form. So a rule taken off with
        ' Remove is not stored, even though its field still holds a reference.
        If Me.Controls.Contains(srchRuleCtrl2) Then
            srchRuleCtrl2.EnclosureFilterOption = searchEnclosureFilterOption
            SerializeAndStoreSearchRule(searchID, srchRuleCtrl2.SrchRule)
        End If
        If Me.Controls.Contains(srchRuleCtrl3) Then
            srchRuleCtrl3.EnclosureFilterOption = searchEnclosureFilterOption
            SerializeAndStoreSearchRule(searchID, srchRuleCtrl3.SrchRule)
        End If
        If Me.Controls.Contains(srchRuleCtrl4) Then
            srchRuleCtrl4.EnclosureFilterOption = searchEnclosureFilterOption
            SerializeAndStoreSearchRule(searchID, srchRuleCtrl4.SrchRule)
        End If

        If _searchIsBeingEdited Then
            MsgBox("Your search was updated.")
        Else
            MsgBox("Your search was saved.")
        End If

        ' Once the rules are stored, the caller's membership data is updated. The group and
        ' ungrouped tables are then reloaded so the new searchID shows up wherever the caller
        ' lists searches.
        _caller.UpdateAndFillFeedGroupMembership()
        ' Update feedGroupMembers table to include searchID in ungroupedFeeds
        _caller._dsConfig.taFeedGroupMembers.Fill(_caller._dsHF.feedGroupMembers)
        ' Note, no Update is needed because we are not updating the Db.  Only searches and searchRules tables get updated.
        _caller._dsConfig.taFeedGroupSearchMembers.Fill(_caller._dsHF.feedGroupSearchMembers)
        ' Update ungroupedFeeds table to include searchID in ungroupedFeeds
        _caller._dsConfig.taUngroupedFeeds.Fill(_caller._dsHF.ungroupedFeeds)
        _caller._dsConfig.taUngroupedSearches.Fill(_caller._dsHF.ungroupedSearches)
        ' The caller reads this flag to learn whether a save succeeded while the dialog was open;
        ' an early return leaves it as it was.
        _caller._newSearchSaved = True
    End Sub

    ''' <summary>
    ''' Runs the update delegate through the caller's ISynchronizeInvoke and waits until it finishes
    ''' on the caller's thread. The argument is wrapped in an Object array, as Invoke requires.
    ''' </summary>
    Private Sub ThreadSafeTableUpdate(ByVal tableToUpdate As frmMain.ThreadSafeUpdateTables)
        _synchronizingObject.Invoke(_updateTableFromSearchDelegate, New Object() {tableToUpdate})
    End Sub

    ''' <summary>
    ''' Adds the next empty rule control with an "and" caption, filling slots in the order 2, 3, 4;
    ''' once all three are present, a click does nothing. Slots 3 and 4 are placed from the previous
    ''' control, which is always present here because Remove takes away the highest control first.
    ''' </summary>
    Private Sub btnAnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnd.Click
        If Not Me.Controls.Contains(srchRuleCtrl2) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRuleCtrl2 = New SearchRuleControl
            With srchRuleCtrl2
                .Location = New Point(srchRuleCtrl1.Location.X, srchRuleCtrl1.Location.Y + 60)
                ' Update filter caption
                .FilterLogicalOperatorCaption = "and"
                ' Update sequence number
                .SearchRuleSequenceNumber = 2
            End With
            Me.Controls.Add(srchRuleCtrl2)
        ElseIf Not Me.Controls.Contains(srchRuleCtrl3) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRuleCtrl3 = New SearchRuleControl
            With srchRuleCtrl3
                .Location = New Point(srchRuleCtrl1.Location.X, srchRuleCtrl2.Location.Y + 60)
                ' Update filter caption
                .FilterLogicalOperatorCaption = "and"
                ' Update sequence number
                .SearchRuleSequenceNumber = 3
            End With
            Me.Controls.Add(srchRuleCtrl3)
        ElseIf Not Me.Controls.Contains(srchRuleCtrl4) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRuleCtrl4 = New SearchRuleControl
            With srchRuleCtrl4
                .Location = New Point(srchRuleCtrl1.Location.X, srchRuleCtrl3.Location.Y + 60)
                ' Update filter caption
                .FilterLogicalOperatorCaption = "and"
                ' Update sequence number
                .SearchRuleSequenceNumber = 4
            End With
            Me.Controls.Add(srchRuleCtrl4)
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as btnAnd_Click; the only difference is that the new control's caption is
    ''' "or".
    ''' </summary>
    Private Sub btnOr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOr.Click
        If Not Me.Controls.Contains(srchRuleCtrl2) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRuleCtrl2 = New SearchRuleControl
            With srchRuleCtrl2
                .Location = New Point(srchRuleCtrl1.Location.X, srchRuleCtrl1.Location.Y + 60)
                ' Update filter caption
                .FilterLogicalOperatorCaption = "or"
                ' Update sequence number
                .SearchRuleSequenceNumber = 2
            End With
            Me.Controls.Add(srchRuleCtrl2)
        ElseIf Not Me.Controls.Contains(srchRuleCtrl3) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRuleCtrl3 = New SearchRuleControl
            With srchRuleCtrl3
                .Location = New Point(srchRuleCtrl1.Location.X, srchRuleCtrl2.Location.Y + 60)
                ' Update filter caption
                .FilterLogicalOperatorCaption = "or"
                ' Update sequence number
                .SearchRuleSequenceNumber = 3
            End With
            Me.Controls.Add(srchRuleCtrl3)
        ElseIf Not Me.Controls.Contains(srchRuleCtrl4) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRuleCtrl4 = New SearchRuleControl
            With srchRuleCtrl4
                .Location = New Point(srchRuleCtrl1.Location.X, srchRuleCtrl3.Location.Y + 60)
                ' Update filter caption
                .FilterLogicalOperatorCaption = "or"
                ' Update sequence number
                .SearchRuleSequenceNumber = 4
            End With
            Me.Controls.Add(srchRuleCtrl4)
        End If
    End Sub

    ''' <summary>
    ''' Removes the highest-numbered extra control, disposes it and makes the form 60 pixels
    ''' shorter. The first control is never removed, so a search always keeps at least one rule.
    ''' </summary>
    Private Sub btnRemoveRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveRule.Click
        If Me.Controls.Contains(srchRuleCtrl4) Then
            Me.Controls.Remove(srchRuleCtrl4)
            srchRuleCtrl4.Dispose()
            Me.Size = New Size(Me.Size.Width, Me.Size.Height - 60)
        ElseIf Me.Controls.Contains(srchRuleCtrl3) Then
            Me.Controls.Remove(srchRuleCtrl3)
            srchRuleCtrl3.Dispose()
            Me.Size = New Size(Me.Size.Width, Me.Size.Height - 60)
        ElseIf Me.Controls.Contains(srchRuleCtrl2) Then
            Me.Controls.Remove(srchRuleCtrl2)
            srchRuleCtrl2.Dispose()
            Me.Size = New Size(Me.Size.Width, Me.Size.Height - 60)
        End If
    End Sub

    ''' <summary>
    ''' Collects the rules of the present controls in sequence order and hands the list to the
    ''' caller's feed items panel. This runs the search without saving anything.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim srchRuleList As New List(Of SRule)
        Dim searchEnclosureFilterOption As SRule.FilterEnclosureOptions = CType(SRule.FilterEnclosureOptions.Both, SRule.FilterEnclosureOptions)
        If rbLimitEnclosures.Checked Then searchEnclosureFilterOption = CType(SRule.FilterEnclosureOptions.WithEnclosures, SRule.FilterEnclosureOptions)
        If rbLimitNews.Checked Then searchEnclosureFilterOption = CType(SRule.FilterEnclosureOptions.WithoutEnclosures, SRule.FilterEnclosureOptions)

        srchRuleCtrl1.EnclosureFilterOption = searchEnclosureFilterOption
        srchRuleList.Add(srchRuleCtrl1.SrchRule)
        If Me.Controls.Contains(srchRuleCtrl2) Then
            srchRuleCtrl2.EnclosureFilterOption = searchEnclosureFilterOption
            srchRuleList.Add(srchRuleCtrl2.SrchRule)
        End If
        If Me.Controls.Contains(srchRuleCtrl3) Then
            srchRuleCtrl3.EnclosureFilterOption = searchEnclosureFilterOption
            srchRuleList.Add(srchRuleCtrl3.SrchRule)
        End If
        If Me.Controls.Contains(srchRuleCtrl4) Then
            srchRuleCtrl4.EnclosureFilterOption = searchEnclosureFilterOption
            srchRuleList.Add(srchRuleCtrl4.SrchRule)
        End If

        _caller._persistentFeedItemsPanel.SearchForItems(srchRuleList)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing does not save, so rules not yet stored with the save button are dropped with the
        ' form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form stays open after SaveSearch returns, whether it saved or stopped early, so the user
    ''' can try again with another title.
    ''' </summary>
    Private Sub btnSaveSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSearch.Click
        SaveSearch()
    End Sub

End Class
