Imports Outlook = Microsoft.Office.Interop.Outlook

''' <summary>
''' The class Outlook loads. Outlook hands it its Application, then runs Startup and shows the ribbon
''' that CreateRibbon gives.
''' </summary>
Public Class ThisAddIn

    Public Property Application As Outlook.Application

    Public Sub Startup()
        Globals.ThisAddIn = Me

        'The queue folder holds the scheduled broadcasts and, in Voicemails, the voicemail audio.
        If String.IsNullOrEmpty(My.Settings.AltetoQueueDirectory) Then
            My.Settings.AltetoQueueDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\AltetoQueue"
            My.Settings.Save()
        End If
        IO.Directory.CreateDirectory(My.Settings.AltetoQueueDirectory & "\Voicemails")
        Dim scheduledBroadcastController As Object = AltetoScheduledBroadcastController._altetoBroadcastController

        'AltetoOptions asks for a restart once the account changes, so the account is read only here.
        If Not String.IsNullOrEmpty(My.Settings.AltetoGVUsername) And Not String.IsNullOrEmpty(My.Settings.AltetoGVPassword) Then
            Dim messagesController As Object = AltetoController._altetoController
        End If
    End Sub

    Public Function CreateRibbon() As AltetoRibbon
        Return New AltetoRibbon()
    End Function
End Class

Friend NotInheritable Class Globals
    Friend Shared Property ThisAddIn As ThisAddIn
End Class
