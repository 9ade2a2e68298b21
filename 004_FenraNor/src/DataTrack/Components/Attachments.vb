Namespace DataTrack.Components

  <Serializable()> _
  Public Class Bug
    Public Bug_ID As Integer
    Public Bug_BetaTester As String
    Public Bug_Summary As String
    Public Bug_Product As String
    Public Bug_Platform As String
    Public Bug_ProblemType As String
    Public Bug_Description As String
    Public Bug_Status As String
    Public Bug_DateTime As Date

  End Class


  <Serializable()> _
  Public Class Notification
    ''' <summary>
    ''' Each new notification starts as the Standard type.
    ''' </summary>
    Public Notification_Type As TheNotificationType = TheNotificationType.Standard
    Public Notification_Title As String
    Public Notification_Description As String
    Public Notification_Parameters As String
    ''' <summary>
    ''' CType(Nothing, Date) yields Date.MinValue, the same value an unset Date field already holds,
    ''' so this initializer changes nothing at runtime.
    ''' </summary>
    Public Notification_ExpirationDate As Date = CType(Nothing, Date)
  End Class


End Namespace
