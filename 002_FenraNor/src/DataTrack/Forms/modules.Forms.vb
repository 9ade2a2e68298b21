' Shared form references: frmSplash is created up front, the others stay Nothing until assigned.
Namespace DataTrack.Forms
Module modForms
    Friend frmMain As frmMain
    Friend frmSplash As New frmSplash
    Friend frmGenerating As frmGenerating
End Module
End Namespace
