''' <summary>
''' Holds one message and its phone number. Status starts False in the constructor.
''' </summary>
Friend Class SMS_Record
    ''' <summary>
    ''' Both fields are declared as String in one statement; each starts as Nothing until the
    ''' constructor assigns it.
    ''' </summary>
    Private _sms, _tel As String
    Private _status As Boolean

    ''' <summary>
    ''' Stores both arguments exactly as passed, with no check for Nothing, empty text or phone
    ''' number format.
    ''' </summary>
    Public Sub New(ByVal message As String, ByVal tel As String)
        _sms = message
        _tel = tel
        _status = False
    End Sub
    Public Property Message() As String
        Get
            Return _sms
        End Get
        Set(ByVal value As String)
            _sms = value
        End Set
    End Property
    Public Property Tel() As String
        Get
            Return _tel
        End Get
        Set(ByVal value As String)
            _tel = value
        End Set
    End Property
    ''' <summary>
    ''' Only callers can set this flag to True; this class never changes it after construction.
    ''' </summary>
    Public Property Status() As Boolean
        Get
            Return _status
        End Get
        Set(ByVal value As Boolean)
            _status = value
        End Set
    End Property
End Class
