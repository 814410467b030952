' Stand-in for WeifenLuo.WinFormsUI (the DockPanel 1.x docking library): its DockState and
' DocumentStyles enums. The numbers are the ones HappyFish keeps in its Integer settings
' (feedPanelDockState 8 = DockLeft, feedItemPanelDockState 6 = Document).
Namespace WeifenLuo.WinFormsUI

    ''' <summary>
    ''' Where a DockContent is shown in its DockPanel.
    ''' </summary>
    Public Enum DockState
        Unknown = 0
        Float = 1
        DockTopAutoHide = 2
        DockLeftAutoHide = 3
        DockBottomAutoHide = 4
        DockRightAutoHide = 5
        Document = 6
        DockTop = 7
        DockLeft = 8
        DockBottom = 9
        DockRight = 10
    End Enum

    ''' <summary>
    ''' How documents are shown. DockingWindow: as tabs in the DockPanel. DockingMdi: the caller
    ''' makes them MDI children of its form itself.
    ''' </summary>
    Public Enum DocumentStyles
        DockingMdi = 0
        DockingWindow = 1
    End Enum

End Namespace
