' Turns the recipients of an Outlook item into AltetoContact records that hold a name, one mobile
' number and an email address. ResolveRecipientsToAltetoContacts walks the recipients and branches
' on each one's display type. It reads fields from a linked ContactItem, from an ExchangeUser or
' from the raw address entry, then passes each new record through IsDuplicate before adding it to
' the instance list _altetoContacts. Exchange-type contact addresses go through
' ResolveDisplayNameToSMTP, which uses the Outlook application captured when the resolver is
' created. The list persists across calls, so one instance accumulates every recipient it has been
' given.
Imports Microsoft.Office.Interop
''' <summary>
''' Builds one flat, de-duplicated list of AltetoContact from Outlook recipients. Personal and
''' Exchange distribution lists are expanded one level into their members, and a member that is
''' itself a list is not opened further. Any other recipient gives at most one contact.
''' </summary>
Public Class ContactResolver

    'Use: This class will resolve alteto contacts, phone numbers and email addresses from outlook recipients

#Region "Instantiations"
    Sub New()

    End Sub
#End Region
#Region "Alteto Contact Resolver Module"
    ''' <summary>
    ''' Read once, when the resolver is constructed, so a resolver can only be created while the
    ''' add-in's Globals are set up. Only ResolveDisplayNameToSMTP uses it.
    ''' </summary>
    Private _outlookApplication As Outlook.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' Shared by every call on this instance, so results and duplicate checks carry over between
    ''' calls. The method returns this same list, so a caller that changes it also changes what
    ''' IsDuplicate compares against on the next call.
    ''' </summary>
    Private _altetoContacts As New List(Of AltetoContact)

    ''' <summary>
    ''' Adds each recipient's contacts in recipient order and returns the accumulated list. When
    ''' records match, the one added first is kept along with its name. A recipient that yields
    ''' nothing usable adds nothing, so an empty Recipients collection returns the list unchanged,
    ''' which is empty on a fresh instance.
    ''' </summary>
    Public Function ResolveRecipientsToAltetoContacts(ByVal _recipients As Outlook.Recipients) As List(Of AltetoContact)

        ' Each recipient is handled by exactly one of three branches, chosen by its DisplayType:
        ' personal list, Exchange list, or single entry.
        For Each item As Outlook.Recipient In _recipients
            ' Any exception while reading a recipient or its members ends work on that recipient,
            ' and the loop moves on to the next one. Contacts already added from a partly read
            ' list stay in the result.
            Try
                ' Personal distribution list: its members are read straight from the recipient's
                ' AddressEntry, with no Exchange lookup for the list itself.
                If item.DisplayType = Outlook.OlDisplayType.olPrivateDistList Then
                    Dim member As Outlook.AddressEntry
                    For Each member In item.AddressEntry.Members
                        ' A MOBILE entry has no contact record behind it. The else branch takes
                        ' the entry's Address as the phone number and leaves the email empty.
                        If Not member.Type = ("MOBILE") Then
                            ' A member with no linked contact is skipped, and the list goes on.
                            Dim outlookContact As Outlook.ContactItem = member.GetContact
                            If outlookContact Is Nothing Then Continue For
                            Dim altetoContact As New AltetoContact
                            If Not String.IsNullOrEmpty(outlookContact.FullName) Then
                                altetoContact.altetoContactFullName = outlookContact.FullName
                            Else
                                ' The placeholder name plays no part in duplicate checks, which
                                ' compare only the numbers and the email.
                                altetoContact.altetoContactFullName = "Unidentified Contact"
                            End If

                            ' When the contact has no mobile number, both number fields stay
                            ' empty, and the record is still added if its email is new.
                            If Not String.IsNullOrEmpty(outlookContact.MobileTelephoneNumber) Then
                                altetoContact.altetoReceiveCallbackNumber = outlookContact.MobileTelephoneNumber
                            End If

                            If Not String.IsNullOrEmpty(outlookContact.MobileTelephoneNumber) Then
                                altetoContact.altetoCellPhoneNumber = outlookContact.MobileTelephoneNumber
                            End If

                            If Not String.IsNullOrEmpty(outlookContact.Email1Address) Then
                                ' An EX address is an Exchange internal address, not SMTP, so the
                                ' display name is looked up instead. If that lookup fails, the
                                ' email becomes an empty string.
                                If Not outlookContact.Email1AddressType = "EX" Then
                                    altetoContact.altetoEmailAddress = outlookContact.Email1Address
                                Else
                                    altetoContact.altetoEmailAddress = ResolveDisplayNameToSMTP(outlookContact.Email1DisplayName)
                                End If
                            End If

                            ' The check runs against every record gathered so far, including
                            ' records from earlier recipients and from earlier calls.
                            If Not IsDuplicate(altetoContact) Then
                                _altetoContacts.Add(altetoContact)
                            End If
                        Else
                            Dim newAltetoContact As New AltetoContact
                            If Not String.IsNullOrEmpty(member.Name) Then
                                newAltetoContact.altetoContactFullName = member.Name
                            Else
                                newAltetoContact.altetoContactFullName = "Unidentified Contact"
                            End If

                            ' Because Address serves as the phone number here, the record has no
                            ' email, and IsDuplicate effectively decides on the number alone.
                            If Not String.IsNullOrEmpty(member.Address) Then
                                newAltetoContact.altetoReceiveCallbackNumber = member.Address
                            End If

                            If Not String.IsNullOrEmpty(member.Address) Then
                                newAltetoContact.altetoCellPhoneNumber = member.Address
                            End If

                            If Not IsDuplicate(newAltetoContact) Then
                                _altetoContacts.Add(newAltetoContact)
                            End If
                        End If
                    Next

                ElseIf item.DisplayType = Outlook.OlDisplayType.olDistList Then
                    ' An Exchange list is expanded through its Exchange list object. If the entry
                    ' has none, the chained call throws, and the Catch drops the whole recipient.
                    Dim distributionListMemberColection As Outlook.AddressEntries = item.AddressEntry.GetExchangeDistributionList.GetExchangeDistributionListMembers
                    For Each member As Outlook.AddressEntry In distributionListMemberColection
                        If Not member.Type = ("MOBILE") Then
                            Dim newAltetoContact As New AltetoContact
                            ' A member linked to a ContactItem is read the same way as a
                            ' personal-list member. Otherwise its Exchange user record supplies
                            ' the name, the mobile number and the primary SMTP address.
                            If Not member.GetContact Is Nothing Then
                                Dim contactItem As Outlook.ContactItem = member.GetContact
                                If Not String.IsNullOrEmpty(contactItem.FullName) Then
                                    newAltetoContact.altetoContactFullName = contactItem.FullName
                                Else
                                    newAltetoContact.altetoContactFullName = "Unidentified Contact"
                                End If

                                If Not String.IsNullOrEmpty(contactItem.MobileTelephoneNumber) Then
                                    newAltetoContact.altetoReceiveCallbackNumber = contactItem.MobileTelephoneNumber
                                End If

                                If Not String.IsNullOrEmpty(contactItem.MobileTelephoneNumber) Then
                                    newAltetoContact.altetoCellPhoneNumber = contactItem.MobileTelephoneNumber
                                End If


                                If Not String.IsNullOrEmpty(contactItem.Email1Address) Then
                                    If Not contactItem.Email1AddressType = "EX" Then
                                        newAltetoContact.altetoEmailAddress = contactItem.Email1Address
                                    Else
                                        newAltetoContact.altetoEmailAddress = ResolveDisplayNameToSMTP(contactItem.Email1DisplayName)
                                    End If
                                End If

                                If Not IsDuplicate(newAltetoContact) Then
                                    _altetoContacts.Add(newAltetoContact)
                                End If
                            Else
                                Dim exchangeUser As Outlook.ExchangeUser = member.GetExchangeUser
                                ' A member that is neither, such as a nested list, is skipped.
                                If exchangeUser Is Nothing Then Continue For

                                If Not String.IsNullOrEmpty(exchangeUser.Name) Then
                                    newAltetoContact.altetoContactFullName = exchangeUser.Name
                                Else
                                    newAltetoContact.altetoContactFullName = "Unidentified Contact"
                                End If

                                If Not String.IsNullOrEmpty(exchangeUser.MobileTelephoneNumber) Then
                                    newAltetoContact.altetoReceiveCallbackNumber = exchangeUser.MobileTelephoneNumber
                                End If

                                If Not String.IsNullOrEmpty(exchangeUser.MobileTelephoneNumber) Then
                                    newAltetoContact.altetoCellPhoneNumber = exchangeUser.MobileTelephoneNumber
                                End If

                                ' An Exchange user already exposes an SMTP address, so no
                                ' display-name lookup is needed here.
                                If Not String.IsNullOrEmpty(exchangeUser.PrimarySmtpAddress) Then
                                    newAltetoContact.altetoEmailAddress = exchangeUser.PrimarySmtpAddress
                                End If

                                If Not IsDuplicate(newAltetoContact) Then
                                    _altetoContacts.Add(newAltetoContact)
                                End If
                            End If
                        Else
                            Dim newAltetoContact As New AltetoContact
                            If Not String.IsNullOrEmpty(member.Name) Then
                                newAltetoContact.altetoContactFullName = member.Name
                            Else
                                newAltetoContact.altetoContactFullName = "Unidentified Contact"
                            End If

                            If Not String.IsNullOrEmpty(member.Address) Then
                                newAltetoContact.altetoReceiveCallbackNumber = member.Address
                            End If

                            If Not String.IsNullOrEmpty(member.Address) Then
                                newAltetoContact.altetoCellPhoneNumber = member.Address
                            End If

                            If Not IsDuplicate(newAltetoContact) Then
                                _altetoContacts.Add(newAltetoContact)
                            End If
                        End If

                    Next
                Else

                    ' Single recipient: an Exchange user is preferred over a linked contact. A
                    ' recipient that has neither adds nothing.
                    If Not item.AddressEntry.GetExchangeUser Is Nothing Then
                        Dim exchangeUser As Outlook.ExchangeUser = item.AddressEntry.GetExchangeUser
                        Dim newAltetoContact As New AltetoContact
                        If Not String.IsNullOrEmpty(exchangeUser.Name) Then
                            newAltetoContact.altetoContactFullName = exchangeUser.Name
                        Else
                            newAltetoContact.altetoContactFullName = "Unidentified Contact"
                        End If

                        If Not String.IsNullOrEmpty(exchangeUser.MobileTelephoneNumber) Then
                            newAltetoContact.altetoReceiveCallbackNumber = exchangeUser.MobileTelephoneNumber
                        End If

                        If Not String.IsNullOrEmpty(exchangeUser.MobileTelephoneNumber) Then
                            newAltetoContact.altetoCellPhoneNumber = exchangeUser.MobileTelephoneNumber
                        End If

                        If Not String.IsNullOrEmpty(exchangeUser.PrimarySmtpAddress) Then
                            newAltetoContact.altetoEmailAddress = exchangeUser.PrimarySmtpAddress
                        End If

                        If Not IsDuplicate(newAltetoContact) Then
                            _altetoContacts.Add(newAltetoContact)
                        End If
                    Else
                        If Not item.AddressEntry.GetContact Is Nothing Then
                            Dim outlookContact As Outlook.ContactItem = item.AddressEntry.GetContact
                            Dim altetoContact As New AltetoContact
                            If Not String.IsNullOrEmpty(outlookContact.FullName) Then
                                altetoContact.altetoContactFullName = outlookContact.FullName
                            Else
                                altetoContact.altetoContactFullName = "Unidentified Contact"
                            End If

                            If Not String.IsNullOrEmpty(outlookContact.MobileTelephoneNumber) Then
                                altetoContact.altetoReceiveCallbackNumber = outlookContact.MobileTelephoneNumber
                            End If

                            If Not String.IsNullOrEmpty(outlookContact.MobileTelephoneNumber) Then
                                altetoContact.altetoCellPhoneNumber = outlookContact.MobileTelephoneNumber
                            End If

                            If Not String.IsNullOrEmpty(outlookContact.Email1Address) Then
                                If Not outlookContact.Email1AddressType = "EX" Then
                                    altetoContact.altetoEmailAddress = outlookContact.Email1Address
                                Else
                                    altetoContact.altetoEmailAddress = ResolveDisplayNameToSMTP(outlookContact.Email1DisplayName)
                                End If
                            End If

                            If Not IsDuplicate(altetoContact) Then
                                _altetoContacts.Add(altetoContact)
                            End If
                        End If

                    End If
                End If

            Catch

            End Try
        Next

        Return _altetoContacts
    End Function

    ''' <summary>
    ''' Two records match when the cell number, the callback number and the email are all equal. The
    ''' name is ignored. Example: two differently named people who both have cell 555 and an empty
    ''' email match, so the second is dropped; cell empty with email X against cell 555 with email X
    ''' do not match. Records with no number and no email all match one another, so at most one such
    ''' record is kept.
    ''' </summary>
    Private Function IsDuplicate(ByVal _altetoDupContact As AltetoContact) As Boolean
        Dim Duplicate As Boolean = False
        For Each contact As AltetoContact In _altetoContacts
            If (_altetoDupContact.altetoCellPhoneNumber = contact.altetoCellPhoneNumber And _altetoDupContact.altetoReceiveCallbackNumber = contact.altetoReceiveCallbackNumber And _altetoDupContact.altetoEmailAddress = contact.altetoEmailAddress) Then
                Duplicate = True
                Return Duplicate
            End If
        Next
        Return Duplicate
    End Function

    ''' <summary>
    ''' Resolves the name against the session's address books and returns the primary SMTP address
    ''' of the Exchange user or Exchange distribution list it names. An unresolved name, any other
    ''' entry type, or a missing Exchange object returns an empty string.
    ''' </summary>
    Public Function ResolveDisplayNameToSMTP(ByVal displayName As String) As String
        Dim recipientToResolve As Outlook.Recipient = _outlookApplication.Session.CreateRecipient(displayName)
        recipientToResolve.Resolve()
        If recipientToResolve.Resolved Then
            ' Local and remote Exchange users are handled alike because both yield an
            ' ExchangeUser.
            Select Case recipientToResolve.AddressEntry.AddressEntryUserType
                Case Outlook.OlAddressEntryUserType.olExchangeUserAddressEntry, Outlook.OlAddressEntryUserType.olExchangeRemoteUserAddressEntry
                    Dim exchangeUser As Outlook.ExchangeUser = recipientToResolve.AddressEntry.GetExchangeUser
                    If Not exchangeUser Is Nothing Then
                        Return exchangeUser.PrimarySmtpAddress
                    End If
                    ' When the Exchange object is missing, Exit Select leads on to the
                    ' empty-string return below.
                    Exit Select
                Case Outlook.OlAddressEntryUserType.olExchangeDistributionListAddressEntry
                    Dim exchangeDistributionList As Outlook.ExchangeDistributionList = recipientToResolve.AddressEntry.GetExchangeDistributionList
                    If Not exchangeDistributionList Is Nothing Then
                        Return exchangeDistributionList.PrimarySmtpAddress
                    End If
                    Exit Select
            End Select

        End If

        Return ""
    End Function
#End Region

    

End Class
