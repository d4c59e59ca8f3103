<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvisiWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvisiWindow))
        Me.NewMessagesNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SuspendLayout()
        '
        'NewMessagesNotifyIcon
        '
        Me.NewMessagesNotifyIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NewMessagesNotifyIcon.BalloonTipText = "There are new activities in Google Voice. Please check 'Alteto! Messages' to view t" & _
            "hese activities."
        Me.NewMessagesNotifyIcon.BalloonTipTitle = "New Alteto! Activity"
        Me.NewMessagesNotifyIcon.Icon = CType(resources.GetObject("NewMessagesNotifyIcon.Icon"), System.Drawing.Icon)
        Me.NewMessagesNotifyIcon.Text = "Alteto! 2010"
        Me.NewMessagesNotifyIcon.Visible = True
        '
        'InvisiWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(0, 0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "InvisiWindow"
        Me.Text = "Alteto! Notification"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NewMessagesNotifyIcon As System.Windows.Forms.NotifyIcon
End Class
