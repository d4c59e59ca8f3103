''' <summary>
''' Holds one attachment for a schedule as two independent strings, a file name and a file location.
''' Neither is set, checked or combined here, so both start as Nothing.
''' </summary>
Public Class AltetoAttachment

    'New Attachment Name
    Private _altetoFileName As String
    Public Property altetoFileName() As String
        Get
            Return _altetoFileName
        End Get
        Set(ByVal value As String)
            _altetoFileName = value
        End Set
    End Property

    'Location of the Alteto Attachment
    Private _altetoFileLocation As String
    Public Property altetoFileLocation() As String
        Get
            Return _altetoFileLocation
        End Get
        Set(ByVal value As String)
            _altetoFileLocation = value
        End Set
    End Property


End Class
