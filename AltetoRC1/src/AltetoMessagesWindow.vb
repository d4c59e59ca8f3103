' Shows the shared message list in four grids (all activities, texts, voicemails and other phone
' activity) and runs ribbon actions on the row focused in the selected tab. A timer calls
' RefreshActivityGrids on each tick. The timer starts when the window is shown, and the Refresh,
' Pause and Export buttons start or stop it and swap which of Refresh and Pause is enabled.
' RibbonGetFocusedRowObjects maps the selected tab to its grid view, and its result feeds
' UpdateRibbonUIItems, the voicemail player and both dialer actions. Numbers are reduced to digits
' by FormatPhoneNumbers before Outlook contact lookups through OutlookHelper, and the result is
' kept in button Tags for the Open and Create contact buttons.
Imports IxbeRel
Imports Outlook = Microsoft.Office.Interop.Outlook
Public Class AltetoMessagesWindow

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DevExpress.UserSkins.OfficeSkins.Register()
        DevExpress.UserSkins.BonusSkins.Register()

    End Sub

    ''' <summary>
    ''' Rebuilds all four grids from the shared AltetoController._altetoMessages list. The timer calls
    ''' this on every tick. Each of the three filtered tabs is refilled from a fresh list on each
    ''' call, while the All Activities tab is bound to the shared list itself.
    ''' </summary>
    Public Sub RefreshActivityGrids()
        Try
            ' The shared list is read by reference, while ToList below builds new lists, so the
            ' filtered tabs never alter the shared list.
            Dim altetoMessagesList As List(Of AltetoMessage) = AltetoController._altetoMessages
            Dim _selectedAlteto As AltetoMessage
            Dim altetoScheduleList As List(Of AltetoSchedule) = AltetoScheduledBroadcastController._scheduledClamrs
            _selectedAlteto = RibbonGetFocusedRowObjects()
            If altetoMessagesList Is Nothing Then

            Else
                ' DefaultIfEmpty puts one new AltetoMessage in the list when no texts match, so the
                ' list is never empty at this point.
                Dim combinedMessagesList As List(Of AltetoMessage) = (From data In altetoMessagesList _
                                                             Where data.mType = "Text" _
                                                             Select data).DefaultIfEmpty(New AltetoMessage).ToList()

                ' Drops every entry whose mId is null or empty, which removes the DefaultIfEmpty
                ' placeholder unless its constructor sets mId, as well as any real message without
                ' an id; with no texts the grid ends up empty.
                combinedMessagesList.RemoveAll(Function(x) String.IsNullOrEmpty(x.mId))

                RefillActivityGrid(Me.TextActivitiesGridControl, combinedMessagesList)
                ' A List(Of T) raises no change notifications, so the grid shows the refilled
                ' contents only after RefreshDataSource.
                Me.TextActivitiesGridControl.RefreshDataSource()

                ' Takes every type that is neither Text nor Voicemail, so a type such as a call,
                ' or any new type, lands in this tab as well as in All.
                Dim phoneMessagesList As List(Of AltetoMessage) = (From data In altetoMessagesList _
                               Where data.mType <> "Text" And data.mType <> "Voicemail" _
                               Select data).DefaultIfEmpty(New AltetoMessage).ToList()

                phoneMessagesList.RemoveAll(Function(x) String.IsNullOrEmpty(x.mId))

                RefillActivityGrid(Me.PhoneActivitiesGridControl, phoneMessagesList)
                Me.PhoneActivitiesGridControl.RefreshDataSource()

                Dim voicemailMessagesList As List(Of AltetoMessage) = (From data In altetoMessagesList _
                                                             Where data.mType = "Voicemail" _
                                                             Select data).DefaultIfEmpty(New AltetoMessage).ToList()

                voicemailMessagesList.RemoveAll(Function(x) String.IsNullOrEmpty(x.mId))

                RefillActivityGrid(Me.VoicemailActivitiesGridControl, voicemailMessagesList)
                Me.VoicemailActivitiesGridControl.RefreshDataSource()

                ' All Activities is bound straight to the shared list and rebound on each tick, so
                ' it shows the shared list's current contents, including entries with an empty
                ' mId.
                Me.AllActivitiesGridControl.DataSource = altetoMessagesList
                Me.AllActivitiesGridControl.RefreshDataSource()

            End If
        Catch ex As Exception
            ' Refresh pauses, so the timer opens no further box; Start resumes it.
            PauseRefreshBarButtonItem_ItemClick(Nothing, Nothing)
            MessageBox.Show("There was an issue retrieving your activities. Please try to refresh your activities again." & Environment.NewLine & ex.Message, "Refresh Activities issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Binds a grid to its list the first time, then refills that list, so that a refresh keeps the
    ''' grid's focused row.
    ''' </summary>
    Friend Shared Sub RefillActivityGrid(ByVal activityGrid As DevExpress.XtraGrid.GridControl, ByVal activities As List(Of AltetoMessage))
        ' TryCast gives Nothing when the grid has no source yet or holds another type, so the
        ' first call binds and later calls refill.
        Dim shownActivities As List(Of AltetoMessage) = TryCast(activityGrid.DataSource, List(Of AltetoMessage))
        If shownActivities Is Nothing Then
            activityGrid.DataSource = activities
        Else
            ' Clear runs before AddRange, so activities must be a different list object than the
            ' one already bound, or both would end up empty.
            shownActivities.Clear()
            shownActivities.AddRange(activities)
        End If
    End Sub

    Private Sub RefreshActivitiesBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RefreshActivitiesBarButtonItem.ItemClick
        ' Resumes ticking; Refresh and Pause are kept in opposite enabled states so only the
        ' meaningful action can be clicked.
        Me.AltetoMessageCheckTimer.Start()
        Me.RefreshActivitiesBarButtonItem.Enabled = False
        Me.PauseRefreshBarButtonItem.Enabled = True
    End Sub

    Private Sub PauseRefreshBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles PauseRefreshBarButtonItem.ItemClick
        ' Stops the timer so no further refreshes run until Refresh is clicked; the error path in
        ' RefreshActivityGrids calls this with Nothing arguments.
        Me.AltetoMessageCheckTimer.Stop()
        Me.RefreshActivitiesBarButtonItem.Enabled = True
        Me.PauseRefreshBarButtonItem.Enabled = False
    End Sub

    Private Sub ExportActivitiesBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ExportActivitiesBarButtonItem.ItemClick
        ' Pauses refresh exactly as the Pause button does, and it stays paused after the export
        ' until the user clicks Refresh.
        Me.AltetoMessageCheckTimer.Stop()
        Me.RefreshActivitiesBarButtonItem.Enabled = True
        Me.PauseRefreshBarButtonItem.Enabled = False

        Dim exportFileDialog As SaveFileDialog = New SaveFileDialog
        exportFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        exportFileDialog.DefaultExt = ".xlsx"
        exportFileDialog.Filter = "Excel|*xlsx"
        ' The dialog result is ignored; cancelling leaves FileName empty, which leads to the "No
        ' file name" warning below.
        exportFileDialog.ShowDialog()
        If Not String.IsNullOrEmpty(exportFileDialog.FileName) Then
            Try
                ' Always exports the All Activities grid, whichever tab is selected.
                Me.AllActivitiesGridControl.ExportToXlsx(exportFileDialog.FileName)
            Catch ex As Exception
                MessageBox.Show("There was an issue exporting your activities. Please try to export again." & Environment.NewLine & ex.Message, "Export issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        Else
            MessageBox.Show("You must specify a file name in order to export your activities. Please try to export again with a file name.", "No file name", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Shared, so it needs only the message id and no window instance.
    ''' </summary>
    Public Shared Sub PlayAltetoMessageVoiceMail(ByVal altetoMessageVoiceMailId As String)
        Try
            ' For example, id "abc" becomes AltetoQueueDirectory & "\Voicemails\abc.mp3". The file
            ' is opened with the program the system associates with .mp3.
            Dim altetoVoiceMailLocation As String = My.Settings.AltetoQueueDirectory & "\Voicemails\" & altetoMessageVoiceMailId & ".mp3"
            ' A missing file gets a specific warning; other failures, such as no program to open
            ' .mp3 files, land in the Catch.
            If IO.File.Exists(altetoVoiceMailLocation) Then
                System.Diagnostics.Process.Start(altetoVoiceMailLocation)
            Else
                MessageBox.Show("Alteto! is unable to play the selected voicemail because the voicemail file does not exist in your AltetoQueue Voicemails folder.", "Voicemail not available", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show("Alteto! is unable to play the selected voicemail. Please attempt to play the voicemail again." & Environment.NewLine & ex.Message, "Unable to play voicemail", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub PlayVoicemailBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles PlayVoicemailBarButtonItem.ItemClick
        Dim altetoMessage As AltetoMessage
        altetoMessage = RibbonGetFocusedRowObjects()
        ' Needs both a focused row and the Voicemail type, since mId is used as the voicemail file
        ' name.
        If altetoMessage IsNot Nothing AndAlso altetoMessage.mType = "Voicemail" Then
            PlayAltetoMessageVoiceMail(altetoMessage.mId)
        Else
            MessageBox.Show("The activity you have selected has no voicemail to play. Please select an activity of type 'Voicemail' to play voicemails.", "Voicemail not available", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub ReturnCallBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ReturnCallBarButtonItem.ItemClick
        Dim altetoMessage As AltetoMessage
        altetoMessage = RibbonGetFocusedRowObjects()
        ' With no focused row there is no number to open the dialer with.
        If altetoMessage Is Nothing Then Exit Sub
        Dim altetoOutlookIntegration As New OutlookHelper
        Dim contact As Outlook.ContactItem
        Dim contactPhoneNumbers As List(Of String)
        Dim id As String = ""

        ' "Me" marks the user's own side, so the other party is the recipient unless mTo is "Me";
        ' for example mFrom "+1 (555) 123-4567" with mTo "Me" gives id "5551234567".
        If altetoMessage.mTo <> "Me" Then
            id = FormatPhoneNumbers(altetoMessage.mTo)
        Else
            id = FormatPhoneNumbers(altetoMessage.mFrom)
        End If
        ' Contacts are looked up by the digits-only form; a null result falls through to dialing
        ' the raw number.
        contact = altetoOutlookIntegration.FindContact(id)
        If Not contact Is Nothing Then
            contactPhoneNumbers = altetoOutlookIntegration.GetContactPhoneNumbers(contact)
            Dim numDialer As AltetoDialerWindow
            numDialer = New AltetoDialerWindow(contactPhoneNumbers, contact.FullName)
            numDialer.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' explicitly.
            numDialer.Dispose()
        Else
            'Add last message phone number
            If altetoMessage.mTo <> "Me" Then
                id = altetoMessage.mTo
            Else
                id = altetoMessage.mFrom
            End If
            Dim phNumList As New List(Of String)
            phNumList.Add(id)
            Dim numDialer As AltetoDialerWindow
            numDialer = New AltetoDialerWindow(phNumList, "Unknown Contact")
            numDialer.ShowDialog()
            numDialer.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as ReturnCallBarButtonItem_ItemClick, and both open AltetoDialerWindow. A change to
    ''' one usually needs the same change in the other.
    ''' </summary>
    Private Sub RespondtoTextBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RespondtoTextBarButtonItem.ItemClick
        Dim altetoMessage As AltetoMessage
        altetoMessage = RibbonGetFocusedRowObjects()
        ' With no focused row there is no number to open the dialer with.
        If altetoMessage Is Nothing Then Exit Sub
        Dim altetoOutlookIntegration As New OutlookHelper
        Dim contact As Outlook.ContactItem
        Dim contactPhoneNumbers As List(Of String)
        Dim id As String = ""

        If altetoMessage.mTo <> "Me" Then
            id = FormatPhoneNumbers(altetoMessage.mTo)
        Else
            id = FormatPhoneNumbers(altetoMessage.mFrom)
        End If
        contact = altetoOutlookIntegration.FindContact(id)
        If Not contact Is Nothing Then
            contactPhoneNumbers = altetoOutlookIntegration.GetContactPhoneNumbers(contact)
            Dim numDialer As AltetoDialerWindow
            numDialer = New AltetoDialerWindow(contactPhoneNumbers, contact.FullName)
            numDialer.ShowDialog()
            numDialer.Dispose()
        Else
            'Add last message phone number
            If altetoMessage.mTo <> "Me" Then
                id = altetoMessage.mTo
            Else
                id = altetoMessage.mFrom
            End If
            Dim phNumList As New List(Of String)
            phNumList.Add(id)
            Dim numDialer As AltetoDialerWindow
            numDialer = New AltetoDialerWindow(phNumList, "Unknown Contact")
            numDialer.ShowDialog()
            numDialer.Dispose()
        End If
    End Sub

    Private Function RibbonGetFocusedRowObjects() As AltetoMessage
        Dim selectedAltetoMessage As AltetoMessage
        Dim selectedPage As DevExpress.XtraTab.XtraTabPage
        selectedPage = Me.ContactXtraTabControl.SelectedTabPage
        selectedAltetoMessage = Nothing

        ' Matched by page Name, so a page whose name is not listed returns Nothing, as does a tab
        ' with no focused row.
        Select Case selectedPage.Name
            Case "AllActivitiesXtraTabPage"
                If Not Me.MessageActivitiesGridView.GetFocusedRow() Is Nothing Then
                    ' GetFocusedRow returns Object and the assignment converts it, so each grid's
                    ' rows must be AltetoMessage objects or the conversion throws.
                    selectedAltetoMessage = Me.MessageActivitiesGridView.GetFocusedRow()
                End If
            Case "TextsXtraTabPage"
                If Not Me.TextActivityGridView.GetFocusedRow() Is Nothing Then
                    selectedAltetoMessage = Me.TextActivityGridView.GetFocusedRow()
                End If
            Case "PhoneActivitiesXtraTabPage"
                If Not Me.PhoneActivityGridView.GetFocusedRow() Is Nothing Then
                    selectedAltetoMessage = Me.PhoneActivityGridView.GetFocusedRow()
                End If
            Case "VoicemailsXtraTabPage"
                If Not Me.VoicemailsGridView.GetFocusedRow() Is Nothing Then
                    selectedAltetoMessage = Me.VoicemailsGridView.GetFocusedRow()
                End If
        End Select
        Return selectedAltetoMessage
    End Function

    Private Sub MessageActivitiesGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles MessageActivitiesGridView.FocusedRowChanged
        Dim selectedAltetoMessage As AltetoMessage
        selectedAltetoMessage = Nothing

        ' With no focused row the ribbon keeps its previous state; nothing is cleared.
        If Not Me.MessageActivitiesGridView.GetFocusedRow() Is Nothing Then
            selectedAltetoMessage = Me.MessageActivitiesGridView.GetFocusedRow()
            UpdateRibbonUIItems(selectedAltetoMessage)
        End If
    End Sub

    Private Sub TextActivityGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles TextActivityGridView.FocusedRowChanged
        Dim selectedAltetoMessage As AltetoMessage
        selectedAltetoMessage = Nothing

        If Not Me.TextActivityGridView.GetFocusedRow() Is Nothing Then
            selectedAltetoMessage = Me.TextActivityGridView.GetFocusedRow()
            UpdateRibbonUIItems(selectedAltetoMessage)
        End If
    End Sub

    Private Sub PhoneActivityGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles PhoneActivityGridView.FocusedRowChanged
        Dim selectedAltetoMessage As AltetoMessage
        selectedAltetoMessage = Nothing

        If Not Me.PhoneActivityGridView.GetFocusedRow() Is Nothing Then
            selectedAltetoMessage = Me.PhoneActivityGridView.GetFocusedRow()
            UpdateRibbonUIItems(selectedAltetoMessage)
        End If
    End Sub

    Private Sub VoicemailsGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles VoicemailsGridView.FocusedRowChanged
        Dim selectedAltetoMessage As AltetoMessage
        selectedAltetoMessage = Nothing

        If Not Me.VoicemailsGridView.GetFocusedRow() Is Nothing Then
            selectedAltetoMessage = Me.VoicemailsGridView.GetFocusedRow()
            UpdateRibbonUIItems(selectedAltetoMessage)
        End If
    End Sub

    Private Sub UpdateRibbonUIItems(ByVal _altetoMessage As AltetoMessage)
        ' The Outlook lookup below can take a moment, so a wait cursor is shown until the end of
        ' the method.
        Me.Cursor = Cursors.WaitCursor
        If Not _altetoMessage Is Nothing Then
            Try
                ' Play Voicemail is enabled only for rows of type Voicemail; the click handler
                ' checks the type again.
                If _altetoMessage.mType = "Voicemail" Then
                    Me.PlayVoicemailBarButtonItem.Enabled = True
                Else
                    Me.PlayVoicemailBarButtonItem.Enabled = False
                End If

                'Update Contact
                Dim altetoOutlookIntegration As New OutlookHelper
                Dim id As String = ""

                If _altetoMessage.mTo <> "Me" Then
                    id = FormatPhoneNumbers(_altetoMessage.mTo)
                Else
                    id = FormatPhoneNumbers(_altetoMessage.mFrom)
                End If
                ' Uses the same "Me" rule as the dialer actions to pick the other party's number
                ' before the lookup.
                Dim contact As Outlook.ContactItem = altetoOutlookIntegration.FindContact(id)
                If Not contact Is Nothing Then
                    Me.contactNameLabel.Text = contact.FullName
                    Me.OpenContactButton.Tag = Nothing
                    Me.OpenContactButton.Tag = contact
                Else
                    Me.contactNameLabel.Text = "Unknown Contact"
                End If
                ' The choice rests on the label text, so a found contact whose FullName is
                ' literally "Unknown Contact" is handled as unknown.
                If Me.contactNameLabel.Text = "Unknown Contact" Then
                    Me.OpenContactButton.Enabled = False
                    Me.createContactButton.Enabled = True
                    ' The digits-only number is stored for createContactButton_Click; for "+1
                    ' (555) 123-4567" the Tag becomes "5551234567".
                    Me.createContactButton.Tag = id
                Else
                    Me.OpenContactButton.Enabled = True
                    Me.createContactButton.Enabled = False
                End If
            Catch ex As Exception
                MessageBox.Show("There has been an issue retrieving contact detail associated with the currently selected record.", "Error retrieving contact or executing search", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
        ' The Catch is inside the If, so the cursor is restored even when the lookup fails or the
        ' message is Nothing.
        Me.Cursor = Cursors.Default
    End Sub

    Private Function FormatPhoneNumbers(ByVal phoneNumber As String) As String
        Dim strippedPhNumber As String = ""

        Dim pn As New Text.StringBuilder
        Dim c As Char
        ' Keeps only characters for which Char.IsNumber is true; phoneNumber must not be Nothing,
        ' since iterating it would throw.
        For Each c In phoneNumber
            If Char.IsNumber(c) Then
                pn.Append(c)
            End If
        Next
        strippedPhNumber = pn.ToString
        ' An 11-digit result loses its leading 1, for example "15551234567" becomes "5551234567";
        ' results of other lengths are returned unchanged.
        If strippedPhNumber.Length = 11 Then
            strippedPhNumber = strippedPhNumber.TrimStart("1"c)
        End If

        Return strippedPhNumber
    End Function

    Private Sub ContactXtraTabControl_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles ContactXtraTabControl.SelectedPageChanged
        Dim selectedAltetoMessage As AltetoMessage
        selectedAltetoMessage = RibbonGetFocusedRowObjects()
        ' Keeps the ribbon in step with the newly selected tab's focused row; with none,
        ' UpdateRibbonUIItems changes nothing.
        UpdateRibbonUIItems(selectedAltetoMessage)
    End Sub

    Private Sub AltetoMessagesWindow_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim selectedAltetoMessage As AltetoMessage
        selectedAltetoMessage = RibbonGetFocusedRowObjects()
        If Not selectedAltetoMessage Is Nothing Then
            UpdateRibbonUIItems(RibbonGetFocusedRowObjects())
        Else

        End If
        ' Periodic refresh begins only once the window is shown, after the ribbon is set for any
        ' initially focused row.
        Me.AltetoMessageCheckTimer.Enabled = True
    End Sub

    Private Sub OpenContactButton_Click(sender As System.Object, e As System.EventArgs) Handles OpenContactButton.Click
        If Not Me.OpenContactButton.Tag Is Nothing Then
            ' The Tag holds the contact from the last successful lookup; the button is disabled
            ' while the selected row has no known contact.
            Dim selectedContact As Outlook.ContactItem = Me.OpenContactButton.Tag
            Dim altetoOutlookIntegration As New OutlookHelper
            altetoOutlookIntegration.OpenContactForm(selectedContact)
        End If
    End Sub

    Private Sub AltetoMessageCheckTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AltetoMessageCheckTimer.Tick
        ' Each tick does a full rebuild; an error pauses the timer through the Pause handler.
        RefreshActivityGrids()
    End Sub

    Private Sub createContactButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles createContactButton.Click
        If Not Me.createContactButton.Tag Is Nothing Then
            Dim altetoOutlookIntegration As New OutlookHelper
            ' Passes the digits-only number stored by UpdateRibbonUIItems for the last row that
            ' matched no contact.
            altetoOutlookIntegration.CreatContactForm(Me.createContactButton.Tag)
        End If
    End Sub
End Class
