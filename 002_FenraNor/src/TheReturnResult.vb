''' <summary>
''' Lists three outcomes: act on the folder only, act on the folder and its subfolders, or cancel.
''' </summary>
Public Enum TheReturnResult
    FolderOnly
    FolderAndSubfolders
    Cancel
End Enum 'TheReturnResult
