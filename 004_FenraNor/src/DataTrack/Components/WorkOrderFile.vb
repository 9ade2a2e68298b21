Imports System.Collections
Imports System.IO
Imports System.xml

#Region "ShadowCopy File"
Namespace DataTrack.Components
  ''' <summary>
  ''' Holds a complete WorkOrder snapshot together with its own ID, the work order's ID, a date and
  ''' a user.
  ''' </summary>
  <Serializable(), System.Xml.Serialization.XmlInclude(GetType(WorkOrder))> _
  Public Class ShadowCopy
    Public ShadowCopy_ID As Integer
    Public ShadowCopy_WoID As Integer
    Public ShadowCopy_Date As Date
    Public ShadowCopy_User As String
    Public ShadowCopy_WorkOrder As WorkOrder
  End Class

  ''' <summary>
  ''' Collects ShadowCopy objects for one work order in an untyped list. XmlInclude lets
  ''' XmlSerializer write and read them.
  ''' </summary>
  <Serializable(), System.Xml.Serialization.XmlInclude(GetType(ShadowCopy))> _
  Public Class ShadowCopyGroup
    Public ShadowCopyGroup_WorkOrderID As Integer
    Public ShadowCopyGroup_WorkOrders As New ArrayList
  End Class
End Namespace
#End Region
