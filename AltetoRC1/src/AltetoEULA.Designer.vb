<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AltetoEULA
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AltetoEULA))
        Me.EndUserLicenseRichTextBox = New System.Windows.Forms.RichTextBox
        Me.CancelEulaButton = New System.Windows.Forms.Button
        Me.AgreeButton = New System.Windows.Forms.Button
        Me.AgreementLabel = New System.Windows.Forms.Label
        Me.EulaToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'EndUserLicenseRichTextBox
        '
        Me.EndUserLicenseRichTextBox.Location = New System.Drawing.Point(12, 12)
        Me.EndUserLicenseRichTextBox.Name = "EndUserLicenseRichTextBox"
        Me.EndUserLicenseRichTextBox.ReadOnly = True
        Me.EndUserLicenseRichTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.EndUserLicenseRichTextBox.Size = New System.Drawing.Size(417, 246)
        Me.EndUserLicenseRichTextBox.TabIndex = 0
        Me.EndUserLicenseRichTextBox.Text = ""
        '
        'CancelEulaButton
        '
        Me.CancelEulaButton.Location = New System.Drawing.Point(354, 293)
        Me.CancelEulaButton.Name = "CancelEulaButton"
        Me.CancelEulaButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelEulaButton.TabIndex = 1
        Me.CancelEulaButton.Text = "Cancel"
        Me.CancelEulaButton.UseVisualStyleBackColor = True
        '
        'AgreeButton
        '
        Me.AgreeButton.Location = New System.Drawing.Point(273, 293)
        Me.AgreeButton.Name = "AgreeButton"
        Me.AgreeButton.Size = New System.Drawing.Size(75, 23)
        Me.AgreeButton.TabIndex = 2
        Me.AgreeButton.Text = "Agree"
        Me.EulaToolTip.SetToolTip(Me.AgreeButton, "Agreeing to the Alteto! 2010 EULA is required to continue Alteto! setup.")
        Me.AgreeButton.UseVisualStyleBackColor = True
        '
        'AgreementLabel
        '
        Me.AgreementLabel.AutoSize = True
        Me.AgreementLabel.Location = New System.Drawing.Point(12, 271)
        Me.AgreementLabel.Margin = New System.Windows.Forms.Padding(3, 0, 3, 6)
        Me.AgreementLabel.Name = "AgreementLabel"
        Me.AgreementLabel.Size = New System.Drawing.Size(407, 13)
        Me.AgreementLabel.TabIndex = 3
        Me.AgreementLabel.Text = "I acknowledge and agree to all the terms and conditions outlined in the EULA abov" & _
            "e."
        '
        'AltetoEULA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(441, 326)
        Me.Controls.Add(Me.AgreementLabel)
        Me.Controls.Add(Me.AgreeButton)
        Me.Controls.Add(Me.CancelEulaButton)
        Me.Controls.Add(Me.EndUserLicenseRichTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AltetoEULA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alteto! 2010 EULA"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EndUserLicenseRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents CancelEulaButton As System.Windows.Forms.Button
    Friend WithEvents AgreeButton As System.Windows.Forms.Button
    Friend WithEvents AgreementLabel As System.Windows.Forms.Label
    Friend WithEvents EulaToolTip As System.Windows.Forms.ToolTip
End Class
