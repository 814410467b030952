Option Strict Off
Option Explicit On

Namespace dsHappyFishTableAdapters

    ' The TableAdapters the program and the device plug-ins use, one for each table they fill
    ' or save (HFDataSetConfiguration holds one of each). itemsynchronizationsTableAdapter is
    ' the generated one in its own file.

    Public Class applicationSettingsTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.applicationSettingsDataTable)
    End Class

    Public Class devicesTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.devicesDataTable)
    End Class

    Public Class feedCategoriesTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.feedCategoriesDataTable)
    End Class

    Public Class feedGroupMembershipTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.feedGroupMembershipDataTable)
    End Class

    Public Class feedGroupsTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.feedGroupsDataTable)
    End Class

    Public Class feedsTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.feedsDataTable)
    End Class

    Public Class feedSynchronizationsTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.feedSynchronizationsDataTable)
    End Class

    Public Class itemCategoriesTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.itemCategoriesDataTable)
    End Class

    Public Class itemsTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.itemsDataTable)
    End Class

    Public Class searchesTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.searchesDataTable)
    End Class

    Public Class searchRulesTableAdapter
        Inherits HFTableAdapter(Of dsHappyFish.searchRulesDataTable)
    End Class

    ' The four query tables are only filled. In feedGroupMembership, feedid holds a searchID
    ' where issearch is true.

    '''<summary>Feeds that belong to a group: the group's id, the feed's id and title.</summary>
    Public Class feedGroupMembersTableAdapter
        Inherits HFQueryTableAdapter(Of dsHappyFish.feedGroupMembersDataTable)

        Public Sub New()
            MyBase.New("SELECT m.[feedgroupid], m.[feedid], f.[title] FROM [feedGroupMembership] m INNER JOIN [feeds] f ON f.[feedid] = m.[feedid] WHERE ifnull(m.[issearch], 0) = 0")
        End Sub
    End Class

    '''<summary>Saved searches that belong to a group: the group's id, the search's id and title.</summary>
    Public Class feedGroupSearchMembersTableAdapter
        Inherits HFQueryTableAdapter(Of dsHappyFish.feedGroupSearchMembersDataTable)

        Public Sub New()
            MyBase.New("SELECT m.[feedgroupid], m.[feedid] AS [searchid], s.[searchTitle] AS [title] FROM [feedGroupMembership] m INNER JOIN [searches] s ON s.[searchID] = m.[feedid] WHERE m.[issearch] = 1")
        End Sub
    End Class

    '''<summary>Feeds that belong to no group.</summary>
    Public Class ungroupedFeedsTableAdapter
        Inherits HFQueryTableAdapter(Of dsHappyFish.ungroupedFeedsDataTable)

        Public Sub New()
            MyBase.New("SELECT [feedid], [title] FROM [feeds] WHERE [feedid] NOT IN (SELECT [feedid] FROM [feedGroupMembership] WHERE ifnull([issearch], 0) = 0 AND [feedid] IS NOT NULL)")
        End Sub
    End Class

    '''<summary>Saved searches that belong to no group.</summary>
    Public Class ungroupedSearchesTableAdapter
        Inherits HFQueryTableAdapter(Of dsHappyFish.ungroupedSearchesDataTable)

        Public Sub New()
            MyBase.New("SELECT [searchID], [searchTitle] FROM [searches] WHERE [searchID] NOT IN (SELECT [feedid] FROM [feedGroupMembership] WHERE [issearch] = 1 AND [feedid] IS NOT NULL)")
        End Sub
    End Class

End Namespace
