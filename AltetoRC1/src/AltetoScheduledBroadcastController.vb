Public Class AltetoScheduledBroadcastController

    ''' <summary>
    ''' Alteto! Scheduled Broadcast class
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared altetoBController As AltetoScheduledBroadcastController = Nothing
    Private Shared scheduledClamrs As New List(Of AltetoSchedule)
    ''' <summary>
    ''' The thread is started only in the constructor. A Thread can be started once, so a second
    ''' construction throws and ends up in the catch below. It is a background thread, so that it
    ''' ends with the host's process.
    ''' </summary>
    Private Shared altetoBroadcastSenderThread As New System.Threading.Thread(AddressOf SendScheduledClamrs) With {.IsBackground = True}

    Public Sub New()
        Try
            'At app startup, make sure to start the thread for processing scheduled Alteto!'s

            GetExistingScheduledClamrs()

            ' Saved schedules are loaded before the thread starts, so its first pass already sees
            ' them.
            altetoBroadcastSenderThread.Start()

        Catch ex As Exception
            MessageBox.Show("There was an issue starting the Alteto Scheduled Broadcast Controller which means scheduled Alteto! Broadcasts will not execute. Please shutdown Outlook and Alteto will attempt to heal itself.", "Major Alteto Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the single shared instance, creating it on first use. Callers get Object and must
    ''' cast it.
    ''' </summary>
    Public Shared ReadOnly Property _altetoBroadcastController As Object
        Get
            If altetoBController Is Nothing Then
                altetoBController = New AltetoScheduledBroadcastController
            End If
            Return altetoBController
        End Get
    End Property

    Public Shared ReadOnly Property _scheduledClamrs As Object
        Get
            ' This is the live shared list that the worker thread queries. This class changes and
            ' queries it under its lock.
            Return scheduledClamrs
        End Get
    End Property

    Public Shared Function CreateAltetoSchedule(ByVal _altetoSchedule As AltetoSchedule) As Boolean

        'Return value from method
        Dim methodReturnValue As Boolean = False

        'Check if altetoSchedule already exists
        Dim scheduleExists As Boolean = AltetoScheduleExist(_altetoSchedule)

        'If it already exist, return true as if it was created
        If scheduleExists = True Then

            'Set return value as true
            methodReturnValue = True

            Return methodReturnValue

        Else

            Try
                'File name that the Alteto! broadcast schedule will be saved as
                Dim fileLocation As String

                'Create an xml file with meaninful values
                Dim xmlDoc As New Xml.XmlDocument
                Dim xmlDec As Xml.XmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "UTF-8", "yes")
                xmlDoc.AppendChild(xmlDec)
                Dim _rootNode As Xml.XmlElement = xmlDoc.CreateElement("RootNode")
                xmlDoc.AppendChild(_rootNode)
                Dim _altetoItemConfig As Xml.XmlElement = xmlDoc.CreateElement("altetoItemConfig")
                xmlDoc.SelectSingleNode("RootNode").AppendChild(_altetoItemConfig)
                Dim _altetoItemStartConfigValue As Xml.XmlElement = xmlDoc.CreateElement("altetoItemStartConfigValue")
                ' This text is read back as the execution time at startup and in
                ' DeleteAltetoSchedule, so it must stay convertible to the same value.
                _altetoItemStartConfigValue.InnerText = _altetoSchedule.altetoExecutionTime
                _altetoItemConfig.AppendChild(_altetoItemStartConfigValue)
                Dim _altetoItemSendInvitesConfigValue As Xml.XmlElement = xmlDoc.CreateElement("altetoItemSendInvitesConfigValue")
                _altetoItemSendInvitesConfigValue.InnerText = _altetoSchedule.altetoSendInvites.ToString
                _altetoItemConfig.AppendChild(_altetoItemSendInvitesConfigValue)
                Dim _altetoItemMessageConfigValue As Xml.XmlElement = xmlDoc.CreateElement("altetoItemMessageConfigValue")
                _altetoItemMessageConfigValue.InnerText = _altetoSchedule.altetoScheduleMessage
                _altetoItemConfig.AppendChild(_altetoItemMessageConfigValue)
                Dim _recipientsConfig As Xml.XmlElement = xmlDoc.CreateElement("recipientsConfig")
                xmlDoc.SelectSingleNode("RootNode").AppendChild(_recipientsConfig)
                For Each _altetoContact As AltetoContact In _altetoSchedule.altetoRecipients
                    Dim _recipientConfigValue As Xml.XmlElement = xmlDoc.CreateElement("recipientConfigValue")
                    ' Only the cell phone number is stored. On reload it fills both the cell phone
                    ' number and the callback number.
                    _recipientConfigValue.InnerText = _altetoContact.altetoCellPhoneNumber
                    _recipientsConfig.AppendChild(_recipientConfigValue)
                Next
                Dim _attachmentsConfig As Xml.XmlElement = xmlDoc.CreateElement("attachmentsConfig")
                xmlDoc.SelectSingleNode("RootNode").AppendChild(_attachmentsConfig)

                ' A schedule with no attachments still writes an empty attachmentsConfig element.
                ' The loader needs that element and turns it into an empty list.
                If Not _altetoSchedule.altetoAttachments Is Nothing Then
                    For Each _altetoAttachment As AltetoAttachment In _altetoSchedule.altetoAttachments

                        Dim _attachmentConfigValue As Xml.XmlElement = xmlDoc.CreateElement("attachmentConfigValue")
                        _attachmentConfigValue.InnerText = _altetoAttachment.altetoFileLocation
                        _attachmentsConfig.AppendChild(_attachmentConfigValue)

                    Next
                End If

                ' Every schedule gets its own file under a new GUID name. Lookups go by the time
                ' and message stored inside the file, never by the file name.
                fileLocation = My.Settings.AltetoQueueDirectory + "\" + Guid.NewGuid.ToString + ".xml"

                xmlDoc.Save(fileLocation)

                'Check if the schedule file was created
                Dim altetoSchduleItemCreated As Boolean = (System.IO.File.Exists(fileLocation))

                ' The schedule is added to the list only once its file exists, so the list and the
                ' queue folder stay in step.
                If altetoSchduleItemCreated = True Then

                    'Set return value as true
                    methodReturnValue = True

                    'Add this schedule to list of scheduled Alteto!'s
                    SyncLock scheduledClamrs
                        scheduledClamrs.Add(_altetoSchedule)
                    End SyncLock

                End If

            Catch ex As Exception

                MessageBox.Show("The scheduling of the Alteto! Broadcast scheduled for " + _altetoSchedule.altetoExecutionTime + " with the message " + _altetoSchedule.altetoScheduleMessage + " failed.", "Broadcast scheduling failed", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

            Return methodReturnValue

        End If

    End Function

    Public Shared Function DeleteAltetoSchedule(ByVal _altetoSchedule As AltetoSchedule) As Boolean

        'Return value from method
        Dim methodReturnValue As Boolean = False

        Try

            'Remove schedule from collection of scheduled Alteto!'s
            SyncLock scheduledClamrs
                scheduledClamrs.Remove(_altetoSchedule)
            End SyncLock

            'loop through alteto! files in folder
            Dim directory As String() = System.IO.Directory.GetFiles(My.Settings.AltetoQueueDirectory, "*.xml")

            For Each fileName As String In directory

                'Get contents of file
                Dim xmlDoc As XDocument = XDocument.Load(fileName)

                Dim tmpAltetoSchedule As New AltetoSchedule
                tmpAltetoSchedule.altetoExecutionTime = xmlDoc.Element("RootNode").Element("altetoItemConfig").Element("altetoItemStartConfigValue").Value()
                tmpAltetoSchedule.altetoScheduleMessage = xmlDoc.Element("RootNode").Element("altetoItemConfig").Element("altetoItemMessageConfigValue").Value()


                'Check if file matches deletion request for Alteto!
                Dim deletionRequest As Boolean = (_altetoSchedule.altetoExecutionTime = tmpAltetoSchedule.altetoExecutionTime And _
                                                _altetoSchedule.altetoScheduleMessage = tmpAltetoSchedule.altetoScheduleMessage)

                If deletionRequest = True Then
                    System.IO.File.Delete(fileName)

                    'Set method return value to true
                    methodReturnValue = True

                    Exit For
                End If

            Next

        Catch ex As Exception

            MessageBox.Show("The deletion of the Alteto! Broadcast scheduled for " + _altetoSchedule.altetoExecutionTime + " with the message " + _altetoSchedule.altetoScheduleMessage + " failed.", "Broadcast scheduling failed", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Return methodReturnValue

    End Function

    Private Shared Function AltetoScheduleExist(ByVal _altetoSchedule As AltetoSchedule) As Boolean

        'Return value from method
        Dim methodReturnValue As Boolean = False

        'Query to check if altetoSchedule is already in the list
        Dim query As List(Of AltetoSchedule)
        SyncLock scheduledClamrs
            query = (From data In scheduledClamrs
                     Where (data.altetoExecutionTime = _altetoSchedule.altetoExecutionTime And _
                            data.altetoScheduleMessage = _altetoSchedule.altetoScheduleMessage)
                     Select data).DefaultIfEmpty(Nothing).ToList()
        End SyncLock
        'Check if results object is empty
        If Not query Is Nothing AndAlso query.Count <> 0 AndAlso Not query(0) Is Nothing Then

            'Set return value as true
            methodReturnValue = True

        End If

        Return methodReturnValue

    End Function

    Private Shared Sub SendScheduledClamrs()
        Do
            'Stores list of scheduled clamrs to remove from the queue
            Dim scheduledClamrsQueueForDeletion As New List(Of AltetoSchedule)

            ' Query for scheduled clamrs that are due, including those that fell due while an earlier
            ' pass was held up
            Dim query As List(Of AltetoSchedule)
            SyncLock scheduledClamrs
                query = (From data In scheduledClamrs
                         Where (data.altetoExecutionTime <= DateTime.Now)
                         Select data).DefaultIfEmpty(Nothing).ToList()
            End SyncLock
            'Check if results object is empty
            If Not query Is Nothing AndAlso Not query(0) Is Nothing Then

                For Each _altetoSchedule As AltetoSchedule In query

                    'Create alteto controller object for each scheduled alteto broadcast
                    Dim altetoController As New AltetoBroadcastController

                    'Catch exception if there is a general issue with broadcast process
                    Try
                        'Broadcast alteto as scheduled
                        Dim altetoBroadcastSuccess As Boolean = altetoController.BroadcastAlteto(_altetoSchedule.altetoRecipients, _altetoSchedule.altetoAttachments, _altetoSchedule.altetoScheduleMessage, _altetoSchedule.altetoSendInvites)

                        'Check if broadcast worked; if not display a messagebox with the failure
                        If altetoBroadcastSuccess = False Then
                            'Display error message
                            MessageBox.Show("The Alteto! Broadcast scheduled for " + _altetoSchedule.altetoExecutionTime + " with the message " + _altetoSchedule.altetoScheduleMessage + " failed.", "Broadcast failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Catch ex As Exception
                        'Display error message
                        MessageBox.Show("The Alteto! Broadcast scheduled for " + _altetoSchedule.altetoExecutionTime + " with the message " + _altetoSchedule.altetoScheduleMessage + " failed." + _
                                        System.Environment.NewLine + ex.Message + System.Environment.NewLine + ex.StackTrace, "Broadcast failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try


                    'Add alteto broadcast to list of broadcasts to be deleted from queue
                    scheduledClamrsQueueForDeletion.Add(_altetoSchedule)

                Next

            End If

            ' Removal runs only after every due item has been sent. It removes each item from the
            ' list and deletes its file.
            For Each _altetoSchedule As AltetoSchedule In scheduledClamrsQueueForDeletion

                DeleteAltetoSchedule(_altetoSchedule)

            Next

            'Pause before checking the queue again
            System.Threading.Thread.Sleep(30000)
        Loop

    End Sub

    Private Shared Sub GetExistingScheduledClamrs()

        'loop through alteto! files in folder
        Dim directory As String() = System.IO.Directory.GetFiles(My.Settings.AltetoQueueDirectory, "*.xml")

        For Each fileName As String In directory

            CreateAltetoScheduleObjectsFromFiles(fileName)

        Next


    End Sub

    Private Shared Sub CreateAltetoScheduleObjectsFromFiles(ByVal _altetoFile As String)
        'Create altetoSchedule item based on XML broadcast file
        Try


            'Get contents of file
            Dim xmlDoc As XDocument = XDocument.Load(_altetoFile)

            Dim tmpAltetoSchedule As New AltetoSchedule
            tmpAltetoSchedule.altetoExecutionTime = xmlDoc.Element("RootNode").Element("altetoItemConfig").Element("altetoItemStartConfigValue").Value()

            'Check if altetoSchedule date has already passed; if so delete the file and don't load it into queue
            If tmpAltetoSchedule.altetoExecutionTime < DateTime.Now Then

                'Delete the file if it exists
                If System.IO.File.Exists(_altetoFile) = True Then
                    System.IO.File.Delete(_altetoFile)
                End If

            Else

                ' Reads the "True" or "False" text written by ToString when the file was saved.
                tmpAltetoSchedule.altetoSendInvites = Convert.ToBoolean(xmlDoc.Element("RootNode").Element("altetoItemConfig").Element("altetoItemSendInvitesConfigValue").Value())
                tmpAltetoSchedule.altetoScheduleMessage = xmlDoc.Element("RootNode").Element("altetoItemConfig").Element("altetoItemMessageConfigValue").Value()

                'List of Alteto users
                Dim updatedAltetoRecipientList As New List(Of AltetoContact)
                For Each recipientItem In xmlDoc.Element("RootNode").Element("recipientsConfig").Elements()
                    Dim tmpAltetoContact As New AltetoContact
                    tmpAltetoContact.altetoCellPhoneNumber = recipientItem.Value
                    tmpAltetoContact.altetoReceiveCallbackNumber = recipientItem.Value
                    updatedAltetoRecipientList.Add(tmpAltetoContact)
                Next
                tmpAltetoSchedule.altetoRecipients = updatedAltetoRecipientList

                'List of broadcast attachments
                Dim updatedAltetoAttachmentList As New List(Of AltetoAttachment)
                For Each attachmentItem In xmlDoc.Element("RootNode").Element("attachmentsConfig").Elements()
                    Dim tmpAltetoAttachment As New AltetoAttachment
                    tmpAltetoAttachment.altetoFileLocation = attachmentItem.Value
                    ' The file name is the text after the last backslash, e.g. "C:\docs\a.pdf"
                    ' gives "a.pdf". A value with no backslash is kept whole.
                    tmpAltetoAttachment.altetoFileName = Split(attachmentItem.Value, "\")(Split(attachmentItem.Value, "\").Count - 1)
                    updatedAltetoAttachmentList.Add(tmpAltetoAttachment)
                Next
                tmpAltetoSchedule.altetoAttachments = updatedAltetoAttachmentList

                scheduledClamrs.Add(tmpAltetoSchedule)

            End If

        Catch ex As Exception
            ' A file that fails to load shows this message and stays in the folder. The other
            ' files are still loaded.
            MessageBox.Show("Alteto! was unable to retrieve your scheduled Alteto! Broadcast(s) from the AltetoQueue.", "Unable to retrieve broadcast(s)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
