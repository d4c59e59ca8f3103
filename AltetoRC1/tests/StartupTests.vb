Imports IxbeRel

<Collection("Add-in")>
Public Class StartupTests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub Startup_MakesTheQueue_LoadsSchedules_AndFetchesMessages()
        ' Startup has created the Voicemails subfolder and removed the past schedule's file, and
        ' that schedule's message is not in the list.
        Assert.True(IO.Directory.Exists(IO.Path.Combine(_fixture.Queue, "Voicemails")))
        Assert.False(IO.File.Exists(_fixture.PastSchedule))
        Dim schedules As List(Of AltetoSchedule) = AltetoScheduledBroadcastController._scheduledClamrs
        ' Single asserts exactly one loaded schedule has this message, with its one recipient and
        ' one attachment read back from its file.
        Dim loaded As AltetoSchedule = schedules.Single(Function(s) s.altetoScheduleMessage = "Tomorrow's news")
        Assert.Equal("(555) 201-0001", loaded.altetoRecipients.Single().altetoCellPhoneNumber)
        Assert.Equal("plan.pdf", loaded.altetoAttachments.Single().altetoFileName)
        Assert.DoesNotContain(schedules, Function(s) s.altetoScheduleMessage = "Yesterday's news")

        Dim messages As List(Of AltetoMessage) = AltetoController._altetoMessages
        ' Fetched messages include one text but not another, and the single voicemail's audio is
        ' saved in Voicemails as its id plus ".mp3".
        Assert.Contains(messages, Function(m) m.mData = "Are we still on for Friday?")
        Assert.DoesNotContain(messages, Function(m) m.mData = "Happy new year!")
        Dim voicemail As AltetoMessage = messages.Single(Function(m) m.mType = "Voicemail")
        Assert.True(IO.File.Exists(IO.Path.Combine(_fixture.Queue, "Voicemails", voicemail.mId & ".mp3")))
    End Sub

    <Fact>
    Public Sub Ribbon_OpensEachWindow()
        Dim ribbon As AltetoRibbon = _fixture.AddIn.CreateRibbon()
        ' Clicks every ribbon button, then Pump lets the windows appear before the open forms are
        ' listed.
        For Each button As Button In {ribbon.NewBroadcastButton, ribbon.BroadcastsButton, ribbon.MessagesButton, ribbon.DialerButton, ribbon.OptionsButton}
            button.PerformClick()
        Next
        AddInFixture.Pump()
        Dim windows As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        For Each windowType As Type In {GetType(AltetoCreatorWindow), GetType(AltetoBroadcastsWindow), GetType(AltetoMessagesWindow), GetType(AltetoDialerWindow), GetType(AltetoOptions)}
            Dim window As Form = windows.First(Function(w) w.GetType() Is windowType)
            window.Close()
        Next
        ' The windows list was copied before the closes; the ribbon's dialer has no contact, so
        ' its caption ends in "Unknown Number".
        Assert.Equal("Alteto! Phone: Unknown Number", windows.OfType(Of AltetoDialerWindow)().First().Text)
    End Sub
End Class
