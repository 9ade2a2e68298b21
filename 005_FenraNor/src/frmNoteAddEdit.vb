' Shows a dialog for adding or editing a note held as one pipe-delimited string,
' "Summary|Date|EncodedNotes". A caller can set ReturnNote to fill the fields, show the form, and
' read ReturnNote back after OK. btnOK_Click rebuilds that string from the fields.
Imports FenraNor.ColorScheme

Public Class frmNoteAddEdit
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetFormLocation(Me)

    End Sub

#End Region

    ''' <summary>
    ''' Holds the pipe-delimited note, whether set through ReturnNote or built by btnOK_Click.
    ''' </summary>
    Private xReturnNote As String
    Public Sub PaintForm()
        ' Background...
        Me.BackColor = Color_BackColor
        Me.lblheader.ForeColor = Color.White

        pnlHeader.BackColor = Color_MainColor

        pnlSep.BackColor = Color_MainColor
        pnlSide.BackColor = Color_SubColor
        pnlSep.BackColor = Color_SubColor

        CtrlVerticalSeparator1.BackColor = Color_SubColor
    End Sub

    Public Property ReturnNote() As String
        Get
            Return xReturnNote
        End Get
        Set(ByVal Value As String)
            xReturnNote = Value
            ' Break note up here if necessary...
            If Value.Length > 0 Then
                Dim aNote() As String = Value.Split(Char.Parse("|"))
                Select Case aNote.Length
                    Case 3
                        ' Summary | Date | Note...
                        Me.txtSummary.Text = aNote(0)
                        ' A date part that txtDate rejects is ignored, and the control keeps its
                        ' earlier value.
                        Try
                            Me.txtDate.Value = aNote(1)
                        Catch ex As Exception
                            ' nothing...
                        End Try
                        ' Notes are written through EncodeString in btnOK_Click, so they are
                        ' decoded here to get the text back.
                        Me.txtNotes.Text = DecodeString(aNote(2))
                    Case 2
                        ' Summary | Date...
                        Me.txtSummary.Text = aNote(0)
                        Try
                            Me.txtDate.Value = aNote(1)
                        Catch ex As Exception
                            ' nothing...
                        End Try
                    Case 1
                        ' Summary...
                        Me.txtSummary.Text = aNote(0)
                End Select
            End If
        End Set
    End Property


    Private Sub frmNoteAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        Me.txtSummary.Select()
    End Sub

    Private Sub frmNoteAddEdit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Colors are reapplied on every Paint as well as on Load.
        PaintForm()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub txtSummary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSummary.TextChanged
        ' OK is enabled only while the summary has text other than whitespace.
        If Me.txtSummary.Text.Trim.Length > 0 Then
            Me.btnOK.Enabled = True
        Else
            Me.btnOK.Enabled = False
        End If
    End Sub

    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        If Me.txtSummary.Text.Trim.Length > 0 Then
            Me.btnOK.Enabled = True
        Else
            Me.btnOK.Enabled = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.btnOK.Enabled Then
            If Me.txtSummary.Text.Trim.Length > 0 Then
                ' Pipes become "/" so the saved string splits back into exactly three parts. For
                ' example, a summary of "a|b" is saved as "a/b".
                Dim xSum As String = Me.txtSummary.Text.Replace("|", "/")
                Dim xNotes As String = Me.txtNotes.Text.Replace("|", "/")
                Me.xReturnNote = xSum & "|" & Me.txtDate.Value & "|" & EncodeString(xNotes)
                ' Setting DialogResult closes the form when it is shown modally.
                Me.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

End Class
