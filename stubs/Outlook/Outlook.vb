' Stand-in for Outlook, the add-in's host, which is not rebuilt: the Microsoft.Office.Interop.Outlook
' types and members that the add-in calls, working on the address book in AddressBook.xml, with a
' names dialog to pick recipients and a plain form for a contact.
Namespace Microsoft.Office.Interop.Outlook
    Public Enum OlDisplayType
        olUser = 0
        olDistList = 1
        olPrivateDistList = 5
    End Enum

    Public Enum OlAddressEntryUserType
        olExchangeUserAddressEntry = 0
        olExchangeDistributionListAddressEntry = 1
        olExchangeRemoteUserAddressEntry = 5
        olOutlookContactAddressEntry = 10
        olOutlookDistributionListAddressEntry = 11
        olOtherAddressEntry = 40
    End Enum

    Public Enum OlDefaultFolders
        olFolderContacts = 10
    End Enum

    Public Enum OlItemType
        olContactItem = 2
    End Enum

    ''' <summary>Outlook's application, on an address book read from a plain XML file.</summary>
    Public Class Application
        Friend ReadOnly Entries As New List(Of AddressEntry)
        Friend ReadOnly Contacts As New List(Of Object)

        Public Sub New(Optional addressBookFile As String = Nothing)
            Session = New [NameSpace](Me)
            Dim book As XDocument = XDocument.Load(If(addressBookFile, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AddressBook.xml")))
            For Each element As XElement In book.Root.Elements("Contact")
                Dim contact As New ContactItem(Me) With {
                    .FullName = CStr(element.@FullName), .MobileTelephoneNumber = CStr(element.@Mobile),
                    .BusinessTelephoneNumber = CStr(element.@Work), .HomeTelephoneNumber = CStr(element.@Home),
                    .Email1Address = CStr(element.@Email), .Email1AddressType = CStr(element.@EmailType),
                    .Email1DisplayName = If(CStr(element.@EmailDisplayName), CStr(element.@FullName))}
                contact.Save()
            Next
            For Each element As XElement In book.Root.Elements("ExchangeUser")
                Dim user As New ExchangeUser With {.Name = element.@Name, .MobileTelephoneNumber = element.@Mobile, .PrimarySmtpAddress = element.@Smtp}
                Entries.Add(New AddressEntry With {.Name = user.Name, .Address = user.PrimarySmtpAddress, .Type = "EX",
                    .AddressEntryUserType = OlAddressEntryUserType.olExchangeUserAddressEntry, .ExchangeUser = user})
            Next
            For Each element As XElement In book.Root.Elements("PrivateList")
                Entries.Add(New AddressEntry With {.Name = element.@Name, .Type = "MAPIPDL", .DisplayType = OlDisplayType.olPrivateDistList,
                    .AddressEntryUserType = OlAddressEntryUserType.olOutlookDistributionListAddressEntry, .Members = ReadMembers(element)})
            Next
            For Each element As XElement In book.Root.Elements("ExchangeList")
                Dim list As New ExchangeDistributionList With {.PrimarySmtpAddress = element.@Smtp, .Members = ReadMembers(element)}
                Entries.Add(New AddressEntry With {.Name = element.@Name, .Address = list.PrimarySmtpAddress, .Type = "EX", .DisplayType = OlDisplayType.olDistList,
                    .AddressEntryUserType = OlAddressEntryUserType.olExchangeDistributionListAddressEntry, .DistributionList = list})
            Next
        End Sub

        ''' <summary>A list's members: entries of the book by name (a name not in it has no contact) and mobile numbers.</summary>
        Private Function ReadMembers(list As XElement) As AddressEntries
            Dim members As New AddressEntries
            For Each element As XElement In list.Elements()
                If element.Name = "Mobile" Then
                    members.Add(New AddressEntry With {.Name = element.@Name, .Address = element.@Number, .Type = "MOBILE",
                        .AddressEntryUserType = OlAddressEntryUserType.olOtherAddressEntry})
                Else
                    members.Add(If(FindEntry(element.@Name), New AddressEntry With {.Name = element.@Name, .Type = "SMTP",
                        .AddressEntryUserType = OlAddressEntryUserType.olOtherAddressEntry}))
                End If
            Next
            Return members
        End Function

        Friend Function FindEntry(name As String) As AddressEntry
            Return Entries.FirstOrDefault(Function(e) String.Equals(e.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Public ReadOnly Property Session As [NameSpace]

        ''' <summary>
        ''' CreateItem ignores itemType and always returns a new, unsaved ContactItem, whereas
        ''' Outlook returns an item of the requested type.
        ''' </summary>
        Public Function CreateItem(itemType As OlItemType) As Object
            Return New ContactItem(Me)
        End Function
    End Class

    Public Class [NameSpace]
        Private ReadOnly _application As Application

        Friend Sub New(application As Application)
            _application = application
        End Sub

        Public Function CreateRecipient(recipientName As String) As Recipient
            Return New Recipient(_application, recipientName)
        End Function

        Public Function GetSelectNamesDialog() As SelectNamesDialog
            Return New SelectNamesDialog(_application)
        End Function

        ''' <summary>
        ''' GetDefaultFolder ignores folderType and always returns the contacts list as a plain
        ''' zero-based List. Outlook instead returns the folder of the requested type, with a
        ''' one-based Items collection.
        ''' </summary>
        Public Function GetDefaultFolder(folderType As OlDefaultFolders) As MAPIFolder
            Return New MAPIFolder With {.Items = _application.Contacts}
        End Function
    End Class

    Public Class MAPIFolder
        Public Property Items As List(Of Object)
    End Class

    ''' <summary>
    ''' Recipients is a plain List, so indexing starts at 0 here, whereas Outlook's Recipients
    ''' collection starts at 1.
    ''' </summary>
    Public Class Recipients
        Inherits List(Of Recipient)
    End Class

    Public Class Recipient
        Private ReadOnly _application As Application

        Friend Sub New(application As Application, recipientName As String)
            _application = application
            Name = recipientName
        End Sub

        Public ReadOnly Property Name As String
        Public Property AddressEntry As AddressEntry
        Public ReadOnly Property Resolved As Boolean
            Get
                Return AddressEntry IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property DisplayType As OlDisplayType
            Get
                Return AddressEntry.DisplayType
            End Get
        End Property

        ''' <summary>Finds the address book entry with the recipient's name.</summary>
        Public Function Resolve() As Boolean
            ' Resolve only finds an entry whose name equals the whole recipient name, ignoring
            ' case. Outlook's Resolve also matches partial names and addresses against its address
            ' lists.
            AddressEntry = _application.FindEntry(Name)
            Return Resolved
        End Function
    End Class

    ''' <summary>
    ''' AddressEntries is a plain List, so indexing starts at 0 here, whereas Outlook's
    ''' AddressEntries collection starts at 1.
    ''' </summary>
    Public Class AddressEntries
        Inherits List(Of AddressEntry)
    End Class

    Public Class AddressEntry
        Public Property Name As String
        Public Property Address As String
        Public Property Type As String
        Public Property AddressEntryUserType As OlAddressEntryUserType
        Public Property DisplayType As OlDisplayType
        Public Property Members As AddressEntries
        Friend Property Contact As ContactItem
        Friend Property ExchangeUser As ExchangeUser
        Friend Property DistributionList As ExchangeDistributionList

        Public Function GetContact() As ContactItem
            Return Contact
        End Function

        Public Function GetExchangeUser() As ExchangeUser
            Return ExchangeUser
        End Function

        Public Function GetExchangeDistributionList() As ExchangeDistributionList
            Return DistributionList
        End Function
    End Class

    Public Class ExchangeUser
        Public Property Name As String
        Public Property MobileTelephoneNumber As String
        Public Property PrimarySmtpAddress As String
    End Class

    Public Class ExchangeDistributionList
        Public Property PrimarySmtpAddress As String
        Friend Property Members As AddressEntries

        Public Function GetExchangeDistributionListMembers() As AddressEntries
            Return Members
        End Function
    End Class

    ''' <summary>A contact; Display shows it in a plain form, whose Save keeps it in the contacts.</summary>
    Public Class ContactItem
        Private ReadOnly _application As Application

        Friend Sub New(application As Application)
            _application = application
        End Sub

        Public Property FullName As String
        Public Property MobileTelephoneNumber As String
        Public Property BusinessTelephoneNumber As String
        Public Property HomeTelephoneNumber As String
        Public Property Email1Address As String
        Public Property Email1AddressType As String
        Public Property Email1DisplayName As String

        Public Sub Save()
            If _application.Contacts.Contains(Me) Then Return
            _application.Contacts.Add(Me)
            _application.Entries.Add(New AddressEntry With {.Name = FullName, .Address = Email1Address, .Type = If(Email1AddressType, "SMTP"),
                .AddressEntryUserType = OlAddressEntryUserType.olOutlookContactAddressEntry, .Contact = Me})
        End Sub

        ''' <summary>
        ''' Display opens a plain modeless form and takes no argument, whereas Outlook's
        ''' ContactItem.Display opens the contact inspector and has an optional Modal argument.
        ''' </summary>
        Public Sub Display()
            Dim form As New Form With {.Text = If(FullName, "Untitled") & " - Contact", .Width = 360, .Height = 260}
            Dim table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
            Dim fields As New Dictionary(Of String, TextBox)
            For Each label As String In {"Full name", "Mobile", "Business", "Home", "E-mail"}
                fields(label) = New TextBox With {.Width = 220}
                table.Controls.Add(New Label With {.Text = label, .AutoSize = True})
                table.Controls.Add(fields(label))
            Next
            fields("Full name").Text = FullName
            fields("Mobile").Text = MobileTelephoneNumber
            fields("Business").Text = BusinessTelephoneNumber
            fields("Home").Text = HomeTelephoneNumber
            fields("E-mail").Text = Email1Address
            Dim saveButton As New Button With {.Text = "Save && Close"}
            AddHandler saveButton.Click,
                Sub()
                    FullName = fields("Full name").Text
                    MobileTelephoneNumber = fields("Mobile").Text
                    BusinessTelephoneNumber = fields("Business").Text
                    HomeTelephoneNumber = fields("Home").Text
                    Email1Address = fields("E-mail").Text
                    Save()
                    form.Close()
                End Sub
            table.Controls.Add(saveButton)
            form.Controls.Add(table)
            form.Show()
        End Sub
    End Class

    ''' <summary>Outlook's names dialog: pick entries of the address book as recipients.</summary>
    Public Class SelectNamesDialog
        Private ReadOnly _application As Application

        Friend Sub New(application As Application)
            _application = application
        End Sub

        Public ReadOnly Property Recipients As New Recipients

        Public Function Display() As Boolean
            Using form As New Form With {.Text = "Select Names: Contacts", .Width = 360, .Height = 380}
                Dim names As New ListBox With {.Dock = DockStyle.Fill, .SelectionMode = SelectionMode.MultiExtended}
                names.Items.AddRange(_application.Entries.Select(Function(e) e.Name).ToArray())
                Dim okButton As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                form.Controls.Add(names)
                form.Controls.Add(okButton)
                form.AcceptButton = okButton
                If form.ShowDialog() <> DialogResult.OK Then Return False
                For Each picked As String In names.SelectedItems
                    Dim recipient As Recipient = _application.Session.CreateRecipient(picked)
                    recipient.Resolve()
                    Recipients.Add(recipient)
                Next
                Return True
            End Using
        End Function
    End Class
End Namespace
