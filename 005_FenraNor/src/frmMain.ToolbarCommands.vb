#Region " Imports "

Imports FenraNor.ToolkitPro
Imports FenraNor.Toolkit
Imports FenraNor.Toolkit.Utilities
Imports FenraNor.Toolkit.UIObjects
Imports FenraNor.Toolkit.Network
Imports FenraNor.Toolkit.Preloader
Imports FenraNor.Toolkit.AddressBar
Imports FenraNor.Components.Toolbar
Imports FenraNor.Components.Statusbar
Imports FenraNor.Components.Navigator
Imports FenraNor.Components.Preloader
Imports FenraNor.Components.StripPager
Imports FenraNor.Components.AddressBands
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Security.Principal
Imports System.Web.HttpUtility

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Toolbar Commands "

#Region " File "


#End Region

#Region " Edit "


#End Region

#Region " View "


#End Region

#Region " Refresh "


#End Region

#Region " Go "


#End Region

#End Region

End Class
