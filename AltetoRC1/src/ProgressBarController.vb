''' <summary>
''' Holds shared progress-bar state: a message string that starts empty and an integer tick that
''' starts at zero, each read and written directly through shared properties with no checks or
''' locking. progressBarUpdater creates an instance on first access and returns that same instance
''' afterward, though all the state lives in shared fields.
''' </summary>
Public Class ProgressBarController
    Private Shared _progressBarUpdater As ProgressBarController = Nothing
    Private Shared _progressBarMessage As String = ""
    Private Shared _progressBarMessageTick As Integer = 0
    Public Shared ReadOnly Property progressBarUpdater As Object
        Get
            If _progressBarUpdater Is Nothing Then
                _progressBarUpdater = New ProgressBarController()
            End If
            Return _progressBarUpdater

        End Get

    End Property
    Public Shared Property progressBarMessage As String
        Get
            Return _progressBarMessage
        End Get
        Set(ByVal value As String)
            _progressBarMessage = value
        End Set
    End Property

    Public Shared Property progressBarMessageTick As Integer
        Get
            Return _progressBarMessageTick
        End Get
        Set(ByVal value As Integer)
            _progressBarMessageTick = value
        End Set
    End Property
End Class
