Option Strict On

Imports System.Collections

Namespace DataTrack.Components

#Region "WorkOrderItem"
  ''' <summary>
  ''' All six fields default to empty strings, so GenerateCriteriaString on a new item returns five
  ''' spaces.
  ''' </summary>
  <Serializable()> _
  Public Class WorkOrderItem
    Public Item_Time1 As String = ""
    Public Item_Time2 As String = ""
    Public Item_Technician As String = ""
    Public Item_Date As String = ""
    Public Item_Task As String = ""
    Public Item_Details As String = ""

    ''' <summary>
    ''' Joins all six fields, in declaration order, with single spaces to form the search text.
    ''' </summary>
    Public Function GenerateCriteriaString() As String
      Return Item_Time1 & " " & Item_Time2 & " " & Item_Technician & " " & Item_Date & " " & Item_Task & " " & Item_Details
    End Function
  End Class
#End Region

  ''' <summary>
  ''' Contain work order properties
  ''' </summary>
  <Serializable()> _
  Public Class WoProperties
    Public Wo_DateCreated As Date
    ''' <summary>
    ''' Untyped list; its element type is not fixed here.
    ''' </summary>
    Public Wo_ModificationHistory As New ArrayList
    Public Wo_Summary As String
    Public Wo_Description As String
    Public Wo_Size As String
    Public Wo_Location As String
    ''' <summary>
    ''' Shadow copying is on by default, and Wo_Deleted starts False.
    ''' </summary>
    Public Wo_EnableShadowCopy As Boolean = True
    Public Wo_DateDeleted As Date
    Public Wo_Deleted As Boolean = False
    Public Wo_OriginalPath As String
    Public Wo_DateModified As Date
  End Class


End Namespace
