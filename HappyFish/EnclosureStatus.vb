''' <summary>
''' Which items a quick search takes in; stored as My.Settings.quickSearchEnclosures (0, 1, 2).
''' </summary>
Public Enum EnclosureStatus
    WithoutEnclosures = 0
    WithEnclosures = 1
    WithOrWithoutEnclosures = 2
End Enum
