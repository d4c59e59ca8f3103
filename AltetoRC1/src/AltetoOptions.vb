Imports IxbeRel
Imports System.Linq
Imports System.Net.NetworkInformation
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports DevExpress.UserSkins


Public Class AltetoOptions
    ''' <summary>
    ''' MAC address of the first adapter that GetAllNetworkInterfaces returns, as
    ''' PhysicalAddress.ToString gives it (hex digits with no separators). Both register calls send
    ''' it. First throws on an empty sequence, and a throw in this initializer escapes the
    ''' constructor.
    ''' </summary>
    Private altetoMACAddress As String = NetworkInterface.GetAllNetworkInterfaces().First.GetPhysicalAddress.ToString
    ''' <summary>
    ''' Sets the state of the trial and registration buttons from the saved settings, fills the text
    ''' boxes, gives the retrieval date a default, and then, if credentials are saved, logs in to
    ''' load the forwarding numbers. Every button state set here is later changed only by the click
    ''' handlers below.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Register all available skins      
        OfficeSkins.Register()
        BonusSkins.Register()
        ' Add any initialization after the InitializeComponent() call.

        'Make decisions about what the start trial barbutton will do.
        If My.Settings.AltetoTrialStarted = False And Not String.IsNullOrEmpty(My.Settings.AltetoGVUsername) And Not String.IsNullOrEmpty(My.Settings.AltetoGVPassword) Then
            ' Trial not started and both credentials saved: only starting the trial is offered.
            ' VB's And evaluates both sides, so all three settings are read. If no branch matches,
            ' for example the trial is not started and a credential is missing, the designer's
            ' enabled states stay as they are.
            Me.StartTrialBarButtonItem.Enabled = True
        ElseIf My.Settings.AltetoTrialStarted = True And String.IsNullOrEmpty(My.Settings.AltetoRegistrationKey) Then
            ' Trial started but no key saved: the user can now enter a key.
            ' RegisterBarButtonItem_ItemClick and StartTrialBarButtonItem_ItemClick move the
            ' buttons into this state or out of it.
            Me.RegisterBarButtonItem.Enabled = True
            Me.RegistrationTextBox.Enabled = True
            Me.StartTrialBarButtonItem.Enabled = False
        ElseIf My.Settings.AltetoTrialStarted = True And Not String.IsNullOrEmpty(My.Settings.AltetoRegistrationKey) Then
            ' Trial started and a key saved: fully registered, so every licensing control is
            ' locked.
            Me.RegisterBarButtonItem.Enabled = False
            Me.RegistrationTextBox.Enabled = False
            Me.StartTrialBarButtonItem.Enabled = False          
        End If
        
        'Load text box controls with changes.
        If Not String.IsNullOrEmpty(My.Settings.AltetoGVUsername) Then
            Me.GVUsernameTextBox.Text = My.Settings.AltetoGVUsername
        End If

        If Not String.IsNullOrEmpty(My.Settings.AltetoGoogleVoiceNumber) Then
            Me.GVNumberTextBox.Text = My.Settings.AltetoGoogleVoiceNumber
        End If
        If Not String.IsNullOrEmpty(My.Settings.AltetoRegistrationKey) Then
            Me.RegistrationTextBox.Text = My.Settings.AltetoRegistrationKey
        End If
        'Load the default retrieval date if it's not emptied.
        If Not String.IsNullOrEmpty(My.Settings.AltetoRetrievalDateLimit) Then
            ' The setting is a string, converted to DateTime on assignment. It parses in the
            ' current culture because it was written with DateTime.ToString, here and in
            ' UpdateGVInfoButton_Click.
            Me.earliestRetrievalDateTimePicker.Value = My.Settings.AltetoRetrievalDateLimit
        Else
            'Set the retrieval date limit to 30 days prior by default if none set.
            Me.earliestRetrievalDateTimePicker.Value = System.DateTime.Now.AddDays(-30)
            ' Stores the same 30-day-back default the picker just got. For example, opened on the
            ' 31st, both hold the 1st of that month, so the next run takes the branch above.
            My.Settings.AltetoRetrievalDateLimit = System.DateTime.Now.AddDays(-30).ToString
            My.Settings.Save()
        End If
        'Load the forwarding number values if possible
        If Not String.IsNullOrEmpty(My.Settings.AltetoGVUsername) And Not String.IsNullOrEmpty(My.Settings.AltetoGVPassword) Then
            ' A login is tried only when both credentials are saved, because Login needs both.
            Dim GVlogin As New AltetoGVL
            If GVlogin.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword) Then
                'Assume that the first number in the list is the default one and set the value appropriately.
                Me.GVNumberTextBox.Text = GVlogin.Number
                ' Binding to the list fills the combo box items, so the Items count below reflects
                ' the numbers the account returned.
                Me.ForwardingNumberComboBox.DataSource = GVlogin.ForwardingNumbers
                ' A saved preferred number is selected only if the account still lists it. If it
                ' no longer appears, the combo keeps the binding's default selection and the
                ' setting is left unchanged.
                If Not String.IsNullOrEmpty(My.Settings.AltetoPreferredCallBackNumber.Trim) Then
                    If GVlogin.ForwardingNumbers.Contains(My.Settings.AltetoPreferredCallBackNumber) Then
                        Me.ForwardingNumberComboBox.SelectedItem = My.Settings.AltetoPreferredCallBackNumber
                    End If
                ElseIf Me.ForwardingNumberComboBox.Items.Count <> 0 Then
                    ' With no preferred number saved, the first listed number becomes the
                    ' preferred one. For example, if the list is {A, B}, A is saved.
                    My.Settings.AltetoPreferredCallBackNumber = CStr(Me.ForwardingNumberComboBox.Items(0))
                    My.Settings.Save()
                End If
            Else
                ' A failed login only shows this message. The form still opens with whatever the
                ' saved settings loaded above.
                MessageBox.Show("Your account settings have not been retrieved successfully by Google Voice. Please close this window and Alteto! 2010 will attempt to heal the issue.", "Unsuccessful settings retrieval", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            'Either GV username or password empty: Can do nothing here.
        End If

    End Sub

    Private Sub UpdateGVCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateGVCheckBox.CheckedChanged
        ' Only the checked state is handled, so unchecking leaves the controls enabled.
        ' UpdateAccountInfoButton_Click disables them itself before it unchecks the box.
        If Me.UpdateGVCheckBox.CheckState() = CheckState.Checked Then
            Me.GVUsernameTextBox.Enabled = True
            Me.GVPasswordMaskedTextBox.Enabled = True
            Me.UpdateAccountInfoButton.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Logs in with the saved credentials, not the text box contents. That is why
    ''' UpdateAccountInfoButton_Click, which saves them, is the step that enables this button.
    ''' </summary>
    Private Sub TestGVLoginBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles TestGVLoginBarButtonItem.ItemClick
        'Should validate and establish a session.
        Try
            Dim GVlogin As New AltetoGVL
            If GVlogin.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword) Then
                Me.GVNumberTextBox.Text = GVlogin.Number
                ' The number is assigned to settings without a Save in this handler, so it is
                ' persisted by the next Save call made elsewhere in this form.
                My.Settings.AltetoGoogleVoiceNumber = GVlogin.Number
                Me.ForwardingNumberComboBox.DataSource = GVlogin.ForwardingNumbers
                MessageBox.Show("Your account settings have been validated by Google Voice.", "Successful login test", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' A successful test offers the trial button whatever the trial setting holds.
                Me.StartTrialBarButtonItem.Enabled = True
            Else
                MessageBox.Show("Your account settings have not been validated by Google Voice.", "Unsuccessful login test", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("Your account settings have not been validated by Google Voice due to the following errors: " + Environment.NewLine() + ex.Message + Environment.NewLine() + ex.StackTrace, "Unsuccessful login test", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
       

    End Sub

    Private Sub StartTrialBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles StartTrialBarButtonItem.ItemClick
        'register and login, toggling between the two buttons when done.
        'must show EULA before starting registration.
        Dim altetoEULA As New AltetoEULA()
        ' The EULA form's result is not read from ShowDialog. The check below relies on that form
        ' having set AltetoEULAAccepted.
        altetoEULA.ShowDialog()
        'The modal dialog ends when the user has clicked Cancel or accepts the terms here.
        If My.Settings.AltetoEULAAccepted Then
            Try
                Dim altetoGVObject = New AltetoGVL
                ' If login fails, nothing happens and no message is shown. Only a Register failure
                ' or an exception reports an error.
                If altetoGVObject.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword) Then
                    ' The same Register call that RegisterBarButtonItem_ItemClick makes, but with
                    ' the key argument left empty instead of the entered key.
                    If altetoGVObject.Register("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, altetoMACAddress, "") Then
                        'Registration successful: set the trail started flag to true.
                        My.Settings.AltetoTrialStarted = True
                        My.Settings.Save()
                        'Clear the registration key since the trial has successfully started.
                        My.Settings.AltetoRegistrationKey = ""
                        RegistrationTextBox.Text = ""
                        ' Clears any earlier key so that the constructor's
                        ' trial-started-without-key branch applies on the next open.
                        My.Settings.Save()
                        'Enable registration process
                        Me.RegisterBarButtonItem.Enabled = True
                        Me.RegistrationTextBox.Enabled = True
                        MessageBox.Show("You have successfully started your trial of Alteto! 2010 v2.0. Please restart Outlook for your new Alteto! settings to take effect.", "Trial started successfully", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Else
                        'Registration unsuccessful: set the trail not started flag to false.
                        My.Settings.AltetoTrialStarted = False
                        ' A refused trial leaves the flag false, so the constructor offers Start
                        ' Trial again on the next open.
                        My.Settings.Save()
                        MessageBox.Show("You have not successfully started your trial of Alteto! 2010 v2.0. Please attempt to start your trial again.", "Trial not started successfully", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show("You have not successfully started your trial of Alteto! 2010 v2.0 due to the following errors: " + Environment.NewLine() + ex.Message + Environment.NewLine() + ex.StackTrace, "Trial not started successfully", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
           
        End If
    End Sub

    ''' <summary>
    ''' If the EULA has not been accepted, the click does nothing and shows no message. Acceptance
    ''' is only gathered through StartTrialBarButtonItem_ItemClick.
    ''' </summary>
    Private Sub RegisterBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RegisterBarButtonItem.ItemClick
        'Registration requires that the EULA has been accepted.
        If My.Settings.AltetoEULAAccepted Then
            Try
                ' A key that is empty or whitespace after Trim gets the same failure message as a
                ' rejected key, without contacting the service.
                If Not String.IsNullOrEmpty(Me.RegistrationTextBox.Text.Trim) Then
                    Dim altetoGVObject = New AltetoGVL
                    If altetoGVObject.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword) Then
                        ' The untrimmed text is what gets sent and saved, so surrounding spaces
                        ' are kept in the key.
                        If altetoGVObject.Register("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, altetoMACAddress, Me.RegistrationTextBox.Text) Then
                            'Registration successful: save the registration key.
                            My.Settings.AltetoRegistrationKey = Me.RegistrationTextBox.Text
                            My.Settings.Save()
                            ' Locks the controls the same way the constructor's
                            ' trial-started-with-key branch does.
                            Me.RegistrationTextBox.Enabled = False
                            Me.RegisterBarButtonItem.Enabled = False
                            MessageBox.Show("You have successfully registered Alteto! 2010 v2.0. Please restart Outlook for your new Alteto! settings to take effect.", "Registered successfully", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                        Else
                            'Registration unsuccessful: empty the reg key
                            Me.RegistrationTextBox.Clear()
                            ' Clearing the saved key returns the constructor to the
                            ' register-enabled branch, so the user can try again after reopening.
                            My.Settings.AltetoRegistrationKey = ""
                            My.Settings.Save()
                            MessageBox.Show("You have not successfully registered Alteto! 2010 v2.0. Please attempt to register Alteto! 2010 again.", "Registration failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Else
                    MessageBox.Show("You have not successfully registered Alteto! 2010 v2.0. Please attempt to register Alteto! 2010 again.", "Registration failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Catch ex As Exception
                MessageBox.Show("You have not successfully registered Alteto! 2010 v2.0 due to the following errors: " + Environment.NewLine() + ex.Message + Environment.NewLine() + ex.StackTrace, "Registration failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
         
        End If
    End Sub

    Private Sub UpdateAccountInfoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateAccountInfoButton.Click
        'Update GV account info
        My.Settings.AltetoGVUsername = Me.GVUsernameTextBox.Text
        My.Settings.AltetoGVPassword = Me.GVPasswordMaskedTextBox.Text
        My.Settings.Save()
        'Disable the edit controls since a save was user initiated.
        Me.UpdateAccountInfoButton.Enabled = False
        ' These are disabled before the checkbox is unchecked, because its CheckedChanged handler
        ' reacts only to checking.
        Me.GVUsernameTextBox.Enabled = False
        Me.GVPasswordMaskedTextBox.Enabled = False
        'Enable the login test button
        Me.TestGVLoginBarButtonItem.Enabled = True
        'Uncheck the 'Update Account Info' checkbox.
        Me.UpdateGVCheckBox.CheckState = CheckState.Unchecked
    End Sub

    Private Sub UpdateGVInfoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateGVInfoButton.Click
        'save any data post info in options text boxes/combobox.
        My.Settings.AltetoPreferredCallBackNumber = Me.ForwardingNumberComboBox.Text
        My.Settings.Save()
        ' The date must be strictly earlier than now. For example, a date yesterday passes and a
        ' date tomorrow shows the error.
        If earliestRetrievalDateTimePicker.Value < System.DateTime.Now Then
            ' Stored through conversion to string in the current culture, which is the form the
            ' constructor parses.
            My.Settings.AltetoRetrievalDateLimit = earliestRetrievalDateTimePicker.Value()
            My.Settings.Save()
        Else
            MessageBox.Show(" You have selected a date that is not in the past for your 'Earliest Retrieval Date'. Please set your earliest retrieval date to a past date to continue.", "Invalid earliest retrieval date", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returning here leaves the edit controls enabled so the user can correct the date.
            Exit Sub
        End If
       

        ' Relocks the fields opened by GVConfigCheckBox_CheckedChanged. Unchecking afterwards does
        ' nothing in that handler, which reacts only to checking.
        Me.ForwardingNumberComboBox.Enabled = False
        Me.earliestRetrievalDateTimePicker.Enabled = False
        Me.GVNumberTextBox.Enabled = False
        Me.UpdateGVInfoButton.Enabled = False
        Me.GVConfigCheckBox.CheckState = CheckState.Unchecked
    End Sub

    Private Sub GVConfigCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GVConfigCheckBox.CheckedChanged
        ' Mirrors UpdateGVCheckBox_CheckedChanged: checking unlocks the fields, and
        ' UpdateGVInfoButton_Click relocks them.
        If Me.GVConfigCheckBox.CheckState() = CheckState.Checked Then
            Me.ForwardingNumberComboBox.Enabled = True
            Me.earliestRetrievalDateTimePicker.Enabled = True
            Me.GVNumberTextBox.Enabled = True
            Me.UpdateGVInfoButton.Enabled = True
        End If
    End Sub
    Private Sub purchaseAltetoBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles purchaseAltetoBarButtonItem.ItemClick
        Try
            ' Process.Start hands the address to the shell, which opens it with the default
            ' handler, usually the browser.
            System.Diagnostics.Process.Start("http://www.vendor-site.example/purchase/")
        Catch ex As Exception
            ' Any failure to launch is reported with its stack trace instead of propagating out of
            ' the click handler.
            MsgBox(ex.Message + Environment.NewLine + ex.StackTrace)
        End Try
    End Sub
End Class
