''' <summary>
''' Holds one resolved callback target. Every string field starts as an empty string, never Nothing,
''' so unset values compare equal in duplicate checks instead of failing.
''' </summary>
Public Class AltetoContact
#Region "Instantiations"
    Sub New()

    End Sub
#End Region
#Region "New Alteto Contact Properties"
    'Name of Alteto contact
    Private _altetoContactFullName As String = ""
    Public Property altetoContactFullName() As String
        Get
            Return _altetoContactFullName
        End Get
        Set(ByVal value As String)
            _altetoContactFullName = value
        End Set
    End Property

    'Number call backs will be sent to when made will be sent to
    Private _altetoReceiveCallbackNumber As String = ""
    ''' <summary>
    ''' The resolver always fills this with the same mobile number as altetoCellPhoneNumber, or
    ''' leaves both empty.
    ''' </summary>
    Public Property altetoReceiveCallbackNumber() As String
        Get
            Return _altetoReceiveCallbackNumber
        End Get
        Set(ByVal value As String)
            _altetoReceiveCallbackNumber = value
        End Set
    End Property

    'Mobile/cell phone number that will be called
    Private _altetoCellPhoneNumber As String = ""
    Public Property altetoCellPhoneNumber() As String
        Get
            Return _altetoCellPhoneNumber
        End Get
        Set(ByVal value As String)
            _altetoCellPhoneNumber = value
        End Set
    End Property

    'Email address that item will e-mailed to
    Private _altetoEmailAddress As String = ""
    Public Property altetoEmailAddress() As String
        Get
            Return _altetoEmailAddress
        End Get
        Set(ByVal value As String)
            _altetoEmailAddress = value
        End Set
    End Property



#End Region
End Class
