''' <summary>
''' Security panel modes, numbered 0 to 3 in declaration order.
''' </summary>
Public Enum TheSecurityPanelMode
    Standard
    [WorkOrder]
    Archives
    Users
End Enum
