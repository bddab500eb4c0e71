' Defines two plain data holders with no behaviour beyond storing values. Contact keeps each value
' in a private field behind a Get/Set property, and its constructor fills every field with a
' default. Customer exposes public fields whose defaults are set where they are declared. Neither
' class validates anything, calls the other, or shares state with it.
Namespace EMP
''' <summary>
''' Each property reads or writes its backing field directly with no checks, so any value, including
''' Nothing for strings, is stored exactly as given.
''' </summary>
Public Class Contact
#Region " Local Datamember Declarations "
    ''' <summary>
    ''' The constructor sets this to -1 rather than leaving the Integer default of 0, so a fresh
    ''' Contact reports an ID of -1 until one is assigned.
    ''' </summary>
    Private intID As Integer
    Private intGroupID As Integer
    Private strEmail As String
    Private strFirstName As String
    Private strLastName As String
    Private strJobTitle As String
    Private strCompany As String
    Private strAddress As String
    Private strCity As String
    Private strState As String
    Private strZipPostal As String
    Private strCountry As String
    Private strPhone As String
    Private strFax As String
    Private strCustom1 As String
    Private strCustom2 As String
    Private strCustom3 As String
    Private strCustom4 As String
    Private strCustom5 As String
    Private blnSubscribed As Boolean
    Private strNotes As String
    ''' <summary>
    ''' The field initializer runs before the constructor body, so the constructor's own assignment
    ''' of Now replaces this value with a slightly later local time.
    ''' </summary>
    Private dtSubscribeDate As Date = (Now)

#End Region

    ''' <summary>
    ''' Every string field gets an empty string here, so reading any string property on a new
    ''' instance returns "" rather than Nothing, unless a caller later assigns Nothing.
    ''' </summary>
    Sub New()
        intID = -1
        intGroupID = -1
        strEmail = ""
        strFirstName = ""
        strLastName = ""
        strJobTitle = ""
        strCompany = ""
        strAddress = ""
        strCity = ""
        strState = ""
        strZipPostal = ""
        strCountry = ""
        strPhone = ""
        strFax = ""
        strCustom1 = ""
        strCustom2 = ""
        strCustom3 = ""
        strCustom4 = ""
        strCustom5 = ""
        ' A newly built Contact starts out subscribed; only an explicit assignment to Subscribed
        ' changes that.
        blnSubscribed = True
        strNotes = ""
        dtSubscribeDate = (Now)

    End Sub

#Region " Propriétés "
    ''' <summary>
    ''' The setter accepts any Integer, including -1 and negative values, so nothing here stops a
    ''' caller from restoring the constructor's default or assigning duplicates across instances.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return intID
        End Get
        Set(ByVal Value As Integer)
            intID = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at -1 from the constructor, the same default used for ID.
    ''' </summary>
    Public Property GroupID() As Integer
        Get
            Return intGroupID
        End Get
        Set(ByVal Value As Integer)
            intGroupID = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return strEmail
        End Get
        Set(ByVal Value As String)
            strEmail = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return strFirstName
        End Get
        Set(ByVal Value As String)
            strFirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return strLastName
        End Get
        Set(ByVal Value As String)
            strLastName = Value
        End Set
    End Property

    Public Property JobTitle() As String
        Get
            Return strJobTitle
        End Get
        Set(ByVal Value As String)
            strJobTitle = Value
        End Set
    End Property

    Public Property Company() As String
        Get
            Return strCompany
        End Get
        Set(ByVal Value As String)
            strCompany = Value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return strAddress
        End Get
        Set(ByVal Value As String)
            strAddress = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return strCity
        End Get
        Set(ByVal Value As String)
            strCity = Value
        End Set
    End Property

    Public Property State() As String
        Get
            Return strState
        End Get
        Set(ByVal Value As String)
            strState = Value
        End Set
    End Property

    Public Property ZipPostal() As String
        Get
            Return strZipPostal
        End Get
        Set(ByVal Value As String)
            strZipPostal = Value
        End Set
    End Property

    Public Property Country() As String
        Get
            Return strCountry
        End Get
        Set(ByVal Value As String)
            strCountry = Value
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return strPhone
        End Get
        Set(ByVal Value As String)
            strPhone = Value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return strFax
        End Get
        Set(ByVal Value As String)
            strFax = Value
        End Set
    End Property

    Public Property Custom1() As String
        Get
            Return strCustom1
        End Get
        Set(ByVal Value As String)
            strCustom1 = Value
        End Set
    End Property

    Public Property Custom2() As String
        Get
            Return strCustom2
        End Get
        Set(ByVal Value As String)
            strCustom2 = Value
        End Set
    End Property

    Public Property Custom3() As String
        Get
            Return strCustom3
        End Get
        Set(ByVal Value As String)
            strCustom3 = Value
        End Set
    End Property

    Public Property Custom4() As String
        Get
            Return strCustom4
        End Get
        Set(ByVal Value As String)
            strCustom4 = Value
        End Set
    End Property

    Public Property Custom5() As String
        Get
            Return strCustom5
        End Get
        Set(ByVal Value As String)
            strCustom5 = Value
        End Set
    End Property

    ''' <summary>
    ''' This flag is independent of SubscribeDate: changing one does not update the other, so a
    ''' caller that unsubscribes a contact keeps the original date unless it sets it too.
    ''' </summary>
    Public Property Subscribed() As Boolean
        Get
            Return blnSubscribed
        End Get
        Set(ByVal Value As Boolean)
            blnSubscribed = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return strNotes
        End Get
        Set(ByVal Value As String)
            strNotes = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the local time at which the instance was built until a caller sets it, because Now
    ''' returns local rather than UTC time.
    ''' </summary>
    Public Property SubscribeDate() As Date
        Get
            Return dtSubscribeDate
        End Get
        Set(ByVal Value As Date)
            dtSubscribeDate = Value
        End Set
    End Property

#End Region
End Class

''' <summary>
''' Unlike Contact, this class has no constructor or properties; its public fields take their
''' defaults (0, empty string, False) from their declarations and can be read or written directly.
''' </summary>
Public Class Customer
    Public CustomerID As Integer = 0
    Public FirstName As String = ""
    Public LastName As String = ""
    Public Company As String = ""
    Public Address As String = ""
    ''' <summary>
    ''' City, state and postal code share one string here, whereas Contact stores them in three
    ''' separate fields, so copying between the two classes needs the parts joined or split.
    ''' </summary>
    Public CityStateZip As String = ""
    Public Country As String = ""
    Public UnsubscribeEmail As String = ""
    Public ProMail As Boolean = False
    ''' <summary>
    ''' Starts at 0 with no range enforced, so any Integer, including a negative one, can be stored.
    ''' </summary>
    Public Reputation As Integer = 0
    Public BaseURL As String = ""
End Class
End Namespace
