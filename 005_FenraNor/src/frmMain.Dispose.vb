' Releases the form's designer component container on explicit disposal, then hands disposal on to
' the base Form.
Imports System.IO.Path
Imports System.Resources
Imports System.Web.Services.Protocols
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are freed only when disposing is True.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the Form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

#End Region
#Region "Schedule events"


#End Region
End Class
