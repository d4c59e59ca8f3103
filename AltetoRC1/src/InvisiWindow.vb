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

    ''' <summary>
    ''' Mono's NotifyIcon does not join the designer's container, so the window disposes its icon itself;
    ''' else each balloon leaves an icon in the tray.
    ''' </summary>
    Private Sub InvisiWindow_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        NewMessagesNotifyIcon.Dispose()
    End Sub
End Class
