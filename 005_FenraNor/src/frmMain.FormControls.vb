Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports System.Runtime.Serialization.Formatters.Binary

Imports System.Environment
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Net.Mail

Imports Microsoft.Win32

Imports FenraNor.ToolboxItems

Partial Public Class frmMain 
    Inherits Form

#Region " Form Controls "

#End Region

End Class
