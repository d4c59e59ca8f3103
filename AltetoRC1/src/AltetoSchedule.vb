''' <summary>
''' Describes one scheduled send: the time it runs, the AltetoContact recipients, the
''' AltetoAttachment files, the message text and whether invites are sent. The class only stores
''' values and checks none of them. Both lists start as Nothing rather than empty, so code that
''' builds a schedule must assign a list before adding items, and code that reads one should allow
''' for Nothing. The message starts as an empty string, the time as Date's default value and the
''' invites flag as False.
''' </summary>
Public Class AltetoSchedule
#Region "Instantiations"
    Sub New()
    End Sub
#End Region

#Region "New Alteto Schedule Properties"
    'execution time of Alteto
    Private _altetoExecutionTime As Date
    Public Property altetoExecutionTime() As Date
        Get
            Return _altetoExecutionTime
        End Get
        Set(ByVal value As Date)
            _altetoExecutionTime = value
        End Set
    End Property

    'Alteto recipients of this schedule
    Private _altetoRecipients As List(Of AltetoContact)
    Public Property altetoRecipients() As List(Of AltetoContact)
        Get
            Return _altetoRecipients
        End Get
        Set(ByVal value As List(Of AltetoContact))
            _altetoRecipients = value
        End Set
    End Property

    'Alteto Attachments
    Private _altetoAttachments As List(Of AltetoAttachment)
    Public Property altetoAttachments() As List(Of AltetoAttachment)
        Get
            Return _altetoAttachments
        End Get
        Set(ByVal value As List(Of AltetoAttachment))
            _altetoAttachments = value
        End Set
    End Property


    'Alteto Message
    Private _altetoScheduleMessage As String = ""
    Public Property altetoScheduleMessage() As String
        Get
            Return _altetoScheduleMessage
        End Get
        Set(ByVal value As String)
            _altetoScheduleMessage = value
        End Set
    End Property

    'Whether invites are sent for this schedule
    Private _altetoSendInvites As Boolean
    Public Property altetoSendInvites() As Boolean
        Get
            Return _altetoSendInvites
        End Get
        Set(ByVal value As Boolean)
            _altetoSendInvites = value
        End Set
    End Property

#End Region
End Class
