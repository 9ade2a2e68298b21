Imports System.Web

''' <summary>
''' Shares state across the web pages: one service instance and the server properties held
''' application-wide in module fields, and the current user stored per ASP.NET session under the
''' "CurrentUser" key.
''' </summary>
Module dtMain

    Friend CurrentService As New DataTrack.Components.Services.ServerComponentService
    Friend CurrentServerProperties As DataTrack.Components.ServerProperties

    Public Property CurrentUser() As DataTrack.Components.User
        Get
            Return HttpContext.Current.Session("CurrentUser")
        End Get
        Set(ByVal Value As DataTrack.Components.User)
            HttpContext.Current.Session("CurrentUser") = Value
        End Set
    End Property

End Module
