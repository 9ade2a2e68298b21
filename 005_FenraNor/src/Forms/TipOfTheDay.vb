Imports FenraNor.DataTrack.Settings

''' <summary>
''' The shared Tip of the Day window (004) as the client opens it: handed the client's tips
''' (modForms.AssemblyTips), the tip to start at (TipID) and the EnableTips setting; on closing
''' they go back into the settings and the window is let go, so the Help menu opens a new one.
''' </summary>
Friend Module TipOfTheDay
    Public Function NewTipOfTheDay() As frmTipOfTheDay
        Dim Tip As New frmTipOfTheDay
        Tip.Tips = DataTrack.Forms.modForms.AssemblyTips
        Tip.TipID = ModSettings.TipID
        Tip.ShowAtStartup = ModSettings.EnableTips
        AddHandler Tip.Closed, AddressOf TipOfTheDay_Closed
        Return Tip
    End Function

    Private Sub TipOfTheDay_Closed(ByVal sender As Object, ByVal e As EventArgs)
        Dim Tip As frmTipOfTheDay = CType(sender, frmTipOfTheDay)
        ModSettings.TipID = Tip.TipID
        ModSettings.EnableTips = Tip.ShowAtStartup
        If DataTrack.Forms.modForms.frmTipOfTheDay Is Tip Then DataTrack.Forms.modForms.frmTipOfTheDay = Nothing
    End Sub
End Module
