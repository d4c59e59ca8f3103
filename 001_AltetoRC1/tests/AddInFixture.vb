Imports IxbeRel
Imports Outlook = Microsoft.Office.Interop.Outlook

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the add-in once, as the host example does, with the Google Voice stand-in's seed account and
''' a new queue folder that holds one past and one future schedule.
''' </summary>
Public Class AddInFixture
    Public Const Email As String = "alteto.tester@gmail.com"
    Public Const Password As String = "stand-in-secret"
    Public ReadOnly Queue As String = IO.Path.Combine(IO.Path.GetTempPath(), "AltetoQueue-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly PastSchedule As String = IO.Path.Combine(Queue, "past.xml")
    Public ReadOnly FutureSchedule As String = IO.Path.Combine(Queue, "future.xml")
    Public ReadOnly AddIn As New ThisAddIn With {.Application = New Outlook.Application()}

    Public Sub New()
        Dim settings = AltetoRC1.My.MySettings.Default
        settings.AltetoQueueDirectory = Queue
        settings.AltetoGVUsername = Email
        settings.AltetoGVPassword = Password
        settings.AltetoGoogleVoiceNumber = "5559870000"
        settings.AltetoPreferredCallBackNumber = "15552010099"
        settings.AltetoRetrievalDateLimit = Now.AddDays(-30).ToString()
        IO.Directory.CreateDirectory(Queue)
        WriteSchedule(PastSchedule, Now.AddDays(-1), "Yesterday's news")
        WriteSchedule(FutureSchedule, Now.AddDays(1), "Tomorrow's news")
        AddIn.Startup()
    End Sub

    Private Shared Sub WriteSchedule(fileName As String, executionTime As Date, message As String)
        Dim schedule As New XElement("RootNode",
            New XElement("altetoItemConfig",
                New XElement("altetoItemStartConfigValue", CStr(executionTime)),
                New XElement("altetoItemSendInvitesConfigValue", "False"),
                New XElement("altetoItemMessageConfigValue", message)),
            New XElement("recipientsConfig", New XElement("recipientConfigValue", "(555) 201-0001")),
            New XElement("attachmentsConfig", New XElement("attachmentConfigValue", "C:\docs\plan.pdf")))
        schedule.Save(fileName)
    End Sub

    ''' <summary>What the stand-in holds now, read through the library.</summary>
    Public Shared Function StandInMessages() As List(Of AltetoMessage)
        Dim gvl As New AltetoGVL()
        gvl.Login("YOUR_SHARED_KEY", Email, Password)
        Return gvl.GetMessages("YOUR_SHARED_KEY", gvl.GetMessageIds("YOUR_SHARED_KEY", Now.AddDays(-60)))
    End Function

    ''' <summary>
    ''' Runs a step and answers each modal dialog it opens, as a user would: respond acts on the
    ''' dialog, else it is closed with OK. Gives the dialogs' captions.
    ''' </summary>
    Public Shared Function Answer(steps As Action, Optional respond As Action(Of Form) = Nothing) As List(Of String)
        Dim captions As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If dialog.Modal AndAlso answered.Add(dialog) Then
                        captions.Add(dialog.Text)
                        If respond IsNot Nothing Then respond(dialog) Else dialog.DialogResult = DialogResult.OK
                    End If
                Next
            End Sub
        timer.Start()
        Try
            steps()
        Finally
            timer.Dispose()
        End Try
        Return captions
    End Function

    ''' <summary>Lets the windows handle what they were sent, for about the given time.</summary>
    Public Shared Sub Pump(Optional milliseconds As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop While Now < until
    End Sub
End Class

<CollectionDefinition("Add-in")>
Public Class AddInCollection
    Implements ICollectionFixture(Of AddInFixture)
End Class
