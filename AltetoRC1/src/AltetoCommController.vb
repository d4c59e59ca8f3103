' Places single calls and texts, uploads a file, and sends group texts through IxbeRel.AltetoGVL.
' CallContact and TextContact each log in, normalize one number with FormatPhoneNumbers and make a
' single call, showing a box on failure. UploadTextFile uploads one attachment and returns its
' URL. SendGroupText logs in and stores recipients, attachments and text in fields. It then runs
' GroupTextFiles to set altetoAttachFilesURL and GroupTextMessages to send the text with that
' link. Those texts go through SendTextMessage in batches of five.
Imports System.Text

Public Class AltetoCommController
    Private altetoRecipients As List(Of AltetoContact) = Nothing
    Private altetoAttachFiles As List(Of AltetoAttachment) = Nothing
    Private altetoAttachFilesURL As String = ""
    Private textMessage As String = ""
    ''' <summary>
    ''' Taken once per instance from the first network interface listed, and sent with each upload.
    ''' </summary>
    Private altetoMACAddress As String = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces.First.GetPhysicalAddress.ToString()
    Dim _gvl As IxbeRel.AltetoGVL = New IxbeRel.AltetoGVL()

    ''' <summary>
    ''' Only phoneNumber is normalized; forwardingNumber is passed on as given. Returns True only
    ''' when the login succeeds and StartCall itself returns True. An exception from StartCall shows
    ''' its message and yields False.
    ''' </summary>
    Public Function CallContact(phoneNumber As String, forwardingNumber As String) As Boolean
        Dim succeeded As Boolean = False
        Dim canSend As Boolean = _gvl.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword)
        If (canSend = True) Then
            Dim formattedPhoneNumber As String = FormatPhoneNumbers(phoneNumber)
            Try
                canSend = _gvl.StartCall("YOUR_SHARED_KEY", formattedPhoneNumber, forwardingNumber)
                If (canSend = True) Then
                    succeeded = True
                End If
            Catch e As Exception
                MsgBox("The call failed for the following reason: " & Environment.NewLine & e.Message, , "Alteto call failed")
            End Try
        Else
            MsgBox("The call failed due to a failed login to Google Voice", , "Google Voice login failed")
        End If
        Return succeeded

    End Function


    ''' <summary>
    ''' The textMessage parameter hides the field of the same name, so this method leaves the stored
    ''' group text alone. Unlike the group path, the client's return value is checked here, so a
    ''' False result gives False with no message box.
    ''' </summary>
    Public Function TextContact(phonenumber As String, textMessage As String) As Boolean
        Dim succeeded As Boolean = False
        Dim canSend As Boolean = _gvl.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword)
        If (canSend = True) Then
            Dim formattedPhoneNumber As String = FormatPhoneNumbers(phonenumber)
            Try
                canSend = _gvl.SendTextMessage("YOUR_SHARED_KEY", formattedPhoneNumber, textMessage)
                If (canSend = True) Then
                    succeeded = True
                End If
            Catch e As Exception
                MsgBox("The text failed for the following reason: " & Environment.NewLine & e.Message, , "Alteto text failed")
            End Try
        Else
            MsgBox("The text failed due to a failed login to Google Voice", , "Google Voice login failed")
        End If
        Return succeeded
    End Function

    ''' <summary>
    ''' Wraps the one attachment in a single-item list for UploadFiles. On an exception, a box is
    ''' shown and the initial empty string is returned.
    ''' </summary>
    Public Function UploadTextFile(_textAttachment As AltetoAttachment) As String
        Dim fileURL As String = ""
        Dim attachedAltetoFile As IxbeRel.AltetoFile = New IxbeRel.AltetoFile()
        attachedAltetoFile.FileLocation = _textAttachment.altetoFileLocation
        Dim listAttachedAltetoFiles As List(Of IxbeRel.AltetoFile) = New List(Of IxbeRel.AltetoFile)
        listAttachedAltetoFiles.Add(attachedAltetoFile)
        Try
            fileURL = _gvl.UploadFiles("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, altetoMACAddress, listAttachedAltetoFiles)
        Catch e As Exception
            MsgBox("There was an error uploading your text file. Please attempt to text again to ensure file delivery.", , "File upload failed")
        End Try
        Return fileURL
    End Function

    ''' <summary>
    ''' Returns True only when the login, the upload and at least one batch of texts all succeed. A
    ''' failed login shows a box and leaves the stored fields unchanged.
    ''' </summary>
    Public Function SendGroupText(_altetoRecipients As List(Of AltetoContact), _altetoAttachments As List(Of AltetoAttachment), _textMessage As String) As Boolean
        Dim broadcastSuccess As Boolean = False
        Dim canBroadcast As Boolean = _gvl.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword)
        If (canBroadcast = True) Then
            altetoRecipients = _altetoRecipients
            altetoAttachFiles = _altetoAttachments
            textMessage = _textMessage
            ' And does not short-circuit, so the texts are still sent after a failed upload. The
            ' upload runs first and sets altetoAttachFilesURL.
            canBroadcast = GroupTextFiles() And GroupTextMessages()
            If (canBroadcast = True) Then
                broadcastSuccess = True
            End If
        Else
            MsgBox("The group text failed due to a failed login to Google Voice", , "Google Voice login failed")
        End If
        Return broadcastSuccess
    End Function
    Private Function GroupTextMessages() As Boolean
        Dim succeeded As Boolean = False
        ' The link to the uploaded files goes at the end of the message.
        Dim sentMessage As Boolean = SendTextMessage(textMessage & IIf(String.IsNullOrEmpty(altetoAttachFilesURL) = False, " Attachments are located here: " & altetoAttachFilesURL, ""))
        If (sentMessage = True) Then
            succeeded = True
        End If
        Return succeeded
    End Function
    Private Function SendTextMessage(_textMessage As String) As Boolean
        Dim succeeded As Boolean = False
        ' Contacts without a cell number are dropped. An empty result becomes a one-item list
        ' holding Nothing, and the check below then skips sending and returns False without a box.
        Dim recipientList As List(Of AltetoContact) = (From data In altetoRecipients _
                    Where Not String.IsNullOrEmpty(data.altetoCellPhoneNumber) _
                    Select data).DefaultIfEmpty(Nothing).ToList()
        If (recipientList IsNot Nothing AndAlso recipientList.Item(0) IsNot Nothing) Then
            ' Batches of at most five numbers are joined with commas and removed from the front of
            ' the copy. For example, 7 recipients give calls of 5 and then 2.
            While (recipientList.Count <> 0)
                Dim altetoRecipientSublist As List(Of AltetoContact) = recipientList.Take(5).ToList()
                Dim textRecpientPhoneNumbers As String = ""
                Dim stringBuilder As StringBuilder = New StringBuilder()
                For Each altetoRecipient As AltetoContact In altetoRecipientSublist
                    stringBuilder.Append(FormatPhoneNumbers(altetoRecipient.altetoCellPhoneNumber) + ",")
                Next
                textRecpientPhoneNumbers = stringBuilder.ToString().TrimEnd(","c)
                ' A batch counts as sent when the call does not throw, and any one sent batch
                ' makes the method return True. A failed batch shows the message text and the loop
                ' continues.
                Try
                    _gvl.SendTextMessage("YOUR_SHARED_KEY", textRecpientPhoneNumbers, _textMessage)
                    succeeded = True
                Catch e As Exception
                    MsgBox("The group text failed for this message: " & Environment.NewLine & _textMessage, , "Broadcast message failed")
                End Try
                recipientList.RemoveRange(0, altetoRecipientSublist.Count)
            End While
        End If

        Return succeeded
    End Function
    ''' <summary>
    ''' All attachments go up in one call. If it fails, altetoAttachFilesURL is emptied, so that no
    ''' earlier link is sent.
    ''' </summary>
    Private Function GroupTextFiles() As Boolean
        Dim succeeded As Boolean = False
        Dim attachedAltetoFiles As List(Of IxbeRel.AltetoFile) = New List(Of IxbeRel.AltetoFile)
        ' Expects a list of attachments, empty when there are none. Each file location is copied
        ' into a new AltetoFile for the upload.
        For Each altetoAttachFile As AltetoAttachment In altetoAttachFiles
            Dim altetoFileGVL As IxbeRel.AltetoFile = New IxbeRel.AltetoFile()
            altetoFileGVL.FileLocation = altetoAttachFile.altetoFileLocation
            attachedAltetoFiles.Add(altetoFileGVL)
        Next
        Try
            altetoAttachFilesURL = _gvl.UploadFiles("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, altetoMACAddress, attachedAltetoFiles)
            succeeded = True
        Catch e As Exception
            altetoAttachFilesURL = ""
            MsgBox("There was an error uploading your group text files. Please attempt to broadcast again to ensure file delivery.", , "File broadcast failed")
        End Try
        Return succeeded
    End Function

    ''' <summary>
    ''' Keeps only numeric characters and strips leading 1s when exactly 11 remain. For example,
    ''' '1-555-000-1111' gives 15550001111 and then 5550001111, while a 10-digit number is returned
    ''' as its digits.
    ''' </summary>
    Private Function FormatPhoneNumbers(phoneNumber As String) As String
        Dim formattedNumber As String = ""
        Dim numberBuilder As StringBuilder = New StringBuilder()
        For Each number As Char In phoneNumber
            If (Char.IsNumber(number) = True) Then
                numberBuilder.Append(number)
            End If
        Next
        formattedNumber = numberBuilder.ToString()
        If (formattedNumber.Length = 11) Then
            formattedNumber = formattedNumber.TrimStart("1"c)
        End If
        Return formattedNumber
    End Function
End Class
