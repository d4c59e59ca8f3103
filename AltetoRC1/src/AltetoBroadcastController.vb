' Sends one message to many contacts through the IxbeRel.AltetoGVL client. BroadcastAlteto logs
' in, stores the recipients, attachments and text in fields, then runs BroadcastFiles,
' BroadcastMessages and, when asked, BroadcastConferenceInvites, which read those fields rather
' than taking parameters. BroadcastFiles sets altetoAttachFilesURL, which the later steps append
' to their texts. Both message steps go through SendTextMessage, which texts the recipients in
' batches of five. The stored fields stay on the instance between calls and are replaced only
' after a successful login.
Imports System.Text

Public Class AltetoBroadcastController
    Private altetoRecipients As List(Of AltetoContact) = Nothing
    Private altetoAttachFiles As List(Of AltetoAttachment) = Nothing
    Private altetoAttachFilesURL As String = ""
    Private textMessage As String = ""
    Private _sendConferenceInvite As Boolean
    ''' <summary>
    ''' Read once per instance from the first network interface the system lists, and sent with
    ''' every upload.
    ''' </summary>
    Private altetoMACAddress As String = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces.First.GetPhysicalAddress.ToString()
    Dim _gvl As IxbeRel.AltetoGVL = New IxbeRel.AltetoGVL()
    ''' <summary>
    ''' Returns True only when the login and every step it runs succeed. A failed login shows a box
    ''' and leaves the stored recipients, attachments and text unchanged.
    ''' </summary>
    Public Function BroadcastAlteto(_altetoRecipients As List(Of AltetoContact), _altetoAttachments As List(Of AltetoAttachment), _textMessage As String, sendConferenceInvite As Boolean) As Boolean
        ' Stored before the login check because BroadcastMessages reads it to decide where the
        ' attachment link goes.
        _sendConferenceInvite = sendConferenceInvite
        Dim broadcastSuccess As Boolean = False
        Dim canBroadcast As Boolean = _gvl.Login("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, My.Settings.AltetoGVPassword)
        If (canBroadcast = True) Then
            altetoRecipients = _altetoRecipients
            altetoAttachFiles = _altetoAttachments
            textMessage = _textMessage
            If (_sendConferenceInvite = True) Then
                ' VB's And does not short-circuit, so all three steps run left to right even when
                ' one fails. Files upload first so that altetoAttachFilesURL is set before any
                ' message or invite reads it.
                canBroadcast = BroadcastFiles() And BroadcastMessages() And BroadcastConferenceInvites()
                If (canBroadcast = True) Then
                    broadcastSuccess = True
                End If
            Else
                canBroadcast = BroadcastFiles() And BroadcastMessages()
                If (canBroadcast = True) Then
                    broadcastSuccess = True
                End If
            End If
        Else
            MsgBox("The broadcast failed due to a failed login to Google Voice", , "Google Voice login failed")
        End If
        Return broadcastSuccess
    End Function

    ''' <summary>
    ''' Sends the conference number as a separate text after the main message. When an upload URL
    ''' exists, it is added here, which is why BroadcastMessages leaves it off in invite mode, so
    ''' recipients get the link once.
    ''' </summary>
    Private Function BroadcastConferenceInvites() As Boolean
        Dim succeeded As Boolean = False
        Dim sentMessage As Boolean = SendTextMessage("Please join my flash conference call at: " & My.Settings.AltetoGoogleVoiceNumber & "." & IIf(String.IsNullOrEmpty(altetoAttachFilesURL) = False, " Attachments are located here: " & altetoAttachFilesURL, ""))
        If (sentMessage = True) Then
            succeeded = True
        End If
        Return succeeded
    End Function
    Private Function BroadcastMessages() As Boolean
        Dim succeeded As Boolean = False
        Dim sentMessage As Boolean
        If (_sendConferenceInvite = True) Then
            sentMessage = SendTextMessage(textMessage)
            If (sentMessage = True) Then
                succeeded = True
            End If
        Else
            ' Without an invite, the link is added to the main message instead.
            sentMessage = SendTextMessage(textMessage & " " & IIf(String.IsNullOrEmpty(altetoAttachFilesURL) = False, " Attachments are located here: " & altetoAttachFilesURL, ""))
            If (sentMessage = True) Then
                succeeded = True
            End If
        End If

        Return succeeded
    End Function
    Private Function SendTextMessage(_textMessage As String) As Boolean
        Dim succeeded As Boolean = False
        ' Contacts with no cell number are dropped. When none remain, DefaultIfEmpty yields a
        ' one-item list holding Nothing, and the check below then skips sending and returns False
        ' with no message box.
        Dim recipientList As List(Of AltetoContact) = (From data In altetoRecipients _
                    Where Not String.IsNullOrEmpty(data.altetoCellPhoneNumber) _
                    Select data).DefaultIfEmpty(Nothing).ToList()
        If (recipientList IsNot Nothing AndAlso recipientList.Item(0) IsNot Nothing) Then
            ' Sends batches of at most five comma-joined numbers and removes each batch from the
            ' front of the copy. For example, 12 recipients give calls of 5, 5 and 2.
            While (recipientList.Count <> 0)
                Dim altetoRecipientSublist As List(Of AltetoContact) = recipientList.Take(5).ToList()
                Dim textRecpientPhoneNumbers As String = ""
                Dim stringBuilder As StringBuilder = New StringBuilder()
                For Each altetoRecipient As AltetoContact In altetoRecipientSublist
                    stringBuilder.Append(FormatPhoneNumbers(altetoRecipient.altetoCellPhoneNumber) + ",")
                Next
                textRecpientPhoneNumbers = stringBuilder.ToString().TrimEnd(","c)
                ' A batch counts as sent when the call does not throw, and one sent batch is
                ' enough for the method to return True. A failed batch shows a box and the loop
                ' moves on to the next one.
                Try
                    _gvl.SendTextMessage("YOUR_SHARED_KEY", textRecpientPhoneNumbers, _textMessage)
                    succeeded = True
                Catch e As Exception
                    MsgBox("The broadcast failed to send the broadcast message: " & Environment.NewLine & _textMessage, , "Broadcast message failed")
                End Try
                recipientList.RemoveRange(0, altetoRecipientSublist.Count)
            End While
        End If
        Return succeeded
    End Function
    ''' <summary>
    ''' Uploads all attachments in one call, even when there are none. If it fails,
    ''' altetoAttachFilesURL is emptied, so that no earlier broadcast's link is sent.
    ''' </summary>
    Private Function BroadcastFiles() As Boolean
        Dim succeeded As Boolean = False
        Dim attachedAltetoFiles As List(Of IxbeRel.AltetoFile) = New List(Of IxbeRel.AltetoFile)
        If (altetoAttachFiles IsNot Nothing) Then
            For Each altetoAttachFile As AltetoAttachment In altetoAttachFiles
                Dim altetoFileGVL As IxbeRel.AltetoFile = New IxbeRel.AltetoFile()
                altetoFileGVL.FileLocation = altetoAttachFile.altetoFileLocation
                attachedAltetoFiles.Add(altetoFileGVL)
            Next
        End If
        Try
            altetoAttachFilesURL = _gvl.UploadFiles("YOUR_SHARED_KEY", My.Settings.AltetoGVUsername, altetoMACAddress, attachedAltetoFiles)
            succeeded = True
        Catch e As Exception
            altetoAttachFilesURL = ""
            MsgBox("There was an error broadcasting files. Please attempt to broadcast again to ensure file delivery.", , "File broadcast failed")
        End Try
        Return succeeded
    End Function

    ''' <summary>
    ''' Keeps only numeric characters and, for an 11-digit result, strips leading 1s. For example,
    ''' '+1 (555) 123-4567' becomes 15551234567 and then 5551234567. Other lengths pass through as
    ''' digits only, and input with no digits yields an empty string.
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
