' A status control that shows the current session's security state in one of four layouts:
' standard, work order, archives or users. Assigning SecurityPanelMode drives the display. The
' setter picks the matching sub-panel, asks the current user's restriction settings whether
' restrictions are enabled, sets the icon and message, and sizes the control to that sub-panel.
' Load and every Paint reapply the color scheme to the middle panels through PaintForm. The class
' also turns a FolderHeader's permission flags into text or a count, and a link opens the folder
' properties dialog for the main form's current directory.
Option Explicit On 

Imports System.ComponentModel
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Management.Security.Restrictions
Imports FenraNor.DataTrack.Management.CurrentSession
Imports IO = System.IO
Imports FenraNor.ColorScheme

Partial Public Class pnlSecurity

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Properties "

    ''' <summary>
    ''' Initialising this field does not run the property setter, so no sub-panel is arranged until
    ''' SecurityPanelMode is assigned, even to Standard.
    ''' </summary>
    Private xSecurityPanelMode As TheSecurityPanelMode = TheSecurityPanelMode.Standard

    ''' <summary>
    ''' The messages come in restricted and unrestricted pairs for each mode. Work order has only a
    ''' restricted message because that sub-panel is hidden when no restrictions apply.
    ''' </summary>
    Public Const constStandard_Restrictions As String = "Security restrictions have been imposed upon this session."
    Public Const constStandard_NoRestrictions As String = "No security restrictions imposed upon this session."
    Public Const constArchives_Restrictions As String = "You do not have permission to manage archives."
    Public Const constArchives_NoRestrictions As String = "You have full permission to manage archives."
    Public Const constUsers_Restrictions As String = "You do not have permission to manage users."
    Public Const constUsers_NoRestrictions As String = "You have full permission to manage users."
    Public Const constWorkOrder_Restrictions As String = "Restrictions imposed upon this session prevent you from modifying some fields."

#End Region

#Region " Methods "

    Public Property SecurityPanelMode() As TheSecurityPanelMode
        Get
            Return xSecurityPanelMode
        End Get
        Set(ByVal Value As TheSecurityPanelMode)

            ' Always True, so each "Case Is = TestBoolean" branch is the one taken when
            ' restrictions are enabled.
            Dim TestBoolean As Boolean
            TestBoolean = True

            ' The mode is stored before any UI work, so the getter returns the new value even when
            ' there is no current user and nothing on screen changes.
            xSecurityPanelMode = Value
            Select Case Value
                Case TheSecurityPanelMode.Standard
                    ' In standard mode with no current user, the height and visibility of the
                    ' control are left as they were.
                    If modCurrentSession.CurrentUser Is Nothing = False Then
                        Select Case modCurrentSession.CurrentUser.User_SecurityRestrictions.AreRestrictionsEnabled()
                            Case Is = False
                                Me.imgStandard.Image = Me.imgOk.Image
                                Me.lblStatus_Standard.Text = constStandard_NoRestrictions
                                ' The control takes the sub-panel's height so that only that
                                ' layout fits. SendToBack moves the sub-panel to the back of its
                                ' siblings' z-order.
                                Me.Height = Me.pnlStandard.Height
                                Me.pnlStandard.Visible = True
                                Me.pnlStandard.SendToBack()
                            Case Is = TestBoolean
                                Me.imgStandard.Image = Me.imgSecurity.Image
                                Me.lblStatus_Standard.Text = constStandard_Restrictions
                                Me.Height = Me.pnlStandard.Height
                                Me.pnlStandard.Visible = True
                                Me.pnlStandard.SendToBack()

                        End Select
                    End If
                Case TheSecurityPanelMode.WorkOrder
                    ' Layout is applied before the user check. If there is no current user, the
                    ' sub-panel stays visible with its existing text. If the user is unrestricted,
                    ' it is hidden again, but the height already set is kept.
                    Me.Height = Me.pnlWorkOrder.Height
                    Me.pnlWorkOrder.Visible = True
                    Me.pnlWorkOrder.SendToBack()
                    If modCurrentSession.CurrentUser Is Nothing = False Then
                        Select Case modCurrentSession.CurrentUser.User_SecurityRestrictions.AreRestrictionsEnabled()
                            Case Is = False
                                Me.pnlWorkOrder.Visible = False
                            Case Is = TestBoolean
                                Me.imgWarning2.Image = Me.imgSecurity.Image
                                Me.lblStatus_WorkOrder.Text = constWorkOrder_Restrictions
                                Me.pnlWorkOrder.Visible = True
                        End Select
                    End If
                Case TheSecurityPanelMode.Archives
                    ' For archives and users, only the icon and text depend on the user. The
                    ' height and visibility below are applied whether or not a user is logged in.
                    If modCurrentSession.CurrentUser Is Nothing = False Then
                        Select Case modCurrentSession.CurrentUser.User_SecurityRestrictions.AreRestrictionsEnabled()
                            Case Is = False
                                Me.imgWarning3.Image = Me.imgOk.Image
                                Me.lblStatus_Archive.Text = constArchives_NoRestrictions
                            Case Is = TestBoolean
                                Me.imgWarning3.Image = Me.imgSecurity.Image
                                Me.lblStatus_Archive.Text = constArchives_Restrictions
                        End Select
                    End If
                    Me.Height = Me.pnlArchives.Height
                    Me.pnlArchives.Visible = True
                    Me.pnlArchives.SendToBack()
                Case TheSecurityPanelMode.Users
                    If modCurrentSession.CurrentUser Is Nothing = False Then
                        Select Case modCurrentSession.CurrentUser.User_SecurityRestrictions.AreRestrictionsEnabled()
                            Case Is = False
                                Me.imgWarning4.Image = Me.imgOk.Image
                                Me.lblStatus_Users.Text = constUsers_NoRestrictions
                            Case Is = TestBoolean
                                Me.imgWarning4.Image = Me.imgSecurity.Image
                                Me.lblStatus_Users.Text = constUsers_Restrictions
                        End Select
                    End If
                    Me.Height = Me.pnlUsers.Height
                    Me.pnlUsers.Visible = True
                    Me.pnlUsers.SendToBack()
            End Select

        End Set
    End Property

    Private Sub pnlWarning_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub lblFolderSecurityProperties2_LinkClicked(ByVal Sender As Object) Handles lblFolderSecurityProperties2.LinkClicked
        ' The wait cursor covers construction of the properties form. ShowDialog blocks until the
        ' dialog closes, and a form shown modally is not disposed on close, hence the explicit
        ' Dispose before the cursor is restored.
        Cursor.Current = Cursors.WaitCursor
        Dim ThePropertiesForm As New frmFolderProperties(modForms.frmMain.CurrentDirectory)
        ThePropertiesForm.ShowDialog()
        ThePropertiesForm.Dispose()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub DataTrackPanel4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DataTrackPanel4.Paint

    End Sub

    Private Sub chkRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Flips the Checked state of whichever control raised the event. The sender must be a
        ' CheckBox or CType throws an InvalidCastException.
        CType(sender, System.Windows.Forms.CheckBox).Checked = Not CType(sender, System.Windows.Forms.CheckBox).Checked
    End Sub

    Private Sub chkWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CType(sender, System.Windows.Forms.CheckBox).Checked = Not CType(sender, System.Windows.Forms.CheckBox).Checked
    End Sub

    Private Sub chkDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CType(sender, System.Windows.Forms.CheckBox).Checked = Not CType(sender, System.Windows.Forms.CheckBox).Checked
    End Sub
    Private Sub chkModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CType(sender, System.Windows.Forms.CheckBox).Checked = Not CType(sender, System.Windows.Forms.CheckBox).Checked
    End Sub


    ''' <summary>
    ''' With no As clause the result is typed Object, but every branch returns a String. Flags are
    ''' collected in the fixed order Delete, Modify, Read, List, Write, and at most five can be set,
    ''' so every count has a branch. For example, Delete, Read and Write give "Delete, Read, and
    ''' Write Permission Granted", while Read and Write alone give "Read and Write Permission
    ''' Granted".
    ''' </summary>
    Public Function GeneratePermissionString(ByVal FolderHeader As FolderHeader)
        Dim TheArrayList As New ArrayList
        With FolderHeader
            If .Folder_Delete = True Then
                TheArrayList.Add("Delete")
            End If
            If .Folder_Modify = True Then
                TheArrayList.Add("Modify")
            End If
            If .Folder_Read = True Then
                TheArrayList.Add("Read")
            End If
            If .Folder_ListContents = True Then
                TheArrayList.Add("List")
            End If
            If .Folder_Write = True Then
                TheArrayList.Add("Write")
            End If
        End With

        Select Case TheArrayList.Count
            Case Is = 5
                Return TheArrayList.Item(0) & ", " & TheArrayList.Item(1) & ", " & TheArrayList.Item(2) & ", " & TheArrayList.Item(3) & ", and " & TheArrayList.Item(4) & " Permission Granted"
            Case Is = 4
                Return TheArrayList.Item(0) & ", " & TheArrayList.Item(1) & ", " & TheArrayList.Item(2) & ", and " & TheArrayList.Item(3) & " Permission Granted"
            Case Is = 3
                Return TheArrayList.Item(0) & ", " & TheArrayList.Item(1) & ", and " & TheArrayList.Item(2) & " Permission Granted"
            Case Is = 2
                Return TheArrayList.Item(0) & " and " & TheArrayList.Item(1) & " Permission Granted"
            Case Is = 1
                Return TheArrayList.Item(0) & " Permission Granted"
            Case Is = 0
                Return "No Permissions Granted"
        End Select

    End Function

    ''' <summary>
    ''' Counts only Read, Write, Modify and Delete; ListContents is ignored. A folder with only
    ''' ListContents set therefore counts 0 here, while GeneratePermissionString reports "List
    ''' Permission Granted".
    ''' </summary>
    Public Function GetPermissionStringCount(ByVal Folderheader As FolderHeader) As Integer
        Dim TheArrayList As New ArrayList
        With Folderheader
            If .Folder_Read = True Then
                TheArrayList.Add("Read")
            End If
            If .Folder_Write = True Then
                TheArrayList.Add("Write")
            End If
            If .Folder_Modify = True Then
                TheArrayList.Add("Modify")
            End If
            If .Folder_Delete = True Then
                TheArrayList.Add("Delete")
            End If
        End With
        Return TheArrayList.Count
    End Function


    Public Sub PaintForm()
        ' Color_MiddlePanel comes from the imported ColorScheme module, so a change there shows on
        ' the next call.
        Me.pnlMid1.BackColor = Color_MiddlePanel
        Me.pnlMid2.BackColor = Color_MiddlePanel
        Me.pnlMid3.BackColor = Color_MiddlePanel
        Me.pnlMid4.BackColor = Color_MiddlePanel
    End Sub

#End Region

    Private Sub pnlSecurity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Applies the scheme once at load, before the first paint.
        Me.PaintForm()
    End Sub

    Private Sub pnlSecurity_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Runs on every repaint, so a scheme change made elsewhere appears the next time the
        ' control paints.
        Me.PaintForm()
    End Sub

    Private Sub CtrlLinkLabel4_LinkClicked(ByVal Sender As Object) Handles CtrlLinkLabel4.LinkClicked

    End Sub

    Private Sub pnlStandard_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlStandard.Paint

    End Sub
End Class
