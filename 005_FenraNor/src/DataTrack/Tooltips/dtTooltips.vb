' Supplies the fixed title and body text for a tab page's tooltip as module-level string
' constants.
Namespace DataTrack.Tooltips
    Friend Module dtTooltips

#Region " Constants "

#Region "            TabPage Tooltip              "

        Public Const Tooltip_TabpageTitle = "Switch Between Tabs"
        Public Const Tooltip_TabpageText = "To switch back to the folder listing, click this tab."

#End Region

#End Region

    End Module
End Namespace
