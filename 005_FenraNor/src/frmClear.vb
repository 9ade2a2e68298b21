' Lets the user choose which stored histories to wipe: department history, host history and recent
' menu items. Pressing Clear empties only the checked ones. Closing the form by either button
' rebuilds the main form's send-to menu and recent work orders menu from the current data.
Option Strict On
Option Explicit On

Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Management.RecentItems
Imports FenraNor.DataTrack.Settings

Public Class frmClear

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmClear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetIcon(Me)
        SetFormLocation(Me)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each box is handled on its own, so with none checked this only closes the form.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If chkClearDepartment.Checked = True Then
            DepartmentHistory.Clear()
        End If

        If chkClearHosts.Checked = True Then
            HostHistory.Clear()
        End If

        If chkClearRecentItems.Checked = True Then
            RecentMenuItems.Clear()
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler runs after Cancel as well as Clear, so the main menus are rebuilt even when
    ''' nothing was cleared.
    ''' </summary>
    Private Sub frmClear_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        modForms.frmMain.RenderSendToMenu()
        RecentItems_Populate(modForms.frmMain.mnuRecentWorkOrders)
    End Sub

End Class
