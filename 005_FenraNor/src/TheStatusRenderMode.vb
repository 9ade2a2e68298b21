''' <summary>
''' Status modes; Error needs brackets because it is a Visual Basic keyword.
''' </summary>
Public Enum TheStatusRenderMode
    Progress
    [Error]
    None
    Search
End Enum
