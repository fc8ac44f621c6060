''' <summary>
''' The combo box lists Description through ToString. Port number, port string and description are
''' set separately, and nothing here keeps them consistent with each other.
''' </summary>
Public Class cSerialPort
    'This class represents COMM port object.
    'It is used inside serial port control

    Private m_iCOMPortNumber As Integer
    Private m_sCOMPortString As String
    Private m_sDescription As String

    ''' <summary>
    ''' Both flags default to False and change only when a caller sets them.
    ''' </summary>
    Public Property IsIngenicoDevice As Boolean = False
    Public Property IsUnknownDevice As Boolean = False

    Public Property COMPortNumber As Integer
        Get
            Return m_iCOMPortNumber
        End Get
        Set(ByVal value As Integer)
            m_iCOMPortNumber = value
        End Set
    End Property

    Public Property COMPortString As String
        Get
            Return m_sCOMPortString
        End Get
        Set(ByVal value As String)
            m_sCOMPortString = value
        End Set
    End Property

    Public Property Description As String
        Get
            Return m_sDescription
        End Get
        Set(ByVal value As String)
            m_sDescription = value
        End Set
    End Property

    'This function overrides the inherited ToString function.
    'It is done in order to return the item description when ToString is called 
    Public Overrides Function ToString() As String
        Return (Description)
    End Function
End Class
