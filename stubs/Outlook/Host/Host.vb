' The host example, a stand-in for Outlook's own part and no more: it creates the Application on the
' stand-in's address book, hands it to the add-in, runs the add-in's startup, shows its ribbon in a
' window and runs the message loop.
Module Host
    <STAThread>
    Sub Main()
        Application.EnableVisualStyles()
        Dim outlookApplication As New Microsoft.Office.Interop.Outlook.Application()
        Dim addIn As New AltetoRC1.ThisAddIn With {.Application = outlookApplication}
        addIn.Startup()
        Dim window As New Form With {.Text = "Outlook", .Width = 760, .Height = 140}
        window.Controls.Add(addIn.CreateRibbon())
        Application.Run(window)
        'Outlook ends the add-in's threads with its process.
        Environment.Exit(0)
    End Sub
End Module
