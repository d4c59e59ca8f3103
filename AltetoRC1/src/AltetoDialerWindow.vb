' A contact's phone window for calling or texting one of the contact's numbers and for showing
' that contact's message activity. The constructor fills the number combo box and decides whether
' the keypad may edit the number, then draws the activity grid once. A timer, enabled when the
' window is shown, keeps redrawing the grid from the shared controller message list by matching
' each message's To and From digits against the contact's numbers. The call, text and keypad
' handlers all read the combo box text and reduce it to ten digits with FormatPhoneNumbers before
' using it. A pending attachment is held in _textAttachment until a text is sent or the fields are
' cleared.
Imports IxbeRel

Public Class AltetoDialerWindow

    ''' <summary>
    ''' Holds the list handed to the constructor and is also the combo box's DataSource; Calling and
    ''' Texting add the dialed number to it when it is empty, so later refreshes can match activity
    ''' for that number.
    ''' </summary>
    Private _contactPhoneNumbers As List(Of String)
    ''' <summary>
    ''' The single file waiting to go with the next text; Nothing means the text is sent without an
    ''' upload.
    ''' </summary>
    Private _textAttachment As AltetoAttachment = Nothing

    'Constructor with contact's phone numbers
    Public Sub New(ByVal contactPhoneNumbers As List(Of String), ByVal contactName As String)

        ' This call is required by the designer.
        InitializeComponent()

        'Format needed to support Office 2010 styles
        DevExpress.UserSkins.OfficeSkins.Register()
        DevExpress.UserSkins.BonusSkins.Register()

        ' A missing name or the literal "New Contact" counts as an unknown number; any other name
        ' locks the keypad so the listed numbers cannot be edited.
        If Not String.IsNullOrEmpty(contactName) AndAlso contactName <> "New Contact" Then
            'Added contact
            Me.Text = "Alteto! Phone: " & contactName

            'Does not allow interface to control number if contact already exists
            Button0.Enabled = False
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
            Button6.Enabled = False
            Button7.Enabled = False
            Button8.Enabled = False
            Button9.Enabled = False
        Else
            'New contact
            Me.Text = "Alteto! Phone: Unknown Number"
            'Allow telephone number to be added with dialer
            TelephoneNumbersComboBox.DropDownStyle = ComboBoxStyle.DropDown
        End If

        ' An empty list still becomes the DataSource, so the combo box starts empty and the keypad
        ' or typing supplies the number.
        If Not contactPhoneNumbers.Count = 0 Then

            'Keep list of phone numbers
            _contactPhoneNumbers = contactPhoneNumbers

            'Set telephone numbers in combo box to the phone numbers of the contact
            TelephoneNumbersComboBox.DataSource = _contactPhoneNumbers

            'Loop through numbers list and set mobile phone number as default
            For Each phoneNumber As String In contactPhoneNumbers
                ' Each match overwrites the text, so when several entries carry the "Mobile: "
                ' label the last one in the list is shown.
                If phoneNumber.Contains("Mobile: ") Then
                    TelephoneNumbersComboBox.Text = phoneNumber
                End If
            Next
        Else

            'Keep list of phone numbers
            _contactPhoneNumbers = contactPhoneNumbers

            'New contact and record select number to call
            TelephoneNumbersComboBox.DataSource = _contactPhoneNumbers
        End If

        'Populate activity datagrid control
        RefreshActivityGrids()
    End Sub


    ''' <summary>
    ''' Called once from the constructor and then on every timer tick (1000 ms) while Active Refresh
    ''' is on. It rebuilds the grid's rows from the shared message list each time.
    ''' </summary>
    Public Sub RefreshActivityGrids()
        Dim activitiesList As List(Of AltetoMessage)
        Dim distinctPhoneNumbers As List(Of String)

        Try

            ' The constructor always assigns this field before its first refresh, so the check
            ' only guards against a list that was never set.
            If Not _contactPhoneNumbers Is Nothing Then

                ' Reads the shared AltetoController._altetoMessages, so each refresh shows whatever
                ' that list holds at that moment.
                activitiesList = AltetoController._altetoMessages

                If Not activitiesList Is Nothing Then
                    Dim contactActivities As New List(Of AltetoMessage)

                    ' Comparing against distinct digit-only numbers keeps one contact number
                    ' stored in two formats from pulling the same messages twice.
                    distinctPhoneNumbers = RemoveDuplicatesfromPhoneNumbers()

                    ' Messages are gathered per number, so the grid lists them grouped by contact
                    ' number in list order rather than mixed together.
                    For Each phoneNumber As String In distinctPhoneNumbers
                        Dim filteredActivitiesList As List(Of AltetoMessage)
                        ' DefaultIfEmpty adds a new AltetoMessage when a number has no matches.
                        filteredActivitiesList = activitiesList.Where(Function(data) (FormatPhoneNumbers(data.mTo) = phoneNumber) Or
                                                                                     (FormatPhoneNumbers(data.mFrom) = phoneNumber)).
                                                                DefaultIfEmpty(New AltetoMessage()).Select(Function(data) data).ToList()

                        ' Only messages with an mId reach the grid, so a DefaultIfEmpty
                        ' placeholder stays only if it carries an mId.
                        filteredActivitiesList.RemoveAll(Function(x) String.IsNullOrEmpty(x.mId))

                        contactActivities.AddRange(filteredActivitiesList)
                    Next


                    'Current messages
                    AltetoMessagesWindow.RefillActivityGrid(ContactActivitiesGridControl, contactActivities)
                    ' The grid is told to reread its source after refilling, so the new rows
                    ' appear on this tick rather than on the next repaint.
                    ContactActivitiesGridControl.RefreshDataSource()

                End If

            End If
        Catch ex As Exception
            ' Refresh pauses, so the timer opens no further box; Start resumes it.
            PauseRefreshBarButtonItem_ItemClick(Nothing, Nothing)
            MessageBox.Show("There was an issue retrieving this contact's activities. Please try to refresh activities again." & Environment.NewLine & ex.Message, "Refresh Activities issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' The call button and the ribbon call item share Calling, so both follow the same validation
    ''' and messages.
    ''' </summary>
    Private Sub CallButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CallButton.Click
        Calling()
    End Sub

    ''' <summary>
    ''' The text button and the ribbon text item share Texting.
    ''' </summary>
    Private Sub TextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextButton.Click
        Texting()
    End Sub

    Private Sub CallContactBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CallContactBarButtonItem.ItemClick
        Calling()
    End Sub

    Private Sub TextContactBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles TextContactBarButtonItem.ItemClick
        Texting()
    End Sub

    'Additional formatting to only include the numbers and not any added formatting
    Private Function FormatPhoneNumbers(ByVal phoneNumber As String) As String
        Dim formattedPhoneNumber As String = ""
        Dim formattedNumberString As New System.Text.StringBuilder()

        For Each number As Char In phoneNumber
            If Char.IsNumber(number) Then
                formattedNumberString.Append(number)
            End If
        Next

        formattedPhoneNumber = formattedNumberString.ToString

        ' Only 11-digit results are trimmed, so a ten-digit number or one of any other length is
        ' returned with its digits unchanged.
        If formattedPhoneNumber.Length = 11 Then
            formattedPhoneNumber = formattedPhoneNumber.TrimStart("1"c)
        End If

        Return formattedPhoneNumber

    End Function
    Private Sub RefreshActivitiesBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RefreshActivitiesBarButtonItem.ItemClick
        ' Resumes timed refreshing and swaps which of the two ribbon items is enabled, so only the
        ' opposite action can be chosen next.
        TimerMessageCheckTimer.Start()
        RefreshActivitiesBarButtonItem.Enabled = False
        PauseRefreshBarButtonItem.Enabled = True
    End Sub

    Private Sub PauseRefreshBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles PauseRefreshBarButtonItem.ItemClick
        ' Also called from the refresh error handler with Nothing arguments; the arguments are
        ' unused, so that call only stops the timer and flips the buttons.
        TimerMessageCheckTimer.Stop()
        RefreshActivitiesBarButtonItem.Enabled = True
        PauseRefreshBarButtonItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the contact's numbers in digit-only form, keeping the first of each value in list
    ''' order; an empty list gives an empty result.
    ''' </summary>
    Private Function RemoveDuplicatesfromPhoneNumbers() As List(Of String)
        Dim nonDuplicatedNumbers As New List(Of String)
        Dim formattedNumbers As String

        For Each phoneNumber As String In _contactPhoneNumbers

            formattedNumbers = FormatPhoneNumbers(phoneNumber)

            If Not nonDuplicatedNumbers.Contains(formattedNumbers) Then
                nonDuplicatedNumbers.Add(formattedNumbers)
            End If

        Next

        Return nonDuplicatedNumbers

    End Function

    Private Sub AttachFilePhoneButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttachFilePhoneButton.Click
        ' The chosen files arrive through the FileOk handler below; cancelling the dialog leaves
        ' the current attachment as it is.
        altetoDialerAttachOpenFileDialog.ShowDialog()
    End Sub

    Private Sub altetoDialerAttachOpenFileDialog_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles altetoDialerAttachOpenFileDialog.FileOk

        Dim selectedFiles As String() = altetoDialerAttachOpenFileDialog.FileNames
        Dim selectedAttachment As AltetoAttachment

        For Each selectedFile As String In selectedFiles
            selectedAttachment = New AltetoAttachment

            ' The name is the part after the last backslash, so "C:\Docs\a.pdf" gives "a.pdf".
            selectedAttachment.altetoFileName = Split(selectedFile, "\")(Split(selectedFile, "\").Count - 1)
            selectedAttachment.altetoFileLocation = selectedFile

            ' Each pass replaces the previous attachment, so when several files are selected only
            ' the last one is kept and shown.
            _textAttachment = selectedAttachment

            AttachmentLinkLabel.Text = _textAttachment.altetoFileName
            AttachmentLinkLabel.Enabled = True


        Next


    End Sub

    Private Sub AttachmentLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AttachmentLinkLabel.LinkClicked

        Try
            ' Opens the attached file with whatever program the shell associates with its type.
            System.Diagnostics.Process.Start(_textAttachment.altetoFileLocation)
        Catch ex As Exception
            MsgBox(ex.Message & Environment.NewLine & ex.StackTrace)
        End Try

    End Sub

    Private Sub InvalidPhoneNumber()
        ' Shown by every keypad button when the combo box text is already ten characters or
        ' longer.
        MessageBox.Show("A valid phone number consists of ten numeric digits. Please check the phone number you entered.", "Phone number is 10 digits already", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Private Sub ClearPhoneNumberBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ClearPhoneNumberBarButtonItem.ItemClick
        ' Resets the number, the message and the attachment together, putting the link label back
        ' in its disabled starting state.
        TelephoneNumbersComboBox.Text = ""

        TextMessageTextBox.Clear()

        _textAttachment = Nothing
        AttachmentLinkLabel.Text = "Click 'Attach' to add file to text"
        AttachmentLinkLabel.Enabled = False
    End Sub

    Private Sub TextMessageTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextMessageTextBox.TextChanged
        ' Counts only the typed text; the space and attachment link that Texting appends are not
        ' included.
        TextMessageGroupBox.Text = TextMessageTextBox.Text.Length & " of 160 characters"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The limit checks the raw combo box text, so spaces or punctuation already in it count
        ' toward the ten characters.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "1"
        Else
            InvalidPhoneNumber()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Same ten-character rule as the other keypad buttons, appending this button's digit.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "2"
        Else
            InvalidPhoneNumber()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same ten-character rule as the other keypad buttons, appending this button's digit.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "3"
        Else
            InvalidPhoneNumber()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Same ten-character rule as the other keypad buttons, appending this button's digit.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "4"
        Else
            InvalidPhoneNumber()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Same ten-character rule as the other keypad buttons, appending this button's digit.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "5"
        Else
            InvalidPhoneNumber()
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Same ten-character rule as the other keypad buttons, appending this button's digit.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "6"
        Else
            InvalidPhoneNumber()
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Same ten-character rule as the other keypad buttons, appending this button's digit.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "7"
        Else
            InvalidPhoneNumber()
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Same ten-character rule as the other keypad buttons, appending this button's digit.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "8"
        Else
            InvalidPhoneNumber()
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Same ten-character rule as the other keypad buttons, appending this button's digit.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "9"
        Else
            InvalidPhoneNumber()
        End If
    End Sub

    Private Sub Button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button0.Click
        ' Same ten-character rule as the other keypad buttons, appending this button's digit.
        If TelephoneNumbersComboBox.Text.Length < 10 Then
            TelephoneNumbersComboBox.Text = TelephoneNumbersComboBox.Text & "0"
        Else
            InvalidPhoneNumber()
        End If
    End Sub

    ''' <summary>
    ''' Places a call to the selected number and rings the callback number stored in settings; the
    ''' wait cursor is set first and reset at the end on every path.
    ''' </summary>
    Private Sub Calling()
        Me.Cursor = Cursors.WaitCursor
        Dim phoneNumber As String = ""

        ' The number must reduce to exactly ten digits; "(212) 555-1234" passes, while "555-1234"
        ' gives seven digits and shows the warning below.
        If Not String.IsNullOrEmpty(TelephoneNumbersComboBox.Text) And FormatPhoneNumbers(TelephoneNumbersComboBox.Text).Length = 10 Then

            phoneNumber = FormatPhoneNumbers(TelephoneNumbersComboBox.Text)

            Try
                Dim altetoGVComm As AltetoCommController = New AltetoCommController

                ' The success message appears only when CallContact returns True; a False return
                ' closes silently apart from resetting the cursor.
                If altetoGVComm.CallContact(phoneNumber, My.Settings.AltetoPreferredCallBackNumber) Then
                    MessageBox.Show("Your call has been initiated and your selected forwarding number will now be called by Google Voice.", "Call initiated by Alteto!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If _contactPhoneNumbers.Count = 0 Then
                        _contactPhoneNumbers.Add(phoneNumber)
                    End If
                End If

            Catch ex As Exception
                MessageBox.Show("There was an issue calling the selected phone number. Please try to call again." & Environment.NewLine & ex.Message, "Calling issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        Else
            MessageBox.Show("To call a contact, a valid phone number is required. Please correct any issues and try to call again.", "Calling issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends the message, with an uploaded attachment link when a file is attached, to the selected
    ''' number and clears the message fields only after a successful send.
    ''' </summary>
    Private Sub Texting()
        Dim phoneNumber As String = ""
        ' A message of only spaces fails the trimmed check, and the number must reduce to ten
        ' digits, as in Calling.
        If Not String.IsNullOrEmpty(TextMessageTextBox.Text.Trim) And Not String.IsNullOrEmpty(TelephoneNumbersComboBox.Text) And FormatPhoneNumbers(TelephoneNumbersComboBox.Text).Length = 10 Then

            phoneNumber = FormatPhoneNumbers(TelephoneNumbersComboBox.Text)

            Try
                Me.Cursor = Cursors.WaitCursor
                Dim altetoGVComm As AltetoCommController = New AltetoCommController

                Dim altetoAttachmentURL As String = ""

                ' The file is uploaded before the text is sent so that its returned link can go
                ' into the message body.
                If Not _textAttachment Is Nothing Then
                    altetoAttachmentURL = altetoGVComm.UploadTextFile(_textAttachment)

                    If String.IsNullOrEmpty(altetoAttachmentURL) Then
                        ' The early exits skip the cursor reset at the end, so each one restores
                        ' the cursor itself before returning.
                        Me.Cursor = Cursors.Default
                        MessageBox.Show("There was an issue uploading your attached file. Please try to text again.", "Texting issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End If

                ' The link is joined after a space; with no attachment the URL is empty, so "Hi"
                ' is sent as "Hi ".
                If Not altetoGVComm.TextContact(phoneNumber, TextMessageTextBox.Text & " " & altetoAttachmentURL) Then
                    Me.Cursor = Cursors.Default
                    MessageBox.Show("There was an issue texting the selected phone number. Please try to text again.", "Texting issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                If _contactPhoneNumbers.Count = 0 Then
                    _contactPhoneNumbers.Add(phoneNumber)
                End If

                'Clear message and attachment fields
                TextMessageTextBox.Clear()

                ' The attachment is dropped only after a successful send, so a failed send keeps
                ' it for the next try.
                _textAttachment = Nothing
                AttachmentLinkLabel.Text = "Click 'Attach' to add file to text"
                AttachmentLinkLabel.Enabled = False

            Catch ex As Exception
                MessageBox.Show("There was an issue texting the selected phone number. Please try to text again." & Environment.NewLine & ex.Message, "Texting issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

        Else
            MessageBox.Show("To text a contact, a valid phone number and a text message are required. Please correct any issues and try to text again.", "Texting issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If
        ' Reached after the success path, the catch, and the validation warning, but not after the
        ' early exits above.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each tick redraws the grid from the current shared message list.
    ''' </summary>
    Private Sub TimerMessageCheckTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMessageCheckTimer.Tick
        RefreshActivityGrids()
    End Sub

    Private Sub AltetoDialerWindow_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Timed refresh begins once the window is visible rather than at construction, when the
        ' grid has already been drawn once.
        TimerMessageCheckTimer.Enabled = True
    End Sub

    Private Sub PlayVMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayVMToolStripMenuItem.Click
        ' The focused grid row is read as a message; the context menu below enables this item only
        ' for a non-null voicemail row.
        Dim altetoMessage As AltetoMessage = contactactivitiesGridView.GetFocusedRow()
        Try
            ' The file is expected at AltetoQueueDirectory\Voicemails\<mId>.mp3. For example, a
            ' queue of "C:\Q" and an mId of "abc" give "C:\Q\Voicemails\abc.mp3".
            Dim voicemailPath As String = My.Settings.AltetoQueueDirectory & "\Voicemails\" & altetoMessage.mId & ".mp3"

            ' A missing file gets its own message instead of an exception; an existing file opens
            ' in the shell's default audio player.
            If System.IO.File.Exists(voicemailPath) Then
                System.Diagnostics.Process.Start(voicemailPath)
            Else
                MessageBox.Show("Alteto! is unable to play the selected voicemail because the voicemail file does not exist in your AltetoQueue Voicemails folder.", "Voicemail not available", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            MessageBox.Show("Alteto! is unable to play the selected voicemail. Please attempt to play the voicemail again." & Environment.NewLine & ex.Message, "Unable to play voicemail", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub ContactMessagesContextMenuStrip_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContactMessagesContextMenuStrip.VisibleChanged
        ' Runs whenever the menu opens, so the play item always reflects the row focused at that
        ' moment.
        If ContactMessagesContextMenuStrip.Visible Then

            Dim altetoMessage As AltetoMessage = contactactivitiesGridView.GetFocusedRow()

            If altetoMessage IsNot Nothing AndAlso altetoMessage.mType = "Voicemail" Then
                PlayVMToolStripMenuItem.Enabled = True
            Else
                PlayVMToolStripMenuItem.Enabled = False
            End If

        End If
    End Sub

End Class
