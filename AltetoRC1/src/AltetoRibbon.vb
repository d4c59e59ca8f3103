''' <summary>
''' The add-in's ribbon: one button for each Alteto! window.
''' </summary>
Public Class AltetoRibbon
    Inherits FlowLayoutPanel

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach each button's Click, and AutoSize
    ''' makes each button as wide as its text.
    ''' </summary>
    Friend WithEvents NewBroadcastButton As New Button With {.Text = "New Alteto! Broadcast", .AutoSize = True}
    Friend WithEvents BroadcastsButton As New Button With {.Text = "Scheduled Broadcasts", .AutoSize = True}
    Friend WithEvents MessagesButton As New Button With {.Text = "Alteto! Messages", .AutoSize = True}
    Friend WithEvents DialerButton As New Button With {.Text = "Alteto! Phone", .AutoSize = True}
    Friend WithEvents OptionsButton As New Button With {.Text = "Alteto! Options", .AutoSize = True}

    Public Sub New()
        ' The array's order is the buttons' order in the panel, since a FlowLayoutPanel lays out
        ' its controls in the order they were added.
        Controls.AddRange(New Control() {NewBroadcastButton, BroadcastsButton, MessagesButton, DialerButton, OptionsButton})
        ' AutoSize lets the panel grow to fit all five buttons instead of clipping them.
        AutoSize = True
    End Sub

    Private Sub NewBroadcastButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewBroadcastButton.Click
        ' A new window is built on every click and no reference is kept, so clicking twice opens
        ' two separate windows, and the other buttons work the same way.
        Dim altetoCreatorWindow As New AltetoCreatorWindow
        altetoCreatorWindow.Show()
    End Sub

    Private Sub BroadcastsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BroadcastsButton.Click
        Dim altetoBroadcastsWindow As New AltetoBroadcastsWindow
        altetoBroadcastsWindow.Show()
    End Sub

    Private Sub MessagesButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MessagesButton.Click
        Dim altetoMessagesWindow As New AltetoMessagesWindow
        altetoMessagesWindow.Show()
    End Sub

    Private Sub DialerButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DialerButton.Click
        'An unknown number: the dialer's keypad fills the empty list.
        Dim altetoDialerWindow As New AltetoDialerWindow(New List(Of String), "New Contact")
        altetoDialerWindow.Show()
    End Sub

    Private Sub OptionsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OptionsButton.Click
        Dim altetoOptions As New AltetoOptions
        altetoOptions.Show()
    End Sub
End Class
