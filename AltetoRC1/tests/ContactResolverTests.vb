Imports Outlook = Microsoft.Office.Interop.Outlook

<Collection("Add-in")>
Public Class ContactResolverTests
    Private ReadOnly _outlook As Outlook.Application

    Public Sub New(fixture As AddInFixture)
        _outlook = fixture.AddIn.Application
    End Sub

    ''' <summary>
    ''' Creates and resolves one Outlook recipient per name through the add-in's session, then
    ''' passes the whole collection to ContactResolver in one call, so the order of the names is the
    ''' order the resolver sees.
    ''' </summary>
    Private Function Resolve(ParamArray names() As String) As List(Of AltetoContact)
        Dim recipients As New Outlook.Recipients
        For Each name As String In names
            Dim recipient As Outlook.Recipient = _outlook.Session.CreateRecipient(name)
            ' The result of Resolve is ignored and the recipient is added anyway, so a name that
            ' matches nothing still reaches the resolver, as the skipping test needs.
            recipient.Resolve()
            recipients.Add(recipient)
        Next
        Return New ContactResolver().ResolveRecipientsToAltetoContacts(recipients)
    End Function

    ''' <summary>
    ''' Flattens each contact to name|cell|callback|email so one array comparison checks all four
    ''' fields and the order; a contact with only an email shows as three bars with two empty fields
    ''' between them.
    ''' </summary>
    Private Shared Function Described(contacts As List(Of AltetoContact)) As String()
        Return contacts.Select(Function(c) c.altetoContactFullName & "|" & c.altetoCellPhoneNumber & "|" & c.altetoReceiveCallbackNumber & "|" & c.altetoEmailAddress).ToArray()
    End Function

    <Fact>
    Public Sub AContact_AnExchangeUser_AndAnExchangeAddress_BecomeContacts()
        Assert.Equal({"Ann Smith|(555) 201-0001|(555) 201-0001|ann@example.com",
                      "Bob Jones|(555) 201-0002|(555) 201-0002|bob.jones@corp.example",
                      "Dana Wells|(555) 201-0004|(555) 201-0004|dana.wells@corp.example",
                      "Eve Park|||eve@example.com"},
                     Described(Resolve("Ann Smith", "Bob Jones", "Dana Wells", "Eve Park")))
    End Sub

    ''' <summary>
    ''' Expected order follows the input: the first list's members, then the second list's, while
    ''' the name given last is already a member of the first list and so appears only once.
    ''' </summary>
    <Fact>
    Public Sub DistributionLists_GiveTheirMembers_OneLevel_WithoutDuplicates()
        Assert.Equal({"Ann Smith|(555) 201-0001|(555) 201-0001|ann@example.com",
                      "Carl Diaz|(555) 201-0003|(555) 201-0003|carl@example.com",
                      "Grandma|(555) 201-0006|(555) 201-0006|",
                      "Bob Jones|(555) 201-0002|(555) 201-0002|bob.jones@corp.example",
                      "Sales Cell|(555) 201-0007|(555) 201-0007|"},
                     Described(Resolve("Family", "Sales Team", "Ann Smith")))
    End Sub

    ''' <summary>
    ''' A name with no match yields no contact and does not stop the rest: the first list's two
    ''' members still come first and the last name follows.
    ''' </summary>
    <Fact>
    Public Sub AMemberWithoutAContact_IsSkipped_AndItsListGoesOn()
        Assert.Equal({"Carl Diaz|(555) 201-0003|(555) 201-0003|carl@example.com",
                      "Eve Park|||eve@example.com",
                      "Bob Jones|(555) 201-0002|(555) 201-0002|bob.jones@corp.example"},
                     Described(Resolve("Old Friends", "Nobody In The Book", "Bob Jones")))
    End Sub

    ''' <summary>
    ''' Only the two names resolved through Exchange return an SMTP address, including one looked up
    ''' in 'Last, First' form; a contact-folder entry and an unknown name both return an empty
    ''' string.
    ''' </summary>
    <Fact>
    Public Sub ResolveDisplayNameToSMTP_AnswersOnlyForExchangeEntries()
        Dim resolver As New ContactResolver()
        Assert.Equal("dana.wells@corp.example", resolver.ResolveDisplayNameToSMTP("Wells, Dana"))
        Assert.Equal("sales@corp.example", resolver.ResolveDisplayNameToSMTP("Sales Team"))
        Assert.Equal("", resolver.ResolveDisplayNameToSMTP("Ann Smith"))
        Assert.Equal("", resolver.ResolveDisplayNameToSMTP("Nobody In The Book"))
    End Sub
End Class
