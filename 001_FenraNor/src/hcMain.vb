Module hcMain

    <STAThread()> _
    Sub Main()
        ' Registered before Run, so UI-thread exceptions reach the handler, which logs and reports
        ' them.
        AddHandler Application.ThreadException, AddressOf OnErrorOccurred
        Application.Run(New frmMain)
    End Sub

    Sub OnErrorOccurred(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        System.Diagnostics.Trace.WriteLine(e.Exception.ToString())
        System.Windows.Forms.MessageBox.Show(e.Exception.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
    End Sub

End Module
