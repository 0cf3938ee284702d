' The choices that PortSelectionPanel and UpgradePromptPanel hand back. 0 stays the default until
' a link is clicked.
Partial Class PortSelectionPanel
    Public Enum PortSelection
        NoThreads
        PortOnly
        PortPreviews
        PortAll
    End Enum
End Class

Partial Class UpgradePromptPanel
    Public Enum UpgradeChoice
        Standard = 1
        Pro
    End Enum
End Class
