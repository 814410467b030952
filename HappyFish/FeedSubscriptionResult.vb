''' <summary>
''' Holds the fixed outcome of a feed subscription: the constructor sets the SubscriptionResults
''' value and the feed ID, and read-only properties expose them. Success is split by whether the
''' feed has episodes, SuccessDoDownload when it has some and SuccessSkipDownload when it has none.
''' </summary>
Public Class FeedSubscriptionResult
    Public ReadOnly Property Result() As SubscriptionResults
        Get
            Return _result
        End Get
    End Property
    Private _result As SubscriptionResults

    Public ReadOnly Property NewlyAddedFeedID() As Integer
        Get
            Return _newlyAddedFeedID
        End Get
    End Property
    Private _newlyAddedFeedID As Integer

    Enum SubscriptionResults
        SuccessSkipDownload  'No episodes
        SuccessDoDownload  'Has episodes
        Failure
        Canceled
    End Enum

    Sub New(ByVal ResultOfSubscription As SubscriptionResults, ByVal NewFeedID As Integer)
        Me._result = ResultOfSubscription
        Me._newlyAddedFeedID = NewFeedID
    End Sub
End Class
