Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' This forms provides an interface for the using to view and manage scheduled Alteto! broadcasts. 
''' </summary>
''' <history>
''' 02-04-2010 
''' </history>
Public Class AltetoBroadcastsWindow

    Public Sub New()
        InitializeComponent()
        ' Replaces the designer's binding source, so the recipient and attachment binding sources
        ' chained to it no longer follow the grid; the list boxes are bound by hand below.
        Me.BroadcastsGridControl.DataSource = AltetoScheduledBroadcastController._scheduledClamrs

        'Skinning
        DevExpress.UserSkins.OfficeSkins.Register()
        DevExpress.UserSkins.BonusSkins.Register()

        'Fillin the recipient Listbox
        Dim scheduledAlteto As AltetoSchedule
        ' Needs the data source set above; before that the grid has no rows and this returns
        ' Nothing.
        scheduledAlteto = CType(Me.BroadcastGridView.GetFocusedRow(), AltetoSchedule)

        If scheduledAlteto IsNot Nothing Then
            Me.RecipientsListBoxControl.DataSource = scheduledAlteto.altetoRecipients
            Me.AttachmentsListBoxControl.DataSource = scheduledAlteto.altetoAttachments
        Else
            'No rows selected; do nothing for now.
        End If
    End Sub

    'Deletes a broadcast from the list and storage.
    'History: This is a hack...I can't get the grid view to delete the row locally or in storage.
    'I needed a 1.0 product fast, so it's the best I can do...for now.
    Private Sub DeleteBroadcastBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles DeleteBroadcastBarButtonItem.ItemClick

        ' Nothing only when the controller's list was Nothing when last assigned.
        If Me.BroadcastsGridControl.DataSource IsNot Nothing Then
            Dim scheduledAlteto As AltetoSchedule
            scheduledAlteto = CType(Me.BroadcastGridView.GetFocusedRow(), AltetoSchedule)
            If scheduledAlteto IsNot Nothing Then
                'Datasource currently doesn't allow for delete
                If AltetoScheduledBroadcastController.DeleteAltetoSchedule(scheduledAlteto) = True Then

                    ' The same list is assigned again, and RefreshDataSource makes the grid redraw
                    ' from its current contents.
                    Me.BroadcastsGridControl.DataSource = AltetoScheduledBroadcastController._scheduledClamrs
                    Me.BroadcastsGridControl.RefreshDataSource()

                    'Empty the attachments and recipients listboxes...they are no longer in the datasource.
                    Me.RecipientsListBoxControl.DataSource = Nothing
                    Me.AttachmentsListBoxControl.DataSource = Nothing
                Else
                    MessageBox.Show("The deletion of the Alteto! Broadcast scheduled for " & scheduledAlteto.altetoExecutionTime & " with the message " & scheduledAlteto.altetoScheduleMessage & " failed.", "Broadcast scheduling failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                'Do nothing (No row selected)

                'Empty the attachments and recipients listboxes.
                Me.RecipientsListBoxControl.DataSource = Nothing
                Me.AttachmentsListBoxControl.DataSource = Nothing
            End If
        Else
            'Do nothing (No data source present)

        End If

    End Sub

    ''' <summary>
    ''' The list boxes follow the focused row only when the grid is clicked, on opening or on
    ''' refresh.
    ''' </summary>
    Private Sub BroadcastGridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BroadcastGridView.Click

        'Fill-in the recipient Listbox
        If Me.BroadcastGridView.GetFocusedRow IsNot Nothing Then
            Dim scheduledAlteto As AltetoSchedule
            scheduledAlteto = CType(Me.BroadcastGridView.GetFocusedRow(), AltetoSchedule)
            ' Clearing first makes the list box rebind even when the same collection is assigned
            ' again.
            Me.RecipientsListBoxControl.DataSource = Nothing
            Me.RecipientsListBoxControl.DataSource = scheduledAlteto.altetoRecipients()
            Me.RecipientsListBoxControl.Refresh()

            'Populate the attachments listbox
            Me.AttachmentsListBoxControl.DataSource = Nothing
            Me.AttachmentsListBoxControl.DataSource = scheduledAlteto.altetoAttachments
            Me.AttachmentsListBoxControl.Refresh()
        End If

    End Sub

    Private Sub RefreshBroadcastsBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RefreshBroadcastsBarButtonItem.ItemClick
        ' AllowRestoreSelectionAndFocusedRow is set on the grid, so the focused row read below can
        ' survive the reload.
        Me.BroadcastsGridControl.DataSource = AltetoScheduledBroadcastController._scheduledClamrs
        Me.BroadcastsGridControl.RefreshDataSource()

        Dim scheduledAlteto As AltetoSchedule
        scheduledAlteto = CType(Me.BroadcastGridView.GetFocusedRow(), AltetoSchedule)

        If scheduledAlteto IsNot Nothing Then
            Me.RecipientsListBoxControl.DataSource = scheduledAlteto.altetoRecipients
            Me.AttachmentsListBoxControl.DataSource = scheduledAlteto.altetoAttachments
        Else
            'No rows selected; do nothing for now.
            Me.RecipientsListBoxControl.DataSource = Nothing
            Me.AttachmentsListBoxControl.DataSource = Nothing
        End If
    End Sub
End Class
