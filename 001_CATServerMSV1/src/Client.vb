''' <summary>
''' One client entry of the server's config file. ClientCollection.Update writes each empty or unset
''' property as a commented-out line. Remove treats Address as the identity.
''' </summary>
Public Class Client
    ''' <summary>
    ''' Every field starts as Nothing, and each property below only reads or writes its own field,
    ''' with no trimming, validation or defaulting, so a value that is never set stays Nothing
    ''' rather than becoming an empty string.
    ''' </summary>
    Private ms_Address As String
    Private ms_Secret As String
    Private ms_Shortname As String
    Private ms_NasType As String
    Private ms_Login As String
    Private ms_Password As String
    ''' <summary>
    ''' Address is stored exactly as given, and Remove matches entries on it, so changing it alters
    ''' which entry a later Remove finds.
    ''' </summary>
    Public Property Address() As String
        Get
            Return Me.ms_Address
        End Get
        Set(ByVal Value As String)
            Me.ms_Address = Value
        End Set
    End Property
    Public Property Secret() As String
        Get
            Return Me.ms_Secret
        End Get
        Set(ByVal Value As String)
            Me.ms_Secret = Value
        End Set
    End Property
    Public Property Shortname() As String
        Get
            Return Me.ms_Shortname
        End Get
        Set(ByVal Value As String)
            Me.ms_Shortname = Value
        End Set
    End Property
    Public Property NasType() As String
        Get
            Return Me.ms_NasType
        End Get
        Set(ByVal Value As String)
            Me.ms_NasType = Value
        End Set
    End Property
    Public Property Login() As String
        Get
            Return Me.ms_Login
        End Get
        Set(ByVal Value As String)
            Me.ms_Login = Value
        End Set
    End Property
    ''' <summary>
    ''' Password, like Secret, is kept exactly as the string passed in.
    ''' </summary>
    Public Property Password() As String
        Get
            Return Me.ms_Password
        End Get
        Set(ByVal Value As String)
            Me.ms_Password = Value
        End Set
    End Property
End Class
