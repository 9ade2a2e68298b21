' Modal dialog that asks whether a change should apply to one folder or to it and all its
' subfolders, and reports the choice through ReturnResult for the caller to read once it closes.
' OK maps the checkbox to FolderOnly or FolderAndSubfolders; any other way of closing keeps the
' default.
Partial Public Class frmApplyChanges
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetFormLocation(Me)
    End Sub

#Region " Properties "
    ''' <summary>
    ''' Starts as Cancel, so closing with the Cancel button or the window frame reports Cancel.
    ''' </summary>
    Private xReturnResult As TheReturnResult = TheReturnResult.Cancel
    Public Property ReturnResult() As TheReturnResult
        Get
            Return xReturnResult
        End Get
        Set(ByVal Value As TheReturnResult)
            xReturnResult = Value
        End Set
    End Property
#End Region

#Region "  Events "

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Select Case chkFolderAndSubfolders.Checked

            Case False
                ReturnResult = TheReturnResult.FolderOnly

            Case True
                ReturnResult = TheReturnResult.FolderAndSubfolders

        End Select
        Me.Close()
    End Sub

    Private Sub frmApplyChanges_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region

End Class
