''' <summary>
''' Exercises the options window and the EULA dialog against My.MySettings.Default, whose values
''' outlive a single test, so several tests restore what they changed before ending. Account tests
''' save a user name and password and then read the captions that Answer returns after Test Login.
''' Other tests click through the callback and retrieval-date update, trial start and registration,
''' and check both the boxes shown and the stored settings.
''' </summary>
<Collection("Add-in")>
Public Class OptionsTests
    ''' <summary>
    ''' One shared settings object: what a test writes here is seen by the window and by later
    ''' tests.
    ''' </summary>
    Private ReadOnly _settings As AltetoRC1.My.MySettings = AltetoRC1.My.MySettings.Default

    Public Sub New(fixture As AddInFixture)
    End Sub

    ''' <summary>
    ''' The window is created inside Answer so any box it shows while loading gets answered, then
    ''' shown and pumped so its pending window messages are handled before use.
    ''' </summary>
    Private Shared Function OpenOptions() As AltetoOptions
        Dim options As AltetoOptions = Nothing
        AddInFixture.Answer(Sub() options = New AltetoOptions())
        options.Show()
        AddInFixture.Pump()
        Return options
    End Function

    ''' <summary>
    ''' Ticks the update box, enters the fixture account with the given password, saves it, then
    ''' returns what Test Login shows, so each call tests the password just saved.
    ''' </summary>
    Private Shared Function SaveAccount(options As AltetoOptions, password As String) As List(Of String)
        options.UpdateGVCheckBox.Checked = True
        options.GVUsernameTextBox.Text = AddInFixture.Email
        options.GVPasswordMaskedTextBox.Text = password
        options.UpdateAccountInfoButton.PerformClick()
        Return AddInFixture.Answer(Sub() options.TestGVLoginBarButtonItem.PerformClick())
    End Function

    <Fact>
    Public Sub UpdateAccountAndTestLogin_ShowTheNumberAndForwardingNumbers_OrTheFailure()
        Dim options As AltetoOptions = OpenOptions()
        ' A wrong password is still saved, and the login test reports failure.
        Assert.Equal({"Unsuccessful login test"}, SaveAccount(options, "wrong"))
        Assert.Equal("wrong", _settings.AltetoGVPassword)
        Assert.Equal({"Successful login test"}, SaveAccount(options, AddInFixture.Password))
        Assert.Equal(AddInFixture.Password, _settings.AltetoGVPassword)
        ' The settings file that Save wrote holds no plain password.
        Dim userConfigs = IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories).Where(Function(f) f.Contains("AltetoRC1.Tests"))
        Assert.NotEmpty(userConfigs)
        Assert.All(userConfigs, Sub(f) Assert.DoesNotContain(AddInFixture.Password, IO.File.ReadAllText(f)))
        Assert.Equal("5559870000", options.GVNumberTextBox.Text)
        ' The combo holds the account's forwarding entries in this order, a chat entry included.
        Assert.Equal({"15552010099", "Gmail Chat - alteto.tester@gmail.com"}, options.ForwardingNumberComboBox.Items.Cast(Of String)())
        options.Close()
    End Sub

    <Fact>
    Public Sub UpdateGoogleVoiceInfo_SavesTheCallbackNumber_AndRefusesADateNotInThePast()
        Dim options As AltetoOptions = OpenOptions()
        ' Saved so it can be put back at the end.
        Dim retrievalDateLimit As String = _settings.AltetoRetrievalDateLimit
        options.GVConfigCheckBox.Checked = True
        options.ForwardingNumberComboBox.SelectedIndex = 1
        ' A date one day ahead is refused and the stored limit stays as it was.
        options.earliestRetrievalDateTimePicker.Value = Now.AddDays(1)
        Assert.Equal({"Invalid earliest retrieval date"}, AddInFixture.Answer(Sub() options.UpdateGVInfoButton.PerformClick()))
        Assert.Equal(retrievalDateLimit, _settings.AltetoRetrievalDateLimit)
        options.earliestRetrievalDateTimePicker.Value = Now.AddDays(-10)
        Assert.Empty(AddInFixture.Answer(Sub() options.UpdateGVInfoButton.PerformClick()))
        Assert.Equal("Gmail Chat - alteto.tester@gmail.com", _settings.AltetoPreferredCallBackNumber)
        ' Only the date part is compared, since the picker's time of day differs from Now at this
        ' point.
        Assert.Equal(Now.AddDays(-10).Date, CDate(_settings.AltetoRetrievalDateLimit).Date)
        options.Close()
        ' Restores the callback number and date limit for later tests.
        _settings.AltetoPreferredCallBackNumber = "15552010099"
        _settings.AltetoRetrievalDateLimit = retrievalDateLimit
    End Sub

    <Fact>
    Public Sub StartTrialAfterTheEula_AndRegister_AreRefusedByTheLicenceServer()
        ' Cleared so Start Trial goes through the EULA first.
        _settings.AltetoTrialStarted = False
        Dim options As AltetoOptions = OpenOptions()
        Dim agree As Action(Of Form) =
            Sub(dialog)
                ' Agrees in the EULA dialog; any other dialog is closed with OK.
                If TypeOf dialog Is AltetoEULA Then CType(dialog, AltetoEULA).AgreeButton.PerformClick() Else dialog.DialogResult = DialogResult.OK
            End Sub
        ' The EULA opens and its acceptance is stored, but the licence server's refusal leaves the
        ' trial not started.
        Assert.Equal({"Alteto! 2010 EULA", "Trial not started successfully"}, AddInFixture.Answer(Sub() options.StartTrialBarButtonItem.PerformClick(), agree))
        Assert.True(_settings.AltetoEULAAccepted)
        Assert.False(_settings.AltetoTrialStarted)
        options.Close()

        ' Registration is offered once a trial has started: the test begins behind that check.
        _settings.AltetoTrialStarted = True
        options = OpenOptions()
        ' Both an empty key and a made-up key fail, and the stored key stays an empty string.
        Assert.Equal({"Registration failed"}, AddInFixture.Answer(Sub() options.RegisterBarButtonItem.PerformClick()))
        options.RegistrationTextBox.Text = "ABCD-1234"
        Assert.Equal({"Registration failed"}, AddInFixture.Answer(Sub() options.RegisterBarButtonItem.PerformClick()))
        Assert.Equal("", _settings.AltetoRegistrationKey)
        options.Close()
        _settings.AltetoTrialStarted = False
    End Sub

    <Fact>
    Public Sub Eula_AgreeAndCancel_SetTheAcceptanceAndItsDate()
        Dim eula As New AltetoEULA()
        eula.Show()
        Assert.Contains("End User License Agreement", eula.EndUserLicenseRichTextBox.Text)
        eula.AgreeButton.PerformClick()
        Assert.True(_settings.AltetoEULAAccepted)
        ' Agree stores True with today's date; Cancel then stores False and clears the date to an
        ' empty string.
        Assert.Equal(Now.Date, CDate(_settings.AltetoEULAAcceptedDate).Date)
        eula = New AltetoEULA()
        eula.Show()
        eula.CancelEulaButton.PerformClick()
        Assert.False(_settings.AltetoEULAAccepted)
        Assert.Equal("", _settings.AltetoEULAAcceptedDate)
    End Sub
End Class
