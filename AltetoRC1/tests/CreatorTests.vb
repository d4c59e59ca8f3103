''' <summary>
''' Drives the broadcast creator window as a user would: each test shows a new window, fills its
''' recipient grid by clicking Add Recipients with a names-dialog reply passed to
''' AddInFixture.Answer, and reads the grids back through AddInFixture.Rows. Answer runs the given
''' action, answers any dialog it opens with the supplied handler, and returns strings that the
''' tests compare with expected message captions, an empty list meaning none. The sending tests then
''' check the received texts, and the scheduling test reads the queue XML file and removes its
''' schedule from _scheduledClamrs at the end.
''' </summary>
<Collection("Add-in")>
Public Class CreatorTests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    ''' <summary>
    ''' Shows a new creator and clicks Add Recipients only when names are given, so OpenCreator()
    ''' starts with an empty grid.
    ''' </summary>
    Private Shared Function OpenCreator(ParamArray names() As String) As AltetoCreatorWindow
        Dim creator As New AltetoCreatorWindow()
        creator.Show()
        If names.Length > 0 Then AddInFixture.Answer(Sub() creator.AddRecipientsBarButtonItem.PerformClick(), AddInFixture.PickNames(names))
        Return creator
    End Function

    ''' <summary>
    ''' Reads the rows in grid order as full names, so assertions check order as well as content.
    ''' </summary>
    Private Shared Function Names(creator As AltetoCreatorWindow) As String()
        Return AddInFixture.Rows(creator.AltetoBroadCastRecipGridControl).Select(Function(r) CType(r, AltetoContact).altetoContactFullName).ToArray()
    End Function

    <Fact>
    Public Sub AddRecipients_FillsTheGridFromTheNamesDialog_AndRemoveDropsTheSelected()
        Dim creator As AltetoCreatorWindow = OpenCreator("Ann Smith", "Bob Jones", "Family")
        ' Three picks give four rows: the list expands to its members and the name already picked
        ' is not added twice.
        Assert.Equal({"Ann Smith", "Bob Jones", "Carl Diaz", "Grandma"}, Names(creator))
        ' A second Add appends to the existing rows instead of replacing them.
        AddInFixture.Answer(Sub() creator.AddRecipientsBarButtonItem.PerformClick(), AddInFixture.PickNames("Sales Team"))
        Assert.Equal({"Ann Smith", "Bob Jones", "Carl Diaz", "Grandma", "Sales Cell"}, Names(creator))
        Assert.True(creator.RemoveRecipientsBarButtonItem.Enabled)

        ' Selecting rows 1 and 2 and removing them drops the second and third names; the other
        ' three keep their order.
        AddInFixture.SelectRows(creator.AltetoBroadCastRecipGridControl, 1, 2)
        creator.RemoveRecipientsBarButtonItem.PerformClick()
        Assert.Equal({"Ann Smith", "Grandma", "Sales Cell"}, Names(creator))
        creator.Close()
    End Sub

    <Fact>
    Public Sub Attachments_AreAddedFromTheFileDialog_AndRemoved()
        Dim creator As AltetoCreatorWindow = OpenCreator()
        ' A real file in the fixture's queue folder, so the file chooser returns an existing path.
        Dim plan As String = IO.Path.Combine(_fixture.Queue, "plan.txt")
        IO.File.WriteAllText(plan, "plan")
        AddInFixture.Answer(Sub() creator.AddAttachmentButton.PerformClick(), AddInFixture.ChooseFile(plan))
        ' Choosing the same file twice must still leave one row.
        AddInFixture.Answer(Sub() creator.AddAttachmentButton.PerformClick(), AddInFixture.ChooseFile(plan))
        Dim attachment As AltetoAttachment = AddInFixture.Rows(creator.AttachmentsGridControl).Cast(Of AltetoAttachment)().Single()
        Assert.Equal(plan, attachment.altetoFileLocation)
        ' EndsWith accepts a stored name that is the bare file name or any longer string ending in
        ' it.
        Assert.EndsWith("plan.txt", attachment.altetoFileName)
        Assert.True(creator.RemoveAttachmentButton.Enabled)
        AddInFixture.SelectRows(creator.AttachmentsGridControl, 0)
        creator.RemoveAttachmentButton.PerformClick()
        Assert.Empty(AddInFixture.Rows(creator.AttachmentsGridControl))
        ' Remove is disabled again once the grid is empty.
        Assert.False(creator.RemoveAttachmentButton.Enabled)
        creator.Close()
    End Sub

    <Fact>
    Public Sub TheCharacterCount_TurnsRedPast160()
        Dim creator As AltetoCreatorWindow = OpenCreator()
        ' 160 characters shows "160 Characters" in black; the 161st character turns the label red.
        creator.smsAltetoTextBox.Text = New String("a"c, 160)
        Assert.Equal("160 Characters", creator.altetoSMSCharCountLabel.Text)
        Assert.Equal(Color.Black, creator.altetoSMSCharCountLabel.ForeColor)
        creator.smsAltetoTextBox.Text = New String("a"c, 161)
        Assert.Equal(Color.Red, creator.altetoSMSCharCountLabel.ForeColor)
        creator.Close()
    End Sub

    <Fact>
    Public Sub BroadcastNow_TextsTheRecipientsWithTheInvite_AndCloses()
        Dim creator As AltetoCreatorWindow = OpenCreator("Family", "Sales Team", "Dana Wells")
        ' With recipients but no text, Broadcast Now shows "Broadcast needs editing" and the
        ' window stays open.
        Assert.Equal({"Broadcast needs editing"}, AddInFixture.Answer(Sub() creator.AltetoNowBarButtonItem.PerformClick()))
        Dim message As String = "Creator " & Guid.NewGuid().ToString("N")
        creator.smsAltetoTextBox.Text = message
        ' An empty list means no box appeared, and the window has disposed itself after sending.
        Assert.Empty(AddInFixture.Answer(Sub() creator.AltetoNowBarButtonItem.PerformClick()))
        Assert.True(creator.IsDisposed)
        Dim received As List(Of IxbeRel.AltetoMessage) = AddInFixture.StandInMessages()
        ' Six numbers: the members of both lists plus the Exchange user, each receiving both the
        ' message and the invite.
        For Each number As String In {"(555) 201-0001", "(555) 201-0003", "(555) 201-0006", "(555) 201-0002", "(555) 201-0007", "(555) 201-0004"}
            Assert.Contains(received, Function(m) m.mTo = number AndAlso m.mData = message)
            Assert.Contains(received, Function(m) m.mTo = number AndAlso m.mData.StartsWith("Please join my flash conference call at: 5559870000."))
        Next
    End Sub

    <Fact>
    Public Sub Schedule_WritesTheQueueFile_AtLeastTwoMinutesAhead()
        Dim creator As AltetoCreatorWindow = OpenCreator("Ann Smith")
        creator.smsAltetoTextBox.Text = "Scheduled " & Guid.NewGuid().ToString("N")
        ' After Schedule the button is disabled, and with no day or time chosen, sending is
        ' refused with "Invalid Date and Time".
        creator.ScheduleAltetoBarButtonItem.PerformClick()
        Assert.False(creator.ScheduleAltetoBarButtonItem.Enabled)
        Assert.Equal({"Invalid Date and Time"}, AddInFixture.Answer(Sub() creator.AltetoNowBarButtonItem.PerformClick()))

        ' Three minutes ahead clears the two-minute minimum; the same value feeds both the day and
        ' the time editors.
        Dim due As Date = Now.AddMinutes(3)
        creator.AltetoDayBarEditItem.EditValue = due
        creator.AltetoTimeBarEditItem.EditValue = due
        Assert.Empty(AddInFixture.Answer(Sub() creator.AltetoNowBarButtonItem.PerformClick()))
        Assert.True(creator.IsDisposed)
        Dim written As XElement = IO.Directory.GetFiles(_fixture.Queue, "*.xml").Select(Function(f) XElement.Load(f)).
            Single(Function(x) x.Element("altetoItemConfig").Element("altetoItemMessageConfigValue").Value = creator.smsAltetoTextBox.Text)
        ' Compared in "g" format, which has no seconds, so seconds lost in the file do not matter.
        Assert.Equal(due.ToString("g"), CDate(written.Element("altetoItemConfig").Element("altetoItemStartConfigValue").Value).ToString("g"))
        ' Here the number is stored in the "(555) …" form taken from the contact, without a
        ' leading "1 ".
        Assert.Equal("(555) 201-0001", written.Element("recipientsConfig").Element("recipientConfigValue").Value)
        Assert.Equal("True", written.Element("altetoItemConfig").Element("altetoItemSendInvitesConfigValue").Value)
        Dim schedules As List(Of AltetoSchedule) = AltetoScheduledBroadcastController._scheduledClamrs
        ' Deletes the new schedule so the sender does not broadcast it while later tests run.
        AltetoScheduledBroadcastController.DeleteAltetoSchedule(schedules.Single(Function(s) s.altetoScheduleMessage = creator.smsAltetoTextBox.Text))
    End Sub
End Class
