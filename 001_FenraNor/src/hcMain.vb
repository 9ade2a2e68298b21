Module hcMain

    <STAThread()> _
    Sub Main()
        ' Registered before Run, so UI-thread exceptions reach the empty handler and are silently
        ' dropped.
        AddHandler Application.ThreadException, AddressOf OnErrorOccurred
        Application.Run(New frmMain)
    End Sub

    Sub OnErrorOccurred(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)

    End Sub

End Module
