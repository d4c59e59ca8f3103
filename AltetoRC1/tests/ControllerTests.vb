Imports IxbeRel

<Collection("Add-in")>
Public Class ControllerTests
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    ''' <summary>
    ''' Makes count contacts with only a mobile number, padded to four digits from first:
    ''' Recipients(30, 2) gives "1 (555) 310-0030" and "1 (555) 310-0031". Each test uses its own
    ''' range so its numbers are not confused with other tests' messages.
    ''' </summary>
    Private Shared Function Recipients(first As Integer, count As Integer) As List(Of AltetoContact)
        Return Enumerable.Range(first, count).Select(Function(i) New AltetoContact With {.altetoCellPhoneNumber = "1 (555) 310-" & i.ToString("0000")}).ToList()
    End Function

    <Fact>
    Public Sub BroadcastAlteto_TextsEveryRecipientInBatchesOfFive_WithTheInvite()
        ' A GUID makes the text unique, so this test's messages can be picked out of everything
        ' StandInMessages returns.
        Dim message As String = "Broadcast " & Guid.NewGuid().ToString("N")
        ' Twelve recipients in batches of five means batches of 5, 5 and 2, so the loop below also
        ' checks the short last batch.
        Assert.True(New AltetoBroadcastController().BroadcastAlteto(Recipients(1, 12), New List(Of AltetoAttachment), message, True))
        Dim received As List(Of AltetoMessage) = AddInFixture.StandInMessages()
        For i As Integer = 1 To 12
            ' The sent number drops the leading "1 " that Recipients adds: "1 (555) 310-0001" is
            ' expected as "(555) 310-0001".
            Dim number As String = "(555) 310-" & i.ToString("0000")
            Assert.Contains(received, Function(m) m.mTo = number AndAlso m.mData = message)
            ' Each recipient gets two texts, the message itself and a separate invite, and only
            ' the start of the invite is matched.
            Assert.Contains(received, Function(m) m.mTo = number AndAlso m.mData.StartsWith("Please join my flash conference call at: 5559870000."))
        Next
    End Sub

    <Fact>
    Public Sub BroadcastAlteto_WithoutTheInvite_SendsTheMessageAlone_AndSkipsRecipientsWithoutAMobile()
        Dim message As String = "Plain " & Guid.NewGuid().ToString("N")
        Dim contacts As List(Of AltetoContact) = Recipients(20, 2)
        contacts.Add(New AltetoContact With {.altetoEmailAddress = "no.mobile@example.com"})
        ' Nothing is passed for attachments and must be accepted; the third contact has no mobile
        ' number and must be skipped without the broadcast returning False.
        Assert.True(New AltetoBroadcastController().BroadcastAlteto(contacts, Nothing, message, False))
        ' Filtering on the unique prefix leaves only this test's texts, so the sorted numbers must
        ' be exactly the two mobiles.
        Dim received As List(Of AltetoMessage) = AddInFixture.StandInMessages().Where(Function(m) m.mData.StartsWith(message)).ToList()
        Assert.Equal({"(555) 310-0020", "(555) 310-0021"}, received.Select(Function(m) m.mTo).OrderBy(Function(n) n))
        ' With invites off, no invite may reach the numbers.
        Assert.DoesNotContain(AddInFixture.StandInMessages(), Function(m) m.mTo = "(555) 310-0020" AndAlso m.mData.StartsWith("Please join"))
    End Sub

    <Fact>
    Public Sub SendGroupText_EndsTheMessageWithTheAttachmentLink()
        Dim message As String = "Group " & Guid.NewGuid().ToString("N")
        Dim attachments As New List(Of AltetoAttachment) From {New AltetoAttachment With {.altetoFileName = "plan.pdf", .altetoFileLocation = "C:\docs\plan.pdf"}}
        ' Only the second recipient's text and only its prefix are checked.
        Assert.True(New AltetoCommController().SendGroupText(Recipients(60, 2), attachments, message))
        ' The media server never answers here, so the link is the upload's answer: its error.
        Assert.Contains(AddInFixture.StandInMessages(), Function(m) m.mTo = "(555) 310-0061" AndAlso m.mData.StartsWith(message & " Attachments are located here: "))
    End Sub

    ''' <summary>
    ''' Lists the queue's XML files; counting them before and after each step shows whether a
    ''' schedule file was written or removed.
    ''' </summary>
    Private Function QueueFiles() As String()
        Return IO.Directory.GetFiles(_fixture.Queue, "*.xml")
    End Function

    <Fact>
    Public Sub CreateAndDeleteAltetoSchedule_KeepTheListAndTheQueueFolderInStep()
        Dim schedule As New AltetoSchedule With {.altetoExecutionTime = Now.AddDays(2).Date.AddHours(9), .altetoScheduleMessage = "Quarterly " & Guid.NewGuid().ToString("N"),
            .altetoRecipients = Recipients(30, 2), .altetoSendInvites = True}
        ' Counting first keeps the test valid when startup or other tests have left files in the
        ' queue.
        Dim before As Integer = QueueFiles().Length
        Assert.True(AltetoScheduledBroadcastController.CreateAltetoSchedule(schedule))
        ' Single both finds the file by its message and asserts that no second file carries the
        ' same message.
        Dim written As XElement = QueueFiles().Select(Function(f) XElement.Load(f)).Single(Function(x) x.Element("altetoItemConfig").Element("altetoItemMessageConfigValue").Value = schedule.altetoScheduleMessage)
        ' Recipients are written as given, leading "1 " included.
        Assert.Equal({"1 (555) 310-0030", "1 (555) 310-0031"}, written.Element("recipientsConfig").Elements().Select(Function(e) e.Value))
        Assert.Equal("True", written.Element("altetoItemConfig").Element("altetoItemSendInvitesConfigValue").Value)
        ' altetoAttachments was never set, yet the file must still contain an empty
        ' attachmentsConfig element.
        Assert.Empty(written.Element("attachmentsConfig").Elements())

        ' Same time and message as the first schedule but other recipients: creation still returns
        ' True, yet the queue grows by one file only across both creations.
        Dim duplicate As New AltetoSchedule With {.altetoExecutionTime = schedule.altetoExecutionTime, .altetoScheduleMessage = schedule.altetoScheduleMessage, .altetoRecipients = Recipients(40, 1)}
        Assert.True(AltetoScheduledBroadcastController.CreateAltetoSchedule(duplicate))
        Assert.Equal(before + 1, QueueFiles().Length)

        ' Deleting removes both the queue file and the entry in _scheduledClamrs.
        Assert.True(AltetoScheduledBroadcastController.DeleteAltetoSchedule(schedule))
        Assert.Equal(before, QueueFiles().Length)
        Assert.DoesNotContain(schedule, CType(AltetoScheduledBroadcastController._scheduledClamrs, List(Of AltetoSchedule)))
    End Sub

    <Fact>
    Public Sub ADueSchedule_IsBroadcastByTheSender_ThenRemoved()
        ' Whole seconds, as the queue file keeps the time.
        Dim due As Date = Now.AddSeconds(3)
        ' Subtracting Ticks Mod TicksPerSecond truncates the time, so 09:00:03.7 becomes 09:00:03
        ' and matches the time read back from the file.
        Dim schedule As New AltetoSchedule With {.altetoExecutionTime = due.AddTicks(-(due.Ticks Mod TimeSpan.TicksPerSecond)), .altetoScheduleMessage = "Due " & Guid.NewGuid().ToString("N"),
            .altetoRecipients = Recipients(50, 1), .altetoAttachments = New List(Of AltetoAttachment)}
        Assert.True(AltetoScheduledBroadcastController.CreateAltetoSchedule(schedule))
        ' One that fell due while the sender was held up is sent too.
        Dim overdue As New AltetoSchedule With {.altetoExecutionTime = schedule.altetoExecutionTime.AddMinutes(-3), .altetoScheduleMessage = "Overdue " & Guid.NewGuid().ToString("N"),
            .altetoRecipients = Recipients(51, 1), .altetoAttachments = New List(Of AltetoAttachment)}
        Assert.True(AltetoScheduledBroadcastController.CreateAltetoSchedule(overdue))
        ' The loop below keeps polling this same list reference for the sender's removals.
        Dim schedules As List(Of AltetoSchedule) = AltetoScheduledBroadcastController._scheduledClamrs
        Dim until As Date = Now.AddSeconds(50)
        ' Polls every half second for up to 50 seconds; on timeout the loop ends and the
        ' assertions below fail rather than the test hanging.
        While (schedules.Contains(schedule) OrElse schedules.Contains(overdue)) AndAlso Now < until
            Threading.Thread.Sleep(500)
        End While
        Assert.DoesNotContain(schedule, schedules)
        Assert.DoesNotContain(overdue, schedules)
        ' The sent schedule's queue file must be gone too.
        Assert.DoesNotContain(QueueFiles(), Function(f) IO.File.ReadAllText(f).Contains(schedule.altetoScheduleMessage))
        Dim received As List(Of AltetoMessage) = AddInFixture.StandInMessages()
        Assert.Contains(received, Function(m) m.mTo = "(555) 310-0050" AndAlso m.mData.StartsWith(schedule.altetoScheduleMessage))
        Assert.Contains(received, Function(m) m.mTo = "(555) 310-0051" AndAlso m.mData.StartsWith(overdue.altetoScheduleMessage))
    End Sub
End Class
