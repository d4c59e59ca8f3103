Public Class AltetoCreatorWindow
    Dim _altetoRecipients As List(Of AltetoContact)
    Dim _altetoAttachments As List(Of AltetoAttachment)
    Dim _sendInvites As Boolean
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        'Apply the DevExpress skins and hook them into the App.
        DevExpress.UserSkins.OfficeSkins.Register()
        DevExpress.UserSkins.BonusSkins.Register()

        'Initialize the attachment browser directory.
        altetoAttachOpenFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' This starts True to match the checkbox, which the designer sets as checked. The
        ' CheckedChanged handler keeps the two in step afterwards.
        _sendInvites = True

    End Sub
    ''' <summary>
    ''' Sends the Alteto! broadcast now unless a date and time are set,
    ''' will then send Alteto! at scheduled time/date.
    ''' </summary>
    Private Sub AltetoNowBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles AltetoNowBarButtonItem.ItemClick
        'Set the cursor to the wait
        Me.Cursor = Cursors.WaitCursor

        ' This path is taken only when both editors hold a value and the schedule button is
        ' disabled. Only ScheduleAltetoBarButtonItem_ItemClick disables that button, so every later
        ' click schedules instead of sending now.
        Dim altetoScheduleTime As DateTime
        Dim altetoScheduledDay As DateTime
        Dim altetoScheduledClockTime As DateTime

        'Verify user is scheduling a broadcast by checking for 
        'a scheduled date/ time and verifying that the schedule
        'button is disabled.
        If (Not (IsNothing(AltetoDayBarEditItem.EditValue)) And _
           Not (IsNothing(AltetoTimeBarEditItem.EditValue)) And _
           Not ScheduleAltetoBarButtonItem.Enabled) Then

            ' The date comes from the day editor and the clock time from the time editor, rejoined
            ' through short date and time strings, so seconds are dropped. With now at 10:00:30, a
            ' chosen 10:02 fails the two-minute check and 10:03 passes.
            altetoScheduledDay = CType(AltetoDayBarEditItem.EditValue, DateTime)
            altetoScheduledClockTime = CType(AltetoTimeBarEditItem.EditValue, DateTime)

            'Create the date and time to be passed to the AltetoSchedule object
            altetoScheduleTime = Convert.ToDateTime(altetoScheduledDay.Date.ToShortDateString() & _
                                                " " & _
                                                altetoScheduledClockTime.ToShortTimeString)

            'Verify that the date set is more than at least two minutes from now
            If altetoScheduleTime > (DateTime.Now.AddMinutes(2)) Then
                'Verify that the broadcast message is not empty
                'and the recipient collection is not empty
                If (smsAltetoTextBox.Text.Length > 0 And Not IsNothing(_altetoRecipients)) AndAlso _altetoRecipients.Count > 0 Then
                    'Create a AltetoSchedule object
                    Dim altetoScheduleProperties As New AltetoSchedule

                    'Set it's properties
                    altetoScheduleProperties.altetoExecutionTime = altetoScheduleTime
                    ' The schedule receives the window's current attachment list, which may be
                    ' Nothing when no files were attached.
                    altetoScheduleProperties.altetoAttachments = _altetoAttachments
                    altetoScheduleProperties.altetoRecipients = _altetoRecipients
                    altetoScheduleProperties.altetoScheduleMessage = smsAltetoTextBox.Text
                    altetoScheduleProperties.altetoSendInvites = _sendInvites

                    'Schedule the Alteto!
                    ScheduleAlteto(altetoScheduleProperties)
                Else
                    'Alert the user that they need to broadcast /schedule attemtps at least one valid recipient and a sms message
                    MessageBox.Show("The Alteto! Scheduled Broadcast did not schedule successfully becasue it didn't have at least one recipient or there was a zero length message. Please correct and try to schedule a broadcast again.", "Broadcast needs editing", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                'Alert the user that the date and time must be at least two minutes in the future
                MessageBox.Show("You must schedule your Alteto! Broadcast at least 2 minutes after the creation time of the scheduled Alteto! Broadcast. Please select a valid date and time and try again.", "Invalid Date and Time", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            BroadcastAlteto()
        End If
        ' The wait cursor set at the start is restored here after either branch returns.
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub BroadcastAlteto()
        'Verify that the broadcast message is not empty
        'and the recipient collection is not empty
        If (smsAltetoTextBox.Text.Length > 0 And Not IsNothing(_altetoRecipients)) AndAlso _altetoRecipients.Count > 0 Then
            Dim myBroadcastController As New AltetoBroadcastController
            Try
                ' A True result closes the window. On False or an exception the window stays open
                ' with every value kept, so the user can try again.
                If myBroadcastController.BroadcastAlteto(_altetoRecipients, _
                                        _altetoAttachments, _
                                        smsAltetoTextBox.Text, _
                                        _sendInvites) Then
                    'Close Broadcast Creator
                    Me.Close()
                Else
                    'Alert the user that the broadcast did not fully complete
                    MessageBox.Show("The Alteto! Broadcast did not complete successfully. Please try to broadcast again.", "Broadcast failed", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Catch ex As Exception
                'Alert the user that the broadcast did not complete due to exception
                MessageBox.Show("The Alteto! Broadcast failed for the following reasons. Please try to broadcast again." & Environment.NewLine & "Reason: " & ex.Message, "Broadcast failed", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        Else
            'Alert the user that they need to broadcast /schedule attemtps at least one valid recipient and a sms message
            MessageBox.Show("The Alteto! Broadcast did not broadcast successfully becasue it didn't have at least one recipient or there was a zero length message. Please correct and try to broadcast again.", "Broadcast needs editing", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Private Sub ScheduleAlteto(ByVal _altetoSchedule As AltetoSchedule)
        Try
            ' As with sending now, the window closes only on success and otherwise keeps its
            ' values for another attempt.
            If AltetoScheduledBroadcastController.CreateAltetoSchedule(_altetoSchedule) Then
                'Close Broadcast Creator
                Me.Close()
            Else
                'Alert the user that the broadcast did not fully complete
                MessageBox.Show("The Alteto! Broadcast schedule did not complete successfully. Please try to schedule the broadcast again.", "Schedule failed", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            'Alert the user that the broadcast did not complete due to exception
            MessageBox.Show("The Alteto! Broadcast scheduled failed for the following reasons. Please try to schedule the broadcast again." & Environment.NewLine & "Reason: " & ex.Message, "Schedule failed", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub AddRecipientsBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles AddRecipientsBarButtonItem.ItemClick
        Dim myOutlookHelper As New OutlookHelper
        Dim altetoContacts As List(Of AltetoContact)
        'Create and instantiate the _altetoRecipients list if it is nothing
        If IsNothing(_altetoRecipients) Then
            ' The list is created before contacts are fetched, so the grid gets a list even when
            ' none are returned.
            _altetoRecipients = New List(Of AltetoContact)
        End If
        'Retrieve the selected Outlook contacts
        altetoContacts = myOutlookHelper.GetContacts()

        'Populate the _altetoRecipients collection while addressing duplicate contacts
        If Not IsNothing(altetoContacts) Then
            ' Each added contact is visible to the next check, so duplicates within one batch from
            ' GetContacts are dropped as well.
            For Each altetoContact As AltetoContact In altetoContacts
                If Not CheckifContactExists(altetoContact) Then
                    _altetoRecipients.Add(altetoContact)
                End If
            Next altetoContact
            'Manipulate the bar button items according to the number of recipients
            If _altetoRecipients.Count = 0 Then
                RemoveRecipientsBarButtonItem.Enabled = False
            Else
                RemoveRecipientsBarButtonItem.Enabled = True
            End If

        End If

        ' List(Of T) raises no change events, so the grid only shows adds and removes after the
        ' source is reassigned and refreshed.
        AltetoBroadCastRecipGridControl.DataSource = _altetoRecipients
        AltetoBroadCastRecipGridControl.RefreshDataSource()
    End Sub
    Private Sub RemoveRecipientsBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RemoveRecipientsBarButtonItem.ItemClick
        'Verify that there are records to remove by checking that
        ' the selected rows are available
        If Not (IsNothing(AltetoBroadCastRecipGridView.GetSelectedRows)) Then
            Dim selectedRows As Integer()
            ' The row handles are taken once and turned into their recipients before any removal,
            ' since a handle points into the list as it is. The grid is refreshed only after the loop.
            selectedRows = AltetoBroadCastRecipGridView.GetSelectedRows()
            Dim selectedRecipients As List(Of AltetoContact) = selectedRows.Select(Function(selectedRowHandle) CType(AltetoBroadCastRecipGridView.GetRow(selectedRowHandle), AltetoContact)).ToList()
            'Iterate through the selected record rows and remove them from the grid control datasource
            For Each selectedRecipient As AltetoContact In selectedRecipients
                _altetoRecipients.Remove(selectedRecipient)
            Next selectedRecipient
        End If
        ' This reassigns and refreshes the grid so it drops the removed rows.
        AltetoBroadCastRecipGridControl.DataSource = _altetoRecipients
        AltetoBroadCastRecipGridControl.RefreshDataSource()
        'Manipulate the bar button items according to the number of recipients
        If _altetoRecipients.Count = 0 Then
            RemoveRecipientsBarButtonItem.Enabled = False
        End If
    End Sub
    Private Sub ClearAllSettingsBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ClearAllSettingsBarButtonItem.ItemClick
        'Clear the Recipient data source.
        AltetoBroadCastRecipGridControl.DataSource = Nothing
        ' Setting the list to Nothing is what the add handlers check before creating a fresh list.
        _altetoRecipients = Nothing
        RemoveRecipientsBarButtonItem.Enabled = False

        'Clear the Attachment control.
        AttachmentsGridControl.DataSource = Nothing
        _altetoAttachments = Nothing
        RemoveAttachmentButton.Enabled = False

        'Clear the text area
        smsAltetoTextBox.Clear()

        ' Both editors get a value again, so a scheduled broadcast still needs the user to pick a
        ' new date and time.
        AltetoDayBarEditItem.EditValue = DateTime.Now
        AltetoTimeBarEditItem.EditValue = DateTime.Now
    End Sub

    Private Sub AddAttachmentButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAttachmentButton.Click
        ' Attachments are added in the FileOk handler, which runs only when the user accepts the
        ' dialog. The return value here is not needed.
        altetoAttachOpenFileDialog.ShowDialog()
    End Sub

    Private Sub RemoveAttachmentButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAttachmentButton.Click
        'Verify that there are records to remove by checking that
        ' the selected rows are available
        If Not (IsNothing(AttachmentsGridView.GetSelectedRows)) Then
            Dim selectedRows As Integer()
            selectedRows = AttachmentsGridView.GetSelectedRows()
            ' As with recipients, the handles become attachments before any removal.
            Dim selectedAttachments As List(Of AltetoAttachment) = selectedRows.Select(Function(selectedRowHandle) CType(AttachmentsGridView.GetRow(selectedRowHandle), AltetoAttachment)).ToList()
            'Iterate through the selected record rows and remove them from the grid control datasource
            For Each selectedAttachment As AltetoAttachment In selectedAttachments
                _altetoAttachments.Remove(selectedAttachment)
            Next selectedAttachment
        End If
        AttachmentsGridControl.DataSource = _altetoAttachments
        AttachmentsGridControl.RefreshDataSource()
        'There are no files, disable the remove button
        If _altetoAttachments.Count = 0 Then
            RemoveAttachmentButton.Enabled = False
        End If

    End Sub

    Private Sub altetoAttachOpenFileDialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles altetoAttachOpenFileDialog.FileOk
        Dim openFileNames() As String
        Dim altetoAttachment As AltetoAttachment
        Dim fileName As String

        openFileNames = altetoAttachOpenFileDialog.FileNames

        'Create and instantiate the _altetoAttachments list if it is nothing
        If IsNothing(_altetoAttachments) Then
            ' The list is created lazily because Clear Broadcast Values sets it to Nothing.
            _altetoAttachments = New List(Of AltetoAttachment)
        End If

        For Each fileName In openFileNames
            altetoAttachment = New AltetoAttachment()
            ' The file name is the part after the last backslash. For example, C:\Docs\plan.pdf
            ' gives plan.pdf.
            altetoAttachment.altetoFileName = Split(fileName, "\")(Split(fileName, "\").Count - 1)
            altetoAttachment.altetoFileLocation = fileName

            'Add the item if it does not appear in the collection
            If Not (CheckifAttachmentExists(altetoAttachment)) Then
                _altetoAttachments.Add(altetoAttachment)
            End If
        Next fileName

        'There are files to be removed, enable the remove button
        If Not IsNothing(_altetoAttachments) And _altetoAttachments.Count <> 0 Then
            RemoveAttachmentButton.Enabled = True
        End If

        AttachmentsGridControl.DataSource = _altetoAttachments
        AttachmentsGridControl.RefreshDataSource()
    End Sub

    Private Function CheckifAttachmentExists(ByVal _altetoAttachment As AltetoAttachment) As Boolean
        'Verify that the Attachment name and location do not already exist
        Dim attachmentCheck As Boolean = False
        ' The name comes from the location, so a match means the same path was picked again.
        Dim attachmentExists As List(Of AltetoAttachment) = _altetoAttachments.Where _
                                (Function(data) _
                                    data.altetoFileName = _altetoAttachment.altetoFileName And _
                                    data.altetoFileLocation = _altetoAttachment.altetoFileLocation) _
                                .Select(Function(data) data).DefaultIfEmpty(Nothing).ToList()
        ' DefaultIfEmpty(Nothing) guarantees at least one element, so index 0 is always valid. A
        ' Nothing there means no attachment matched.
        If Not (attachmentExists(0) Is Nothing) Then
            attachmentCheck = True
        End If
        Return attachmentCheck
    End Function
    Private Function CheckifContactExists(ByVal _altetoContact As AltetoContact) As Boolean
        'Verify that the contact name, email and mobile number do not already exist
        Dim contactCheck As Boolean = False
        ' Contacts count as the same only when full name, email and mobile number all match. The
        ' callback number is not compared.
        Dim contactExists As List(Of AltetoContact) = _altetoRecipients.Where _
                                (Function(data) _
                                    data.altetoContactFullName = _altetoContact.altetoContactFullName And _
                                    data.altetoEmailAddress = _altetoContact.altetoEmailAddress _
                                    And data.altetoCellPhoneNumber = _altetoContact.altetoCellPhoneNumber) _
                                .Select(Function(data) data).DefaultIfEmpty(Nothing).ToList()
        ' As with attachments, the list always has an element at index 0, and Nothing there means
        ' no contact matched.
        If Not (contactExists(0) Is Nothing) Then
            contactCheck = True
        End If
        Return contactCheck
    End Function

    Private Sub smsAltetoTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smsAltetoTextBox.TextChanged
        altetoSMSCharCountLabel.Text = smsAltetoTextBox.TextLength.ToString() & " Characters"
        ' The 160 limit matches the counter label. A longer message only turns the count red and
        ' is not rejected when sending.
        If (smsAltetoTextBox.TextLength > 160) Then
            altetoSMSCharCountLabel.ForeColor = Color.Red
        Else
            altetoSMSCharCountLabel.ForeColor = Color.Black
        End If
    End Sub

    Private Sub ScheduleAltetoBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ScheduleAltetoBarButtonItem.ItemClick
        AltetoDayBarEditItem.EditValue = DateTime.Now
        AltetoTimeBarEditItem.EditValue = DateTime.Now
        AltetoDayBarEditItem.Enabled = True
        AltetoTimeBarEditItem.Enabled = True
        ' The disabled state of this button is the flag AltetoNowBarButtonItem_ItemClick reads to
        ' choose the scheduled path.
        ScheduleAltetoBarButtonItem.Enabled = False
    End Sub


    ''' <summary>
    ''' The field passed to BroadcastAlteto mirrors the checkbox state.
    ''' </summary>
    Private Sub SendConferenceInviteCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendConferenceInviteCheckBox.CheckedChanged
        If SendConferenceInviteCheckBox.Checked Then
            _sendInvites = True
        Else
            _sendInvites = False
        End If
    End Sub
End Class
