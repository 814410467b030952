' Builds the list of feed items that match one search rule from the search widget, for this docked
' panel. SelectedItems works in two stages. First it picks items by the rule's filter type, field
' text and operator: text, date or file-size tests. Then it narrows that list by the rule's
' enclosure option. Feed-level text rules read every feed from the main form held in _caller. All
' other rules read only the item list passed in, so _caller must be set before any feed title,
' description or category rule runs.
Partial Public Class FeedItemsPanel
    Inherits WeifenLuo.WinFormsUI.DockContent

    ''' <summary>
    ''' Main form whose _allFeeds list the feed-level branches of SelectedItems walk. If it is
    ''' Nothing when such a rule runs, the member access throws.
    ''' </summary>
    Private _caller As frmMain


    ''' <summary>
    ''' Returns a new list, or the input list itself when no enclosure option applies. If the filter
    ''' type, field text or operator matches none of the cases below, the first stage adds nothing
    ''' and the result is empty. Items keep the order in which they were found.
    ''' </summary>
    Private Function SelectedItems(listOfAllItems As List(Of LocalFeedItem), Rule As SearchWidget.SRule) As List(Of LocalFeedItem)


        Dim listOfItems As New List(Of LocalFeedItem)

        Select Case Rule.FilterType

            Case SearchWidget.SRule.FilterTypes.Text

                ' Field and operator texts are lowered before matching, so "Feed Title" and "feed
                ' title" both select this branch. A text that differs in any other way, even by
                ' spelling, falls through every case and matches no items.
                Select Case LCase(Rule.FilterTypeText)

                    Case "feed title"
                        ' The three feed-level branches ignore listOfAllItems and take items
                        ' straight from each matching feed. Non-deleted items are added and
                        ' deleted ones are skipped. A feed that passes contributes all of its
                        ' non-deleted items at once, in feed order and then item order.
                        For Each f As LocalFeed In _caller._allFeeds
                            Select Case LCase(Rule.FilterOperator)
                                Case "contains"
                                    ' Wrapping the criterion in "*" makes Like a substring test,
                                    ' and lowering both sides makes it case-insensitive. For
                                    ' example, "Tech" matches a title of "My TECH News".
                                    ' Characters such as ?, # and [ in the criterion keep their
                                    ' Like pattern meaning.
                                    If LCase(f.Title) Like "*" & LCase(Rule.FilterCriterion) & "*" Then
                                        For Each item As LocalFeedItem In f.Items
                                            If Not item.Deleted Then listOfItems.Add(item)
                                        Next
                                    End If
                                Case "does not contain"
                                    If Not LCase(f.Title) Like "*" & LCase(Rule.FilterCriterion) & "*" Then
                                        For Each item As LocalFeedItem In f.Items
                                            If Not item.Deleted Then listOfItems.Add(item)
                                        Next
                                    End If
                                Case "is"
                                    ' "is" and "is not" compare the whole lowered strings with =
                                    ' and <>, so no wildcards apply.
                                    If LCase(f.Title) = LCase(Rule.FilterCriterion) Then
                                        For Each item As LocalFeedItem In f.Items
                                            If Not item.Deleted Then listOfItems.Add(item)
                                        Next
                                    End If
                                Case "is not"
                                    If LCase(f.Title) <> LCase(Rule.FilterCriterion) Then
                                        For Each item As LocalFeedItem In f.Items
                                            If Not item.Deleted Then listOfItems.Add(item)
                                        Next
                                    End If
                            End Select
                        Next

                    Case "feed description"
                        For Each f As LocalFeed In _caller._allFeeds
                            Select Case LCase(Rule.FilterOperator)
                                Case "contains"
                                    If LCase(f.Description) Like "*" & LCase(Rule.FilterCriterion) & "*" Then
                                        For Each item As LocalFeedItem In f.Items
                                            If Not item.Deleted Then listOfItems.Add(item)
                                        Next
                                    End If
                                Case "does not contain"
                                    If Not LCase(f.Description) Like "*" & LCase(Rule.FilterCriterion) & "*" Then
                                        For Each item As LocalFeedItem In f.Items
                                            If Not item.Deleted Then listOfItems.Add(item)
                                        Next
                                    End If
                                Case "is"
                                    If LCase(f.Description) = LCase(Rule.FilterCriterion) Then
                                        For Each item As LocalFeedItem In f.Items
                                            If Not item.Deleted Then listOfItems.Add(item)
                                        Next
                                    End If
                                Case "is not"
                                    If LCase(f.Description) <> LCase(Rule.FilterCriterion) Then
                                        For Each item As LocalFeedItem In f.Items
                                            If Not item.Deleted Then listOfItems.Add(item)
                                        Next
                                    End If
                            End Select
                        Next

                    Case "feed category"
                        For Each f As LocalFeed In _caller._allFeeds
                            ' The test runs once per category of the feed, so a feed with no
                            ' categories adds nothing. Each category that passes adds the feed's
                            ' items again. With categories "tech" and "science" and the operator
                            ' "is not" with criterion "art", both categories pass and every item
                            ' appears twice. With "does not contain" and criterion "tech", only
                            ' "science" passes, so the items are added once.
                            For Each c As String In f.Categories
                                Select Case LCase(Rule.FilterOperator)
                                    Case "contains"
                                        If LCase(c) Like "*" & LCase(Rule.FilterCriterion) & "*" Then
                                            For Each item As LocalFeedItem In f.Items
                                                If Not item.Deleted Then listOfItems.Add(item)
                                            Next
                                        End If
                                    Case "does not contain"
                                        If Not LCase(c) Like "*" & LCase(Rule.FilterCriterion) & "*" Then
                                            For Each item As LocalFeedItem In f.Items
                                                If Not item.Deleted Then listOfItems.Add(item)
                                            Next
                                        End If
                                    Case "is"
                                        If LCase(c) = LCase(Rule.FilterCriterion) Then
                                            For Each item As LocalFeedItem In f.Items
                                                If Not item.Deleted Then listOfItems.Add(item)
                                            Next
                                        End If
                                    Case "is not"
                                        If LCase(c) <> LCase(Rule.FilterCriterion) Then
                                            For Each item As LocalFeedItem In f.Items
                                                If Not item.Deleted Then listOfItems.Add(item)
                                            Next
                                        End If
                                End Select
                            Next
                        Next

                    Case "item title"
                        ' Item-level branches filter the caller's list in its own order. No
                        ' Deleted check is made here, so that list decides which items are
                        ' eligible.
                        For Each item As LocalFeedItem In listOfAllItems
                            Select Case LCase(Rule.FilterOperator)
                                Case "contains"
                                    If LCase(item.Title) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                Case "does not contain"
                                    If Not LCase(item.Title) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                Case "is"
                                    If LCase(item.Title) = LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                                Case "is not"
                                    If LCase(item.Title) <> LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                            End Select
                        Next

                    Case "item description"
                        For Each item As LocalFeedItem In listOfAllItems
                            Select Case LCase(Rule.FilterOperator)
                                Case "contains"
                                    If LCase(item.Description) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                Case "does not contain"
                                    If Not LCase(item.Description) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                Case "is"
                                    If LCase(item.Description) = LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                                Case "is not"
                                    If LCase(item.Description) <> LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                            End Select
                        Next

                    Case "item category"
                        For Each item As LocalFeedItem In listOfAllItems
                            ' As with feed categories, an item is added once for every category
                            ' that passes. An item with no categories is never added by this
                            ' branch.
                            For Each c As String In item.Categories
                                Select Case LCase(Rule.FilterOperator)
                                    Case "contains"
                                        If LCase(c) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                    Case "does not contain"
                                        If Not LCase(c) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                    Case "is"
                                        If LCase(c) = LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                                    Case "is not"
                                        If LCase(c) <> LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                                End Select
                            Next
                        Next

                    Case "posted by"
                        For Each item As LocalFeedItem In listOfAllItems
                            Select Case LCase(Rule.FilterOperator)
                                Case "contains"
                                    If LCase(item.Author) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                Case "does not contain"
                                    If Not LCase(item.Author) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                Case "is"
                                    If LCase(item.Author) = LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                                Case "is not"
                                    If LCase(item.Author) <> LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                            End Select
                        Next

                    Case "file name"
                        For Each item As LocalFeedItem In listOfAllItems
                            ' Only items whose enclosure state is downloaded are examined. Any
                            ' other item is left out, even under "does not contain" or "is not".
                            If item.EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.downloaded Then
                                Select Case LCase(Rule.FilterOperator)
                                    Case "contains"
                                        If LCase(item.EnclosureFileName) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                    Case "does not contain"
                                        If Not LCase(item.EnclosureFileName) Like "*" & LCase(Rule.FilterCriterion) & "*" Then listOfItems.Add(item)
                                    Case "is"
                                        If LCase(item.EnclosureFileName) = LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                                    Case "is not"
                                        If LCase(item.EnclosureFileName) <> LCase(Rule.FilterCriterion) Then listOfItems.Add(item)
                                End Select
                            End If
                        Next

                End Select

            Case SearchWidget.SRule.FilterTypes.Time
                ' Date rules use FilterDate and the operators "is before", "is" and "is after".
                ' The operators for this type, text and size rules are distinct sets, so a text
                ' operator here matches nothing.
                Select Case LCase(Rule.FilterTypeText)
                    Case "item pub date"
                        For Each item As LocalFeedItem In listOfAllItems
                            Select Case LCase(Rule.FilterOperator)
                                Case "is before"
                                    If item.PubDate < Rule.FilterDate Then listOfItems.Add(item)
                                Case "is"
                                    ' "is" uses an exact = on the two values, not a looser
                                    ' same-day test.
                                    If item.PubDate = Rule.FilterDate Then listOfItems.Add(item)
                                Case "is after"
                                    If item.PubDate > Rule.FilterDate Then listOfItems.Add(item)
                            End Select
                        Next

                    ' The field text must match "date aquired" exactly as written in this case
                    ' label.
                    Case "date aquired"
                        For Each item As LocalFeedItem In listOfAllItems
                            Select Case LCase(Rule.FilterOperator)

                                Case "is before"
                                    If item.DateAquired < Rule.FilterDate Then listOfItems.Add(item)

                                Case "is"
                                    If item.DateAquired = Rule.FilterDate Then listOfItems.Add(item)

                                Case "is after"
                                    If item.DateAquired > Rule.FilterDate Then listOfItems.Add(item)

                            End Select
                        Next
                End Select

            Case SearchWidget.SRule.FilterTypes.Size
                Select Case LCase(Rule.FilterTypeText)

                    Case "file size"
                        ' Like the file name branch, only downloaded enclosures are sized. Other
                        ' items are dropped whichever operator is used.
                        For Each item As LocalFeedItem In listOfAllItems
                            If item.EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.downloaded Then
                                Select Case LCase(Rule.FilterOperator)
                                    Case "is smaller than"
                                        ' FilterFileSize is scaled by 1024 × 1024 before comparing
                                        ' it with EnclosureLength. For example, FilterFileSize 5
                                        ' gives a threshold of 5,242,880. An item whose length
                                        ' equals the threshold matches neither "is smaller than"
                                        ' nor "is larger than".
                                        If item.EnclosureLength < Rule.FilterFileSize * 1048576 Then listOfItems.Add(item)
                                    Case "is larger than"
                                        If item.EnclosureLength > Rule.FilterFileSize * 1048576 Then listOfItems.Add(item)
                                End Select
                            End If
                        Next

                End Select

        End Select

        ' Second stage: the enclosure option is applied on top of whatever the first stage
        ' produced, whatever the filter type was.
        Dim listOfEnclosureItems As New List(Of LocalFeedItem)
        ' This option keeps only the has_enclosure state, which is the downloaded state. Items in
        ' any other state are dropped.
        If Rule.FilterEnclosureOption = SearchWidget.SRule.FilterEnclosureOptions.WithEnclosures Then
            ' Items are kept in first-stage order, and any duplicates from the category branches
            ' are kept too.
            For Each item As LocalFeedItem In listOfItems
                If item.EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.has_enclosure Then listOfEnclosureItems.Add(item)
            Next

        ElseIf Rule.FilterEnclosureOption = SearchWidget.SRule.FilterEnclosureOptions.WithoutEnclosures Then
            For Each item As LocalFeedItem In listOfItems
                ' This is the exact complement of the option above. Every state other than
                ' has_enclosure (downloaded) counts as without an enclosure here.
                If item.EnclosureState <> HFInterfaces.ILocalFeedItem.EnclosureStates.has_enclosure Then listOfEnclosureItems.Add(item)
            Next

        Else

            ' With no enclosure option, the first-stage list itself is returned, so the caller
            ' gets that very instance.
            listOfEnclosureItems = listOfItems

        End If

        ' The result can be empty but is never Nothing, since both lists are created at the start.
        Return listOfEnclosureItems


    End Function

End Class
