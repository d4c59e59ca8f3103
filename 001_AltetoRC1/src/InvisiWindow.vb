Public Class InvisiWindow

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        NewMessagesNotifyIcon.ShowBalloonTip(3000)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Each click opens a new messages window, and windows already open stay open.
    ''' </summary>
    Private Sub NewMessagesNotifyIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewMessagesNotifyIcon.Click
        Dim _altetoMessagesWindow As New AltetoMessagesWindow
        _altetoMessagesWindow.Show()
    End Sub
End Class
