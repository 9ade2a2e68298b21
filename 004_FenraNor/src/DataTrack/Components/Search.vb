Namespace DataTrack.Components
  ''' <summary>
  ''' The defaults describe a broad search: work orders under "\Work Orders" including subfolders,
  ''' across all user types, with the hours, charge, date and advanced options switched off.
  ''' </summary>
  <Serializable()> _
  Public Class Search
    Public Search_Date As String
    Public Search_Criteria As String
    Public Search_WorkOrderStatus As TheWorkOrderStatus
    Public Search_WorkOrderApproved As String
    Public Search_WorkOrderPriority As TheWorkOrderPriority
    ''' <summary>
    ''' Hours and charge criteria are kept as text rather than numbers.
    ''' </summary>
    Public Search_WorkOrderHours As String
    Public Search_WorkOrderCharge As String
    Public Search_DateSearch As TheDateSearch = TheDateSearch.DontRemember
    Public Search_DateSearchType As TheDateSearchType = TheDateSearchType.DateModified
    Public Search_Folder As String = "\Work Orders"
    Public Search_SubFolders As Boolean = True
    Public Search_DoHoursSearch As Boolean = False
    Public Search_DoChargeSearch As Boolean = False
    Public Search_DoDateSearch As Boolean = False
    Public Search_DoAdvancedSearch As Boolean = False
    Public Search_UserSearchType As TheUserType = TheUserType.AllUsers
    Public Search_Mode As TheSearchMode = TheSearchMode.WorkOrders
  End Class
End Namespace
