Imports IxbeRel
Imports Outlook = Microsoft.Office.Interop.Outlook

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the add-in once, as the host example does, with the Google Voice stand-in's seed account and
''' a new queue folder that holds one past and one future schedule.
''' </summary>
Public Class AddInFixture
    Implements IDisposable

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
        ' As in Outlook, the add-in starts on a thread whose message loop then runs.
        Dim started As New Threading.ManualResetEvent(False)
        Dim outlookThread As New Threading.Thread(Sub()
                                                      AddIn.Startup()
                                                      started.Set()
                                                      Application.Run()
                                                  End Sub) With {.IsBackground = True}
        outlookThread.SetApartmentState(Threading.ApartmentState.STA)
        outlookThread.Start()
        started.WaitOne()
    End Sub

    ''' <summary>
    ''' The add-in's threads end with the tests' domain. This waits for a whole poll with nothing new, so
    ''' that the poller is not ended while it shows new messages, which would make it ask the user.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim quietSince As Date = Now
        Dim until As Date = Now.AddSeconds(60)
        While Now < until AndAlso Now < quietSince.AddSeconds(12)
            If Application.OpenForms.OfType(Of InvisiWindow)().Any() Then quietSince = Now
            Pump(100)
        End While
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

    ''' <summary>Answers a file dialog: types the file name and clicks Open or Save.</summary>
    Public Shared Function ChooseFile(fileName As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = fileName
                   dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>Answers the names dialog: picks the entries and clicks OK.</summary>
    Public Shared Function PickNames(ParamArray names() As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim list As ListBox = dialog.Controls.OfType(Of ListBox)().Single()
                   For Each name As String In names
                       list.SelectedItems.Add(name)
                   Next
                   dialog.Controls.OfType(Of Button)().Single().PerformClick()
               End Sub
    End Function

    ''' <summary>The rows a grid shows, and the list that shows them.</summary>
    Public Shared Function Rows(grid As DevExpress.XtraGrid.GridControl) As List(Of Object)
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = grid.MainView
        Dim list As ListView = grid.Controls(0)
        Return Enumerable.Range(0, list.Items.Count).Select(Function(i) view.GetRow(i)).ToList()
    End Function

    ''' <summary>Selects the grid's rows as a click and ctrl-clicks would.</summary>
    Public Shared Sub SelectRows(grid As DevExpress.XtraGrid.GridControl, ParamArray rowHandles() As Integer)
        Dim list As ListView = grid.Controls(0)
        list.SelectedItems.Clear()
        For Each rowHandle As Integer In rowHandles
            list.Items(rowHandle).Focused = True
            list.Items(rowHandle).Selected = True
        Next
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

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
