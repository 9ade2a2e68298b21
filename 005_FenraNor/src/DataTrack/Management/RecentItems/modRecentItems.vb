' Keeps a most-recently-used list of work-order favorites in ModSettings.RecentMenuItems, with the
' newest at the end, and renders it as a numbered menu whose entries reopen the work order.
' RecentItems_Add keeps one entry per work-order ID and trims the oldest entry once the list
' exceeds RecentEntries. Both adding and populating do nothing useful while EnableRecentMenuItems
' is off.
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.Components.Toolbar
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Settings

Namespace DataTrack.Management.RecentItems
Module ModRecentItems

    ''' <summary>
    ''' Appends first, then drops an older entry with the same ID. The loop stops at Count - 2, so
    ''' it never sees the new entry. For example, [5,7,9] plus 7 becomes [5,7,9,7] and then [5,9,7].
    ''' If the list then holds RecentEntries + 1 items, the oldest (index 0) is dropped.
    ''' </summary>
    Sub RecentItems_Add(ByVal Favorite As WorkOrderFavorite)
        If ModSettings.EnableRecentMenuItems = False Then Exit Sub
        ModSettings.RecentMenuItems.Add(Favorite)

        Dim I As Integer
        For I = 0 To ModSettings.RecentMenuItems.Count - 2
            Dim RecentFavorite As WorkOrderFavorite = CType(ModSettings.RecentMenuItems(I), WorkOrderFavorite)
            If RecentFavorite.WorkOrderID = Favorite.WorkOrderID Then
                ModSettings.RecentMenuItems.RemoveAt(I)
                Exit For
            End If
        Next

        If ModSettings.RecentMenuItems.Count = ModSettings.RecentEntries + 1 Then
            ModSettings.RecentMenuItems.RemoveAt(0)
        End If

    End Sub

    Sub RecentItems_Clear()
        ModSettings.RecentMenuItems.Clear()
    End Sub

    Sub RecentItems_Populate(ByVal Menu As DraderelBarItem)
        Menu.Items.Clear()
        If ModSettings.EnableRecentMenuItems = False Then
            Menu.Enabled = False
            Exit Sub
        End If
        If ModSettings.RecentMenuItems.Count > 0 Then
            Menu.Enabled = True
            For Each Favorite As WorkOrderFavorite In ModSettings.RecentMenuItems
                ' The position from IndexOf + 1 becomes the accelerator, so the first entry reads
                ' "&1  Work Order #...".
                Dim mnuItem As New DraderelBarItem("&" & ModSettings.RecentMenuItems.IndexOf(Favorite) + 1 & _
                                                "  Work Order #" & Favorite.WorkOrderID & ": " & Favorite.WorkOrderCaption)
                mnuItem.Image = DataTrack.Forms.modForms.frmMain.ImagingComponent.img16WorkOrder.ItemImage
                mnuItem.Tag = Favorite
                AddHandler mnuItem.Click, AddressOf mnu_OpenRecentItem
                Menu.Items.Add(mnuItem)
            Next
        Else
            Menu.Enabled = False
        End If
    End Sub

    Sub mnu_OpenRecentItem(ByVal Sender As Object, ByVal e As EventArgs)
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim RecentItem As DraderelBarItem = Sender
        ' The Tag is set to a WorkOrderFavorite in RecentItems_Populate, so the cast holds for
        ' menu entries built there.
        Dim Favorite As WorkOrderFavorite = CType(RecentItem.Tag, WorkOrderFavorite)
        DataTrack.Forms.modForms.frmMain.Open_WorkOrderItem(Favorite.WorkOrderID, True)
        Cursor.Current = Cursors.Default
    End Sub

End Module
End Namespace
