''' <summary>
''' Two modes, numbered by order: Comments is 0, Items is 1.
''' </summary>
Public Enum TheWorkOrderInformationMode
    [Comments]
    [Items]
End Enum
