''' <summary>
''' List-view modes; None is fixed at 5, so Search is 6 and no member has 4.
''' </summary>
Public Enum TheListViewCollectionMode
    Management_Users
    Management_WorkOrders
    Management_Archive
    Management_RecycleBin
    Management_None = 5
    Management_Search
End Enum
