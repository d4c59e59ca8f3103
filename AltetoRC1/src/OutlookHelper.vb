Imports Outlook = Microsoft.Office.Interop.Outlook

''' <summary>
''' The windows' way into Outlook: its names dialog, the contacts and their forms.
''' </summary>
Public Class OutlookHelper

    Private _outlookApplication As Outlook.Application = Globals.ThisAddIn.Application

    ''' <summary>
    ''' Shows Outlook's names dialog and resolves the picked recipients; Nothing when it is cancelled.
    ''' </summary>
    Public Function GetContacts() As List(Of AltetoContact)
        Dim namesDialog As Outlook.SelectNamesDialog = _outlookApplication.Session.GetSelectNamesDialog()
        If Not namesDialog.Display() Then Return Nothing
        Dim resolver As New ContactResolver
        Return resolver.ResolveRecipientsToAltetoContacts(namesDialog.Recipients)
    End Function

    ''' <summary>
    ''' The contact with a number whose digits are phoneNumber, as the windows format it; else Nothing.
    ''' </summary>
    Public Function FindContact(ByVal phoneNumber As String) As Outlook.ContactItem
        Dim contactsFolder As Outlook.MAPIFolder = _outlookApplication.Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderContacts)
        For Each item As Object In contactsFolder.Items
            Dim contact As Outlook.ContactItem = TryCast(item, Outlook.ContactItem)
            If contact IsNot Nothing AndAlso GetContactPhoneNumbers(contact).Any(Function(number) Digits(number) = phoneNumber) Then
                Return contact
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The contact's numbers that are set, labelled as the dialer reads them, e.g. "Mobile: (555) 201-0001".
    ''' </summary>
    Public Function GetContactPhoneNumbers(ByVal contact As Outlook.ContactItem) As List(Of String)
        Dim phoneNumbers As New List(Of String)
        If Not String.IsNullOrEmpty(contact.MobileTelephoneNumber) Then phoneNumbers.Add("Mobile: " & contact.MobileTelephoneNumber)
        If Not String.IsNullOrEmpty(contact.BusinessTelephoneNumber) Then phoneNumbers.Add("Work: " & contact.BusinessTelephoneNumber)
        If Not String.IsNullOrEmpty(contact.HomeTelephoneNumber) Then phoneNumbers.Add("Home: " & contact.HomeTelephoneNumber)
        Return phoneNumbers
    End Function

    Public Sub OpenContactForm(ByVal contact As Outlook.ContactItem)
        contact.Display()
    End Sub

    ''' <summary>
    ''' Opens a new contact with the number as its mobile number.
    ''' </summary>
    Public Sub CreatContactForm(ByVal phoneNumber As String)
        Dim contact As Outlook.ContactItem = _outlookApplication.CreateItem(Outlook.OlItemType.olContactItem)
        contact.MobileTelephoneNumber = phoneNumber
        contact.Display()
    End Sub

    ''' <summary>
    ''' The digits, without the leading 1 of an 11-digit number, as the windows' FormatPhoneNumbers gives them.
    ''' </summary>
    Private Function Digits(ByVal phoneNumber As String) As String
        Dim numberDigits As String = New String(phoneNumber.Where(Function(c) Char.IsNumber(c)).ToArray())
        If numberDigits.Length = 11 Then numberDigits = numberDigits.TrimStart("1"c)
        Return numberDigits
    End Function
End Class
