Imports IxbeRel

<Collection("Add-in")>
Public Class WindowTests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub BroadcastsWindow_ShowsTheSchedules_TheFocusedRecipients_AndDeletes()
        ' Three days ahead, so the sender leaves it alone while the window lists it.
        Dim schedule As New AltetoSchedule With {.altetoExecutionTime = Now.AddDays(3).Date, .altetoScheduleMessage = "Listed " & Guid.NewGuid().ToString("N"),
            .altetoRecipients = New List(Of AltetoContact) From {New AltetoContact With {.altetoCellPhoneNumber = "5553200001"}},
            .altetoAttachments = New List(Of AltetoAttachment) From {New AltetoAttachment With {.altetoFileName = "agenda.pdf", .altetoFileLocation = "C:\docs\agenda.pdf"}}}
        AltetoScheduledBroadcastController.CreateAltetoSchedule(schedule)
        Dim window As New AltetoBroadcastsWindow()
        window.Show()
        Dim rows As List(Of Object) = AddInFixture.Rows(window.BroadcastsGridControl)
        Assert.Contains(schedule, rows)
        ' Focusing the schedule's row fills both side lists from that schedule's recipients and
        ' attachments.
        AddInFixture.SelectRows(window.BroadcastsGridControl, rows.IndexOf(schedule))
        Assert.Equal({"5553200001"}, window.RecipientsListBoxControl.Items.Cast(Of AltetoContact)().Select(Function(c) c.altetoCellPhoneNumber))
        Assert.Equal({"agenda.pdf"}, window.AttachmentsListBoxControl.Items.Cast(Of AltetoAttachment)().Select(Function(a) a.altetoFileName))
        ' The list boxes show each item as its phone number or file name.
        Assert.Equal("5553200001", window.RecipientsListBoxControl.GetItemText(window.RecipientsListBoxControl.Items(0)))
        Assert.Equal("agenda.pdf", window.AttachmentsListBoxControl.GetItemText(window.AttachmentsListBoxControl.Items(0)))

        ' Delete removes the focused schedule from the grid and its file from the queue.
        window.DeleteBroadcastBarButtonItem.PerformClick()
        Assert.DoesNotContain(schedule, AddInFixture.Rows(window.BroadcastsGridControl))
        Assert.DoesNotContain(IO.Directory.GetFiles(_fixture.Queue, "*.xml"), Function(f) IO.File.ReadAllText(f).Contains(schedule.altetoScheduleMessage))

        ' Created after the window opened, so it appears only once Refresh reloads the grid.
        Dim later As New AltetoSchedule With {.altetoExecutionTime = Now.AddDays(4).Date, .altetoScheduleMessage = "Refreshed " & Guid.NewGuid().ToString("N"), .altetoRecipients = New List(Of AltetoContact)}
        AltetoScheduledBroadcastController.CreateAltetoSchedule(later)
        window.RefreshBroadcastsBarButtonItem.PerformClick()
        Assert.Contains(later, AddInFixture.Rows(window.BroadcastsGridControl))
        window.Close()
        AltetoScheduledBroadcastController.DeleteAltetoSchedule(later)
    End Sub

    Private Shared Function Messages(grid As DevExpress.XtraGrid.GridControl) As List(Of AltetoMessage)
        Return AddInFixture.Rows(grid).Cast(Of AltetoMessage)().ToList()
    End Function

    <Fact>
    Public Sub MessagesWindow_FillsItsTabs_ShowsTheRowsContact_AndExports()
        Dim window As New AltetoMessagesWindow()
        window.Show()
        ' A 1.5-second pump gives the window's first load time to fill the tab grids.
        AddInFixture.Pump(1500)
        Assert.All(Messages(window.TextActivitiesGridControl), Sub(m) Assert.Equal("Text", m.mType))
        Assert.Contains(Messages(window.TextActivitiesGridControl), Function(m) m.mData = "Package delivered.")
        ' The phone tab holds exactly three kinds of entry: missed, placed and received calls.
        Assert.Equal({"Missed", "Placed", "Received"}, Messages(window.PhoneActivitiesGridControl).Select(Function(m) m.mType).Distinct().OrderBy(Function(t) t))
        Assert.Equal("(555) 201-0003", Messages(window.VoicemailActivitiesGridControl).Single().mFrom)
        ' The all-activities tab has as many rows as the controller's message list.
        Assert.Equal(CType(AltetoController._altetoMessages, List(Of AltetoMessage)).Count, Messages(window.AllActivitiesGridControl).Count)

        window.ContactXtraTabControl.SelectedTabPage = window.TextsXtraTabPage
        Dim texts As List(Of AltetoMessage) = Messages(window.TextActivitiesGridControl)
        ' Focusing a text from a number that belongs to a contact shows that contact's name and
        ' enables Open.
        AddInFixture.SelectRows(window.TextActivitiesGridControl, texts.FindIndex(Function(m) m.mFrom = "(555) 201-0001"))
        Assert.Equal("Ann Smith", window.contactNameLabel.Text)
        Assert.True(window.OpenContactButton.Enabled)
        window.OpenContactButton.PerformClick()
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) f.Text = "Ann Smith - Contact")
        Dim numbers As String() = Nothing
        ' Handles the dialer that Respond opens: copies its number list, then closes it.
        Dim readNumbers As Action(Of Form) =
            Sub(dialer)
                numbers = CType(dialer, AltetoDialerWindow).TelephoneNumbersComboBox.Items.Cast(Of String)().ToArray()
                dialer.Close()
            End Sub
        Assert.Equal({"Alteto! Phone: Ann Smith"}, AddInFixture.Answer(Sub() window.RespondtoTextBarButtonItem.PerformClick(), readNumbers))
        ' The dialer lists every number of the contact, each labelled by kind, in this order.
        Assert.Equal({"Home: (555) 201-2001", "Mobile: (555) 201-0001", "Work: (555) 201-1001"}, numbers)

        AddInFixture.SelectRows(window.TextActivitiesGridControl, texts.FindIndex(Function(m) m.mData = "Package delivered."))
        ' A number in no contact shows "Unknown Contact" and disables Open; New Contact then opens
        ' an untitled contact form holding the number as plain digits.
        Assert.Equal("Unknown Contact", window.contactNameLabel.Text)
        Assert.False(window.OpenContactButton.Enabled)
        window.createContactButton.PerformClick()
        Dim newContact As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Text = "Untitled - Contact")
        Assert.Contains(newContact.Controls(0).Controls.OfType(Of TextBox)(), Function(t) t.Text = "5552010008")
        Assert.Equal({"Alteto! Phone: Unknown Contact"}, AddInFixture.Answer(Sub() window.ReturnCallBarButtonItem.PerformClick(), Sub(dialer) dialer.Close()))

        window.ContactXtraTabControl.SelectedTabPage = window.VoicemailsXtraTabPage
        Assert.True(window.PlayVoicemailBarButtonItem.Enabled)
        ' An unknown id shows "Voicemail not available".
        Assert.Equal({"Voicemail not available"}, AddInFixture.Answer(Sub() AltetoMessagesWindow.PlayAltetoMessageVoiceMail("no-such-voicemail")))

        Dim workbook As String = IO.Path.Combine(_fixture.Queue, "activities.xlsx")
        AddInFixture.Answer(Sub() window.ExportActivitiesBarButtonItem.PerformClick(), AddInFixture.ChooseFile(workbook))
        ' Export leaves the refresh timer stopped.
        Assert.False(window.AltetoMessageCheckTimer.Enabled)
        Using package As New OfficeOpenXml.ExcelPackage(New IO.FileInfo(workbook))
            Dim sheet As OfficeOpenXml.ExcelWorksheet = package.Workbook.Worksheets(1)
            ' The sheet has one row more than the all-activities grid, and some cell holds a known
            ' text.
            Assert.Equal(Messages(window.AllActivitiesGridControl).Count + 1, sheet.Dimension.End.Row)
            Assert.Contains(Enumerable.Range(1, sheet.Dimension.End.Row), Function(r) Enumerable.Range(1, sheet.Dimension.End.Column).Any(Function(c) CStr(sheet.Cells(r, c).Value) = "Package delivered."))
        End Using
        ' Refresh restarts the timer and Pause stops it again.
        window.RefreshActivitiesBarButtonItem.PerformClick()
        Assert.True(window.AltetoMessageCheckTimer.Enabled)
        window.PauseRefreshBarButtonItem.PerformClick()
        Assert.False(window.AltetoMessageCheckTimer.Enabled)
        window.Close()
    End Sub

    <Fact>
    Public Sub MessagesWindow_WithNoFocusedRow_PlaysNoVoicemail_AndOpensNoDialer()
        Dim window As New AltetoMessagesWindow()
        window.Show()
        ' Before the first refresh, no grid has a row.
        Assert.Equal({"Voicemail not available"}, AddInFixture.Answer(Sub() window.PlayVoicemailBarButtonItem.PerformClick()))
        ' With no focused row, Call and Respond open nothing and show no box.
        Assert.Empty(AddInFixture.Answer(Sub() window.ReturnCallBarButtonItem.PerformClick()))
        Assert.Empty(AddInFixture.Answer(Sub() window.RespondtoTextBarButtonItem.PerformClick()))
        window.Close()
    End Sub

    <Fact>
    Public Sub Dialer_KeysInANumber_CallsAndTextsIt()
        Dim dialer As New AltetoDialerWindow(New List(Of String), "New Contact")
        dialer.Show()
        ' Each digit clicks the button named "Button" followed by that digit.
        For Each digit As Char In "5553300001"
            dialer.Controls.OfType(Of Button)().Single(Function(b) b.Name = "Button" & digit).PerformClick()
        Next
        ' An eleventh digit is refused with a box and the number stays at ten digits.
        Assert.Equal({"Phone number is 10 digits already"}, AddInFixture.Answer(Sub() dialer.Button7.PerformClick()))
        Assert.Equal("5553300001", dialer.TelephoneNumbersComboBox.Text)

        Assert.Equal({"Call initiated by Alteto!"}, AddInFixture.Answer(Sub() dialer.CallButton.PerformClick()))
        dialer.TextMessageTextBox.Text = "Dialer hello"
        Assert.Empty(AddInFixture.Answer(Sub() dialer.TextButton.PerformClick()))
        ' Sending clears the text box; the recorded text is the typed one followed by one space.
        Assert.Equal("", dialer.TextMessageTextBox.Text)
        Dim received As List(Of AltetoMessage) = AddInFixture.StandInMessages()
        ' Both the call and the text are recorded against the formatted number "(555) 330-0001".
        Assert.Contains(received, Function(m) m.mType = "Placed" AndAlso m.mTo = "(555) 330-0001")
        Assert.Contains(received, Function(m) m.mType = "Text" AndAlso m.mTo = "(555) 330-0001" AndAlso m.mData = "Dialer hello ")

        dialer.ClearPhoneNumberBarButtonItem.PerformClick()
        Assert.Equal("", dialer.TelephoneNumbersComboBox.Text)
        ' With the number cleared, Call shows "Calling issue".
        Assert.Equal({"Calling issue"}, AddInFixture.Answer(Sub() dialer.CallButton.PerformClick()))
        dialer.Close()
    End Sub

    <Fact>
    Public Sub Dialer_ForAContact_ShowsItsActivities()
        ' Given a Mobile entry, the dialer preselects it, and Button1 starts disabled.
        Dim dialer As New AltetoDialerWindow(New List(Of String) From {"Home: (555) 201-2001", "Mobile: (555) 201-0001"}, "Ann Smith")
        dialer.Show()
        Assert.Equal("Alteto! Phone: Ann Smith", dialer.Text)
        Assert.Equal("Mobile: (555) 201-0001", dialer.TelephoneNumbersComboBox.Text)
        Assert.False(dialer.Button1.Enabled)
        Dim activities As List(Of AltetoMessage) = Messages(dialer.ContactActivitiesGridControl)
        Assert.Contains(activities, Function(m) m.mData = "Are we still on for Friday?")
        Assert.Contains(activities, Function(m) m.mData = "Yes, 7 pm & I'll bring the slides.")
        ' Every activity shown has the mobile number as sender or receiver.
        Assert.All(activities, Sub(m) Assert.Contains("(555) 201-0001", {m.mFrom, m.mTo}))
        dialer.Close()
    End Sub

    <Fact>
    Public Sub Dialer_WhoseRefreshFails_WarnsOnce_AndPausesRefresh()
        Dim messages As List(Of AltetoMessage) = AltetoController._altetoMessages
        ' Added to the shared list so the dialer's activity refresh meets a message with no mTo.
        Dim broken As New AltetoMessage With {.mId = "no-number", .mType = "Placed", .mFrom = "Me", .mTo = Nothing, .mDate = Now.ToString()}
        messages.Add(broken)
        ' Finally removes the message even when an assertion fails, so later tests see the list as
        ' before.
        Try
            Dim dialer As AltetoDialerWindow = Nothing
            ' Constructing the dialer already refreshes and warns once; showing it and pumping 2.5
            ' s warns once more, after which the timer is off and manual Refresh stays enabled.
            Assert.Equal({"Refresh Activities issue"}, AddInFixture.Answer(Sub() dialer = New AltetoDialerWindow(New List(Of String) From {"Mobile: (555) 201-0001"}, "Ann Smith")))
            Assert.Equal({"Refresh Activities issue"}, AddInFixture.Answer(Sub()
                                                                                 dialer.Show()
                                                                                 AddInFixture.Pump(2500)
                                                                             End Sub))
            Assert.False(dialer.TimerMessageCheckTimer.Enabled)
            Assert.True(dialer.RefreshActivitiesBarButtonItem.Enabled)
            dialer.Close()
        Finally
            messages.Remove(broken)
        End Try
    End Sub

    <Fact>
    Public Sub ANewText_IsFoundByThePoller_WhoseBalloonOpensTheMessagesWindow()
        ' Sent directly; the poller must then find it, add it to the shared list and show its
        ' balloon.
        Assert.True(New AltetoCommController().TextContact("5553400001", "Poll me"))
        Dim messages As List(Of AltetoMessage) = AltetoController._altetoMessages
        Dim balloonAnswers As Boolean? = Nothing
        Dim until As Date = Now.AddSeconds(40)
        ' ToList takes a copy on each pass because the poller may be adding to the list meanwhile.
        While Not (messages.ToList().Any(Function(m) m.mTo = "(555) 340-0001") AndAlso balloonAnswers.HasValue) AndAlso Now < until
            Dim shownBalloon As InvisiWindow = Application.OpenForms.OfType(Of InvisiWindow)().FirstOrDefault()
            ' The balloon runs on the add-in's thread, whose loop answers it.
            If shownBalloon IsNot Nothing AndAlso Not balloonAnswers.HasValue Then balloonAnswers = shownBalloon.BeginInvoke(New Func(Of Boolean)(Function() True)).AsyncWaitHandle.WaitOne(1000)
            AddInFixture.Pump(100)
        End While
        Assert.Contains(messages.ToList(), Function(m) m.mTo = "(555) 340-0001" AndAlso m.mData = "Poll me")
        Assert.True(balloonAnswers)

        ' Set while the poller shows the balloon: the passes that the service refuses leave the poller running.
        Dim settings = AltetoRC1.My.MySettings.Default
        ' The wrong stored password makes the poller's passes fail during the 15-second pump,
        ' while this separate AltetoGVL logs in with the fixture's real password to send.
        settings.AltetoGVPassword = "wrong"
        Dim gvl As New AltetoGVL()
        gvl.Login("YOUR_SHARED_KEY", AddInFixture.Email, AddInFixture.Password)
        gvl.SendTextMessage("YOUR_SHARED_KEY", "5553400002", "Poll me again")
        AddInFixture.Pump(15000)
        ' With the password restored, the poller must pick up the second text within 40 seconds.
        settings.AltetoGVPassword = AddInFixture.Password
        until = Now.AddSeconds(40)
        While Not messages.ToList().Any(Function(m) m.mTo = "(555) 340-0002") AndAlso Now < until
            AddInFixture.Pump(100)
        End While
        Assert.Contains(messages.ToList(), Function(m) m.mTo = "(555) 340-0002" AndAlso m.mData = "Poll me again")

        Dim balloon As New InvisiWindow()
        ' The click handler is private, so it is invoked by reflection with the balloon as sender;
        ' it must open exactly one messages window.
        GetType(InvisiWindow).GetMethod("NewMessagesNotifyIcon_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(balloon, {balloon, EventArgs.Empty})
        Dim opened As AltetoMessagesWindow = Application.OpenForms.OfType(Of AltetoMessagesWindow)().Single()
        opened.Close()
        balloon.Dispose()
    End Sub
End Class
