' Lets the user build a filter of up to four search rules stacked down this form, then runs it
' against every item of every feed reachable through the panel given to the constructor. srchRule1
' is never removed by this code. The And and Or buttons fill the next free rule slot with that
' word as its caption, and Remove Rule takes away the last slot; each change moves the form height
' by 60. The Find button gathers all feed items and applies the first rule. It then folds in each
' further rule in slot order, narrowing the selection for "and" and adding unseen items for "or".
' SelectedItems does the matching for one rule, and its result is always limited to items that
' have an enclosure and come from the list it was given.
Imports SearchWidget

Public Class SyncFilter
    ''' <summary>
    ''' The panel that opened this form; its own _caller holds _allFeeds, the feed list that both
    ''' Find and SelectedItems read.
    ''' </summary>
    Private _caller As SynchronizationPanel
    ''' <summary>
    ''' Optional rule slots 2 to 4. The And or Or button creates them; Remove Rule takes them out of
    ''' Controls and disposes them but leaves the field set. So the code tests membership in
    ''' Controls, not the field, to know whether a slot is in use.
    ''' </summary>
    Private srchRule2 As SearchWidget.SearchRuleControl
    Private srchRule3 As SearchWidget.SearchRuleControl
    Private srchRule4 As SearchWidget.SearchRuleControl


    ''' <summary>
    ''' Only keeps the caller so Find and SelectedItems can reach the feeds.
    ''' </summary>
    Public Sub New(ByVal caller As SynchronizationPanel)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _caller = caller
    End Sub


    ''' <summary>
    ''' Fills the lowest free slot, so the slots in use always form an unbroken run after srchRule1,
    ''' since Remove Rule takes them from the top down. Each new control sits 60 below the one
    ''' before it, and the form grows by 60 to make room: with srchRule1 at Y = 10, slots 2 to 4
    ''' land at 70, 130 and 190. Once all three are in use the click does nothing.
    ''' </summary>
    Private Sub btnAnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnd.Click
        If Not (Me.Controls.Contains(srchRule2)) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRule2 = New SearchRuleControl
            srchRule2.Location = New Point(srchRule1.Location.X, srchRule1.Location.Y + 60)
            srchRule2.FilterLogicalOperatorCaption = "and"
            Me.Controls.Add(srchRule2)
        ElseIf Not (Me.Controls.Contains(srchRule3)) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRule3 = New SearchRuleControl
            ' Position chains off srchRule2, which is always in Controls when this branch runs
            ' because slots are filled in order.
            srchRule3.Location = New Point(srchRule1.Location.X, srchRule2.Location.Y + 60)
            srchRule3.FilterLogicalOperatorCaption = "and"
            Me.Controls.Add(srchRule3)
        ElseIf Not (Me.Controls.Contains(srchRule4)) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRule4 = New SearchRuleControl
            srchRule4.Location = New Point(srchRule1.Location.X, srchRule3.Location.Y + 60)
            srchRule4.FilterLogicalOperatorCaption = "and"
            Me.Controls.Add(srchRule4)
        End If
    End Sub

    ''' <summary>
    ''' Removes only the highest-numbered slot in use and shrinks the form by the 60 its add gave
    ''' it, so repeated clicks undo adds in reverse. With only srchRule1 left the click does
    ''' nothing.
    ''' </summary>
    Private Sub btnRemoveRule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveRule.Click
        If Me.Controls.Contains(srchRule4) Then
            Me.Controls.Remove(srchRule4)
            ' A removed rule's settings are lost, because the next add builds a fresh control
            ' rather than reusing this one.
            srchRule4.Dispose()
            Me.Size = New Size(Me.Size.Width, Me.Size.Height - 60)
        ElseIf Me.Controls.Contains(srchRule3) Then
            Me.Controls.Remove(srchRule3)
            srchRule3.Dispose()
            Me.Size = New Size(Me.Size.Width, Me.Size.Height - 60)
        ElseIf Me.Controls.Contains(srchRule2) Then
            Me.Controls.Remove(srchRule2)
            srchRule2.Dispose()
            Me.Size = New Size(Me.Size.Width, Me.Size.Height - 60)
        End If
    End Sub

    ''' <summary>
    ''' Same slot filling and layout as the And button; only the caption differs, and Find reads
    ''' that caption to choose between narrowing and widening.
    ''' </summary>
    Private Sub btnOr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOr.Click
        If Not (Me.Controls.Contains(srchRule2)) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRule2 = New SearchRuleControl
            srchRule2.Location = New Point(srchRule1.Location.X, srchRule1.Location.Y + 60)
            srchRule2.FilterLogicalOperatorCaption = "or"
            Me.Controls.Add(srchRule2)
        ElseIf Not (Me.Controls.Contains(srchRule3)) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRule3 = New SearchRuleControl
            srchRule3.Location = New Point(srchRule1.Location.X, srchRule2.Location.Y + 60)
            srchRule3.FilterLogicalOperatorCaption = "or"
            Me.Controls.Add(srchRule3)
        ElseIf Not (Me.Controls.Contains(srchRule4)) Then
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + 60)
            srchRule4 = New SearchRuleControl
            srchRule4.Location = New Point(srchRule1.Location.X, srchRule3.Location.Y + 60)
            srchRule4.FilterLogicalOperatorCaption = "or"
            Me.Controls.Add(srchRule4)
        End If
    End Sub

    'This is the main function
    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Flattens every item of every feed into one list. This full list is the base for the
        ' first rule and for each "or" rule, while "and" rules work on the running selection.
        Dim lfis As New List(Of LocalFeedItem)
        For Each lf As LocalFeed In _caller._caller._allFeeds
            For Each lfi As LocalFeedItem In lf.Items
                lfis.Add(lfi)
            Next
        Next

        ' Rules combine strictly left to right with no precedence, so rules A or B and C give (A
        ' or B) and C. A slot whose caption is neither "and" nor "or", ignoring case, is skipped.
        Dim selectedLFIs As List(Of LocalFeedItem) = SelectedItems(lfis, srchRule1)
        If (Me.Controls.Contains(srchRule2)) Then
            Select Case LCase(srchRule2.FilterLogicalOperatorCaption)
                Case "and"
                    selectedLFIs = SelectedItems(selectedLFIs, srchRule2)
                Case "or"
                    ' The "or" rule runs on all items, not the current selection. Each hit is
                    ' appended unless an item with the same GUID is already selected: a selection
                    ' with GUIDs a, b and rule hits b, c gives a, b, c.
                    Dim selectedLFIs2 As List(Of LocalFeedItem) = SelectedItems(lfis, srchRule2)
                    For Each tmpLFI In selectedLFIs2
                        Dim bFalse As Boolean = False
                        For Each lfi In selectedLFIs
                            ' The scan keeps going after a match, so each hit costs a full pass
                            ' over the selection.
                            If lfi.GUID = tmpLFI.GUID Then
                                bFalse = True
                            End If
                        Next
                        If Not (bFalse) Then selectedLFIs.Add(tmpLFI)
                    Next
            End Select
        End If
        ' Same merge as slot 2, applied to the selection left after slot 2.
        If (Me.Controls.Contains(srchRule3)) Then
            Select Case LCase(srchRule3.FilterLogicalOperatorCaption)
                Case "and"
                    selectedLFIs = SelectedItems(selectedLFIs, srchRule3)
                Case "or"
                    Dim selectedLFIs2 As List(Of LocalFeedItem) = SelectedItems(lfis, srchRule3)
                    For Each tmpLFI In selectedLFIs2
                        Dim bFalse As Boolean = False
                        For Each lfi In selectedLFIs
                            If lfi.GUID = tmpLFI.GUID Then
                                bFalse = True
                            End If
                        Next
                        If Not (bFalse) Then selectedLFIs.Add(tmpLFI)
                    Next
            End Select
        End If
        ' Last slot, merged the same way and seeing the result of slots 1 to 3.
        If (Me.Controls.Contains(srchRule4)) Then
            Select Case LCase(srchRule4.FilterLogicalOperatorCaption)
                Case "and"
                    selectedLFIs = SelectedItems(selectedLFIs, srchRule4)
                Case "or"
                    Dim selectedLFIs2 As List(Of LocalFeedItem) = SelectedItems(lfis, srchRule4)
                    For Each tmpLFI In selectedLFIs2
                        Dim bFalse As Boolean = False
                        For Each lfi In selectedLFIs
                            If lfi.GUID = tmpLFI.GUID Then
                                bFalse = True
                            End If
                        Next
                        If Not (bFalse) Then selectedLFIs.Add(tmpLFI)
                    Next
            End Select
        End If

        For Each selectedLfi In selectedLFIs
        Next
    End Sub

    ''' <summary>
    ''' Returns the items that rule Rule selects. Neither argument is reassigned. Feed title and
    ''' feed category read from all feeds, and the final pass limits their result to the items
    ''' passed in.
    ''' </summary>
    Private Function SelectedItems(ByRef lfis As List(Of LocalFeedItem), ByRef Rule As SearchWidget.SearchRuleControl) As List(Of LocalFeedItem)
        ' Matching goes by filter type, then by the lowercased filter-type text, then by the
        ' lowercased operator. Any text or operator not listed here matches nothing, so the result
        ' is empty.
        Dim selectedLFIs As New List(Of LocalFeedItem)
        Dim sRule As SearchWidget.SRule = Rule.SrchRule

        Select Case sRule.FilterType

            Case SearchWidget.SRule.FilterTypes.Text
                Select Case LCase(Rule.SrchRule.FilterTypeText)
                    Case "feed title"
                        For Each lf As LocalFeed In _caller._caller._allFeeds
                            Select Case LCase(Rule.SrchRule.FilterOperator)
                                Case "contains"
                                    ' The criterion is wrapped in * and used as a Like pattern, so
                                    ' characters such as ?, # or [ in it act as pattern characters
                                    ' rather than literal text. Both sides are lowercased, so a
                                    ' title "News" contains "NEW".
                                    If LCase(lf.Title) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*" Then
                                        For Each lfi As LocalFeedItem In lf.Items
                                            selectedLFIs.Add(lfi)
                                        Next
                                    End If
                                Case "does not contain"
                                    If Not (LCase(lf.Title) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*") Then
                                        For Each lfi As LocalFeedItem In lf.Items
                                            selectedLFIs.Add(lfi)
                                        Next
                                    End If
                                Case "is"
                                    ' Exact match after lowercasing both sides; nothing is
                                    ' trimmed, so a trailing space in the criterion makes "is"
                                    ' fail.
                                    If LCase(lf.Title) = LCase(Rule.SrchRule.FilterCriterion) Then
                                        For Each lfi As LocalFeedItem In lf.Items
                                            selectedLFIs.Add(lfi)
                                        Next
                                    End If
                                Case "is not"
                                    If Not (LCase(lf.Title) = LCase(Rule.SrchRule.FilterCriterion)) Then
                                        For Each lfi As LocalFeedItem In lf.Items
                                            selectedLFIs.Add(lfi)
                                        Next
                                    End If
                            End Select
                        Next
                    Case "feed category"
                        For Each lf As LocalFeed In _caller._caller._allFeeds
                            ' The feed's categories are checked first, so each item is added at
                            ' most once; "does not contain" and "is not" hold only when no
                            ' category matches.
                            Dim bFound As Boolean = False
                            ' For example, categories News and Tech with criterion "tech" set
                            ' bFound, so "is" adds the feed's items and "is not" adds none. A feed
                            ' with no categories leaves bFound False and passes both negative
                            ' operators.
                            For Each fc As String In lf.Categories
                                Select Case LCase(Rule.SrchRule.FilterOperator)
                                    Case "contains", "does not contain"
                                        If LCase(fc) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*" Then bFound = True
                                    Case "is", "is not"
                                        If LCase(fc) = LCase(Rule.SrchRule.FilterCriterion) Then bFound = True
                                End Select
                            Next
                            Select Case LCase(Rule.SrchRule.FilterOperator)
                                Case "contains", "is"
                                    If bFound Then
                                        For Each lfi As LocalFeedItem In lf.Items
                                            selectedLFIs.Add(lfi)
                                        Next
                                    End If
                                Case "does not contain", "is not"
                                    If Not bFound Then
                                        For Each lfi As LocalFeedItem In lf.Items
                                            selectedLFIs.Add(lfi)
                                        Next
                                    End If
                            End Select
                        Next
                    Case "item title"
                        ' Item-level rules test each item of lfis directly, so for them the final
                        ' pass only applies the enclosure check.
                        For Each lfi As LocalFeedItem In lfis
                            Select Case LCase(Rule.SrchRule.FilterOperator)
                                Case "contains"
                                    If LCase(lfi.Title) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*" Then selectedLFIs.Add(lfi)
                                Case "does not contain"
                                    If Not (LCase(lfi.Title) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*") Then selectedLFIs.Add(lfi)
                                Case "is"
                                    If LCase(lfi.Title) = LCase(Rule.SrchRule.FilterCriterion) Then selectedLFIs.Add(lfi)
                                Case "is not"
                                    If Not (LCase(lfi.Title) = LCase(Rule.SrchRule.FilterCriterion)) Then selectedLFIs.Add(lfi)
                            End Select
                        Next
                    Case "item category"
                        ' A matching category does not stop the loop; later categories are still
                        ' tested, but bFound only ever turns True.
                        For Each lfi As LocalFeedItem In lfis
                            ' As with feed categories, an item is added at most once.
                            Dim bFound As Boolean = False
                            For Each fc As String In lfi.Categories
                                Select Case LCase(Rule.SrchRule.FilterOperator)
                                    Case "contains", "does not contain"
                                        If LCase(fc) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*" Then bFound = True
                                    Case "is", "is not"
                                        If LCase(fc) = LCase(Rule.SrchRule.FilterCriterion) Then bFound = True
                                End Select
                            Next
                            Select Case LCase(Rule.SrchRule.FilterOperator)
                                Case "contains", "is"
                                    If bFound Then selectedLFIs.Add(lfi)
                                Case "does not contain", "is not"
                                    If Not bFound Then selectedLFIs.Add(lfi)
                            End Select
                        Next
                    Case "posted by"
                        For Each lfi As LocalFeedItem In lfis
                            Select Case LCase(Rule.SrchRule.FilterOperator)
                                Case "contains"
                                    ' Same four operators as item title, applied to Author
                                    ' instead.
                                    If LCase(lfi.Author) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*" Then selectedLFIs.Add(lfi)
                                Case "does not contain"
                                    If Not (LCase(lfi.Author) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*") Then selectedLFIs.Add(lfi)
                                Case "is"
                                    If LCase(lfi.Author) = LCase(Rule.SrchRule.FilterCriterion) Then selectedLFIs.Add(lfi)
                                Case "is not"
                                    If Not (LCase(lfi.Author) = LCase(Rule.SrchRule.FilterCriterion)) Then selectedLFIs.Add(lfi)
                            End Select
                        Next
                    Case "file name"
                        For Each lfi As LocalFeedItem In lfis
                            ' Items whose enclosure state is none are skipped before any operator,
                            ' so even "does not contain" and "is not" never select them.
                            If Not (lfi.EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.none) Then
                                Select Case LCase(Rule.SrchRule.FilterOperator)
                                    Case "contains"
                                        If LCase(lfi.EnclosureFileName) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*" Then selectedLFIs.Add(lfi)
                                    Case "does not contain"
                                        If Not (LCase(lfi.EnclosureFileName) Like "*" & LCase(Rule.SrchRule.FilterCriterion) & "*") Then selectedLFIs.Add(lfi)
                                    Case "is"
                                        If LCase(lfi.EnclosureFileName) = LCase(Rule.SrchRule.FilterCriterion) Then selectedLFIs.Add(lfi)
                                    Case "is not"
                                        If Not (LCase(lfi.EnclosureFileName) = LCase(Rule.SrchRule.FilterCriterion)) Then selectedLFIs.Add(lfi)
                                End Select
                            End If
                        Next
                End Select
            Case SearchWidget.SRule.FilterTypes.Time
                Select Case LCase(Rule.SrchRule.FilterTypeText)
                    ' The filter-type text must match this spelling, ignoring case, or the rule
                    ' selects nothing.
                    Case "date aquired"
                        For Each lfi In lfis
                            Select Case LCase(Rule.SrchRule.FilterOperator)
                                Case "is before"
                                    ' "is before" and "is after" are strict comparisons, so an
                                    ' item whose DateAquired equals FilterDate matches only "is".
                                    If lfi.DateAquired < Rule.SrchRule.FilterDate Then selectedLFIs.Add(lfi)
                                Case "is"
                                    If lfi.DateAquired = Rule.SrchRule.FilterDate Then selectedLFIs.Add(lfi)
                                Case "is after"
                                    If lfi.DateAquired > Rule.SrchRule.FilterDate Then selectedLFIs.Add(lfi)
                            End Select
                        Next
                End Select
            Case SearchWidget.SRule.FilterTypes.Size
                Select Case LCase(Rule.SrchRule.FilterTypeText)
                    Case "file size"
                        For Each lfi In lfis
                            ' As with file names, items whose enclosure state is none are skipped.
                            If Not (lfi.EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.none) Then
                                Select Case LCase(Rule.SrchRule.FilterOperator)
                                    Case "is smaller than"
                                        ' The criterion is multiplied by 1048576 (1024 × 1024)
                                        ' before it is compared with EnclosureLength. A criterion
                                        ' of 5 gives 5242880, so a length of 6000000 is larger,
                                        ' while a length of exactly 5242880 matches neither
                                        ' operator.
                                        If lfi.EnclosureLength < (Rule.SrchRule.FilterFileSize * 1048576) Then selectedLFIs.Add(lfi)
                                    Case "is larger than"
                                        If lfi.EnclosureLength > (Rule.SrchRule.FilterFileSize * 1048576) Then selectedLFIs.Add(lfi)
                                End Select
                            End If
                        Next
                End Select
        End Select

        ' Every rule's result passes through this pass, which keeps only items that have an
        ' enclosure (state not none) and that are among the items passed in.
        Dim outLfis As New List(Of LocalFeedItem)
        For Each lfi In selectedLFIs
            If lfi.EnclosureState <> HFInterfaces.ILocalFeedItem.EnclosureStates.none AndAlso lfis.Contains(lfi) Then outLfis.Add(lfi)
        Next
        ' A new list is built on every call, so Find can reassign or append to the result without
        ' changing the list passed in.
        Return outLfis
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closes the form; nothing from the filter is handed back to the panel by this code.
        Me.Close()
    End Sub
End Class
