Imports System.Net
Imports IxbeRel

Public Class AltetoController

    Private Shared Event newAltetoMessagesFound()

#Region "Static Variables and Functions"

    'Static Member Variables
    Private Shared altetoControllerInstance As AltetoController = Nothing
    Private Shared altetoMessages As List(Of AltetoMessage) = New List(Of AltetoMessage)
    ' A background thread, so that it ends with the host's process.
    Private Shared altetoMessageFetcherThread As Threading.Thread = New Threading.Thread(AddressOf RefreshAltetoMessages) With {.IsBackground = True}
    Private Shared gvMessageIds As List(Of String) = New List(Of String)
    Private Shared uiContext As Threading.SynchronizationContext = Nothing
    Private Shared incrementalMessageIds As List(Of String) = New List(Of String)

    Public Shared ReadOnly Property _altetoController As Object
        Get
            If AltetoController.altetoControllerInstance Is Nothing Then AltetoController.altetoControllerInstance = New AltetoController()
            Return AltetoController.altetoControllerInstance
        End Get
    End Property
    Public Shared ReadOnly Property _altetoMessages
        Get
            Return AltetoController.altetoMessages
        End Get
    End Property

    'Static Member Functions

    ''' <summary>
    ''' Refreshes the Alteto Messages and downloads audio files if it has never been downloaded before
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub GetAllMessages()
        Try
            Dim gvClient As New AltetoGVL()
            gvClient.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword)
            gvMessageIds = gvClient.GetMessageIds("YOUR_SHARED_KEY", Convert.ToDateTime(My.Settings.AltetoRetrievalDateLimit))
            altetoMessages = gvClient.GetMessages("YOUR_SHARED_KEY", gvMessageIds)

            For Each obj In altetoMessages
                ' Audio is saved under the message id, so each voicemail is written only once.
                If obj.mAudio IsNot Nothing AndAlso Not IO.File.Exists(My.Settings.AltetoQueueDirectory & "\Voicemails\" & obj.mId & ".mp3") Then
                    Using SaveStream = New IO.FileStream(My.Settings.AltetoQueueDirectory & "\Voicemails\" & obj.mId & ".mp3", IO.FileMode.Create)
                        SaveStream.Write(obj.mAudio, 0, obj.mAudio.Length)
                    End Using
                End If
            Next


        Catch ex As Exception

            ' The lists stay as they were, and the poller goes on to fetch what is new.
            MsgBox("Alteto! could not retrieve your Google Voice messages." & Environment.NewLine & ex.Message, , "Google Voice messages not retrieved")

        End Try
    End Sub

    ''' <summary>
    ''' Detects locally incremental messages to add to the local copy.
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub GetIncrementalMessages()
        Try
            Dim gvClient As New AltetoGVL()
            gvClient.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword)
            Dim messages = gvClient.GetMessages("YOUR_SHARED_KEY", incrementalMessageIds)

            Dim greenlitMessages = New List(Of AltetoMessage)
            For Each obj In messages
                ' A message counts as already stored only when all four fields match.
                Dim exists As Boolean = altetoMessages.Where(Function(data) data.mId = obj.mId And data.mDate = obj.mDate And data.mData = obj.mData And data.mFrom = obj.mFrom).Select(Function(data) data).Count() > 0
                If Not exists Then
                    greenlitMessages.Add(obj)
                    If obj.mAudio IsNot Nothing AndAlso Not IO.File.Exists(My.Settings.AltetoQueueDirectory & "\Voicemails\" & obj.mId & ".mp3") Then
                        Using SaveStream = New IO.FileStream(My.Settings.AltetoQueueDirectory & "\Voicemails\" & obj.mId & ".mp3", IO.FileMode.Create)
                            SaveStream.Write(obj.mAudio, 0, obj.mAudio.Length)
                        End Using
                    End If
                End If
            Next

            If greenlitMessages.Count <> 0 Then
                gvMessageIds.AddRange(incrementalMessageIds.Except(gvMessageIds).ToList())
                altetoMessages.AddRange(greenlitMessages)

                ' The window is made, shown and closed on the thread that started the add-in, whose
                ' message loop runs it.
                Dim newMessageWindow As InvisiWindow = Nothing
                uiContext.Send(Sub(state)
                                   newMessageWindow = New InvisiWindow()
                                   newMessageWindow.Show()
                               End Sub, Nothing)
                ' The window stays up for 3500 ms, and this thread is blocked for that time.
                Threading.Thread.Sleep(3500)
                uiContext.Send(Sub(state) newMessageWindow.Close(), Nothing)

            End If

        Catch ex As Exception

            MsgBox(ex.Message & Environment.NewLine & ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' Continuously scans for new messages and if found, adds it to the local queue.
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub RefreshAltetoMessages()
        Do
            Try
                incrementalMessageIds.Clear()

                Dim gvClient As New AltetoGVL()
                gvClient.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword)
                Dim modifiedMessageIds As List(Of String) = gvClient.GetMessageIds("YOUR_SHARED_KEY", Now.AddHours(-24))

                ' DefaultIfEmpty adds a single "" when no id is new, and the next line strips it. For
                ' example, recent {a,b,c} with known {a,b} adds only c.
                incrementalMessageIds.AddRange( _
                    modifiedMessageIds.Where(Function(data) Not (gvMessageIds.Contains(data))) _
                    .Select(Function(data) data).DefaultIfEmpty("").Distinct().ToList())
                incrementalMessageIds.RemoveAll(Function(x) String.IsNullOrEmpty(x.Trim()))
                ' Texts from the last day are always re-requested. GetIncrementalMessages then keeps one
                ' only if its id, date, data and sender do not all match a stored copy.
                incrementalMessageIds.AddRange( _
                    altetoMessages.Where(Function(data) (data.mType = "Text") And data.mDate > Now.AddHours(-24)) _
                    .Select(Function(data) data.mId).DefaultIfEmpty("").ToList())
                incrementalMessageIds.RemoveAll(Function(x) String.IsNullOrEmpty(x.Trim()))
                ' Distinct is needed because an id can come from both the server query and the stored
                ' texts.
                incrementalMessageIds = incrementalMessageIds.Distinct().ToList()

                If incrementalMessageIds.Count <> 0 Then
                    ' The handler runs on the fetcher thread before it sleeps, so the download and the
                    ' 3.5-second notification both delay the next poll.
                    RaiseEvent newAltetoMessagesFound()
                End If
            Catch ex As Exception
                ' A pass that fails, such as on a network error, is tried again on the next one.
            End Try

            'Infinite Loop
            ' Each pass starts again after 10000 ms, which is ten seconds.
            Threading.Thread.Sleep(10000)
        Loop
    End Sub

    Private Shared Function CheckIfOnline() As Boolean
        CheckIfOnline = False

        Try
            Dim web As WebClient = New WebClient()
            web.DownloadData("http://www.google.com")
            CheckIfOnline = True
        Catch ex As Exception
            Return CheckIfOnline
        End Try
    End Function

#End Region

    ''' <summary>
    ''' GetAllMessages must fill gvMessageIds and altetoMessages before the fetcher thread starts,
    ''' because every pass reads both lists.
    ''' </summary>
    Sub New()
        ' Made on the thread that starts the add-in, so the new-message window runs on its loop.
        uiContext = New WindowsFormsSynchronizationContext()
        GetAllMessages()

        ' The handler must be attached before the thread starts, or the first pass raises the
        ' event with nobody listening.
        AddHandler newAltetoMessagesFound, AddressOf GetIncrementalMessages
        altetoMessageFetcherThread.Start()
    End Sub


End Class
