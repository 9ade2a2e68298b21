Partial Class pnlMain
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents pnlMidWorkOrderTasks As System.Windows.Forms.Panel
    Friend WithEvents lblViewItemizedTaskList As FenraNor.ctrlLinkLabel
    Friend WithEvents lblViewJobResolution As FenraNor.ctrlLinkLabel
    Friend WithEvents CtrlPanelHeader6 As FenraNor.ctrlPanelHeader
    Friend WithEvents DataTrackPanel6 As FenraNor.DataTrackPanel
    Friend WithEvents lblViewUserJobHistory As FenraNor.ctrlLinkLabel
    Friend WithEvents lblViewUserNotes As FenraNor.ctrlLinkLabel
    Friend WithEvents CtrlSeparator3 As FenraNor.ctrlSeparator
    Friend WithEvents lblClear As FenraNor.DataTrackLinkLabel
    Friend WithEvents pnlPrint4 As FenraNor.ctrlLinkLabel
    Friend WithEvents lblPrint3 As FenraNor.ctrlLinkLabel
    Friend WithEvents lblPrint2 As FenraNor.ctrlLinkLabel
    Friend WithEvents lblPrint1 As FenraNor.ctrlLinkLabel
    Friend WithEvents txtDepartment As System.Windows.Forms.TextBox
    Friend WithEvents pnlWarning As FenraNor.pnlSecurity
    Friend WithEvents lblDirectoryDescription As System.Windows.Forms.Label
    Friend WithEvents pnlSearchLink As System.Windows.Forms.Panel
    Friend WithEvents pnlFolderBrowse As FenraNor.ctrlSearchPanel
    Friend WithEvents ctrlSearch As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlSearchPanel As FenraNor.pnlSearch
    Friend WithEvents pnlMidSearch As System.Windows.Forms.Panel
    Friend WithEvents lblJobHistoryDetails As System.Windows.Forms.Label
    Friend WithEvents ctrlJobHistoryDetails As FenraNor.ctrlPanelHeader
    Friend WithEvents lblJobHistoryCharge As System.Windows.Forms.Label
    Friend WithEvents lblJobHistoryHours As System.Windows.Forms.Label
    Friend WithEvents pnlJobHistoryDetails As FenraNor.DataTrackPanel
    Friend WithEvents pnlMidDetails2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CtrlSeparator7 As FenraNor.ctrlSeparator
    Friend WithEvents CtrlSeparator2 As FenraNor.ctrlSeparator
    Friend WithEvents lblUserRestrictions As FenraNor.ctrlLinkLabel
    Friend WithEvents chkUserRequester As System.Windows.Forms.RadioButton
    Friend WithEvents chkUserAdministrator As System.Windows.Forms.RadioButton
    Friend WithEvents chkUserTechnician As System.Windows.Forms.RadioButton
    Friend WithEvents pnlManagement_UserInformation As System.Windows.Forms.Panel
    Friend WithEvents pnlMidPermissionsRestrictions As System.Windows.Forms.Panel
    Friend WithEvents pnlMidUserInformation As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtrlPanelHeader3 As FenraNor.ctrlPanelHeader
End Class
