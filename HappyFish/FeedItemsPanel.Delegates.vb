' Declares three delegate signatures for the docked feed-items panel; each takes a sender, then
' either a ShowFeedDetails flag or an item's lfiID.
Imports HappyFish.FeedItemsPanel

Partial Public Class FeedItemsPanel
	Inherits WeifenLuo.WinFormsUI.DockContent

#Region " Delegates "

	Public Delegate Sub RefreshDisplayedItemsDelegate(ByVal sender As Object, ByVal ShowFeedDetails As Boolean)
	Public Delegate Sub RefreshItemAfterMirroredDeleteDelegate(ByVal sender As Object, ByVal lfiID As Integer)
	Public Delegate Sub RefreshItemEnclosureStateDelegate(ByVal sender As Object, ByVal lfiID As Integer)

#End Region

End Class
