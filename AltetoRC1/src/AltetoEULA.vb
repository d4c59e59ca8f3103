''' <summary>
''' Displays license text from an RTF resource and records the user's answer in application
''' settings. Agreeing stores True with the current local time as text, while cancelling stores
''' False and an empty date. Either button saves the settings and then closes the form.
''' </summary>
Public Class AltetoEULA

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.EndUserLicenseRichTextBox.Rtf = My.Resources.Resources.Alteto2010EULA
    End Sub

    Private Sub CancelEulaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelEulaButton.Click
        My.Settings.AltetoEULAAccepted = False
        My.Settings.AltetoEULAAcceptedDate = ""
        My.Settings.Save()
        Close()
    End Sub

    Private Sub AgreeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgreeButton.Click
        My.Settings.AltetoEULAAccepted = True
        ' Parameterless ToString formats with the current culture, so the stored date text differs
        ' between machine locales.
        My.Settings.AltetoEULAAcceptedDate = DateTime.Now.ToString
        My.Settings.Save()
        Close()
    End Sub
End Class
