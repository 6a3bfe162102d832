''' <summary>
''' Models a contest log contact. ContestClass declares no members. ContestContact keeps each field
''' of one contact as a string that starts empty, and most of them are read and written through
''' plain properties. Only the OPCALL setter does extra work: it stores the call, recomputes the WPX
''' prefix from it, and asks the CountryClass instance created by the constructor to look the call
''' up. It then copies the prefix, DXCC, zones, description and continent into the contact. The
''' country fields are refreshed only by that setter, so values written to them directly last until
''' the call changes.
''' </summary>
Public Class ContestClass
End Class

Public Class ContestContact
    'local variable(s) to hold property value(s)
    Private mvarID As String = ""      'local copy
    Private mvarOPCALL As String = ""             ' 28 Sept 2020
    Private mvarRSTSENT As String = "" 'local copy
    Private mvarRSTRCVD As String = "" 'local copy
    Private mvarN_Sent As String = ""  'local copy
    Private mvarN_Rcved As String = "" 'local copy
    Private mvarCQZONE As String = ""  'local copy
    Private mvarMODE As String = ""    'local copy
    Private mvarBAND As String = ""    'local copy
    Private mvarFreqID As String = ""  'local copy
    Private mvarTimeOFF As String = "" 'local copy
    Private mvarTimeON As String = ""  'local copy
    Private mvarState_Prov As String = "" 'local copy
    Private mvarQsoDate As String = ""    'local copy
    Private mvarGridSquare As String = "" 'local copy
    Private mvarITUZONE As String = ""    'local copy
    Private mvarSentExchange As String = "" 'local copy
    Private mvarRcvdExchange As String = "" 'local copy
    Private mvarOPNAME As String = ""      'local copy
    Private mvarContestName As String = "" 'local copy
    Private mvarCountry As CountryClass = Nothing     ' 28 Sept 2020
    ''' <summary>
    ''' These three are public fields, so callers can write them without going through a property;
    ''' CountryDescription has no property at all and is filled only by the OPCALL setter or by
    ''' direct assignment.
    ''' </summary>
    Public mvarCountryPrefix As String = "", CountryDescription As String = "", mvarCountryContinent As String = ""   ' 28 Sept 2020
    Private mvarDXCC As String = ""                       ' 28 Sept 2020
    Private mvarWPXPrefix As String = ""                   ' 28 Sept 2020
    Private mvarMiscExch As String = ""          ' v. 96b

    ''' <summary>
    ''' Creates the lookup object that the OPCALL setter relies on; it must exist before any call
    ''' sign is assigned.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()

        Country = New CountryClass    ' 28 Sept 2020
    End Sub

    ''' <summary>
    ''' Runs the initializer so every new contact has its country lookup object ready.
    ''' </summary>
    Public Sub New()
        Class_Initialize_Renamed()
    End Sub

    ' v. 96b
    Public Property MiscExch() As String
        Get
            MiscExch = mvarMiscExch
        End Get
        Set(ByVal Value As String)
            mvarMiscExch = Value
        End Set
    End Property

    Public Property CountryContinent() As String
        Get
            CountryContinent = mvarCountryContinent
        End Get
        Set(ByVal Value As String)
            mvarCountryContinent = Value
        End Set
    End Property

    Public Property N_Sent() As String
        Get

            N_Sent = mvarN_Sent

        End Get
        Set(ByVal Value As String)

            mvarN_Sent = Value

        End Set
    End Property


    Public Property N_Rcved() As String
        Get

            N_Rcved = mvarN_Rcved

        End Get
        Set(ByVal Value As String)

            mvarN_Rcved = Value

        End Set
    End Property

    Public Property DXCC() As String
        Get

            DXCC = mvarDXCC
        End Get
        Set(ByVal Value As String)

            mvarDXCC = Value

        End Set
    End Property


    Public Property CountryPrefix() As String
        Get

            CountryPrefix = mvarCountryPrefix
        End Get
        Set(ByVal Value As String)

            mvarCountryPrefix = Value

        End Set
    End Property

    Public Property OPCALL() As String
        Get
            OPCALL = mvarOPCALL
        End Get

        Set(Value As String)
            ' Skipping an unchanged value avoids a repeat lookup, but it also means that assigning
            ' the empty string to a new contact, or assigning the same call again, leaves the
            ' derived fields as they are.
            If mvarOPCALL = Value Then Exit Property
            mvarOPCALL = Value
            ' Runs after the field is stored because SetWPXPrefix reads mvarOPCALL, not Value.
            SetWPXPrefix()
            ' The lookup must run before the reads below, which take its results; each following
            ' line overwrites the contact's country fields, so earlier manual edits to them are
            ' lost.
            Country.FindCountry(Value)
            Me.CountryPrefix = Country.CountryPrefix
            ' DXCCID is turned into text with CStr so it fits the string-typed DXCC property.
            Me.DXCC = CStr(Country.DXCCID)
            Me.CQZONE = Country.CQZone
            ' ITUZONE is filled from the lookup's IARUZone value.
            Me.ITUZONE = Country.IARUZone
            Me.CountryDescription = Country.CountryDescription()
            Me.CountryContinent = Country.Continent
        End Set
    End Property

    ' 28 Sept 2020
    ' estrae il WPX prefix dal NOMINATIVO
    Public Sub SetWPXPrefix()

        ' Derives the prefix from the stored call and replaces any WPXPrefix assigned by hand;
        ' being public, it can be called again to recompute the prefix for the current call.
        WPXPrefix = WpxPrefixFromCall(mvarOPCALL)

    End Sub

    Public Property ITUZONE() As String
        Get

            ITUZONE = mvarITUZONE
        End Get
        Set(ByVal Value As String)

            mvarITUZONE = Value

        End Set
    End Property

    Public Property OPNAME() As String
        Get

            OPNAME = mvarOPNAME
        End Get
        Set(ByVal Value As String)

            mvarOPNAME = Value

        End Set
    End Property


    ''' <summary>
    ''' Also written by the OPCALL setter, so a zone set here is replaced the next time the call
    ''' changes.
    ''' </summary>
    Public Property CQZONE() As String
        Get

            CQZONE = mvarCQZONE
        End Get
        Set(ByVal Value As String)

            mvarCQZONE = Value

        End Set
    End Property

    Public Property RSTSENT() As String
        Get

            RSTSENT = mvarRSTSENT

        End Get
        Set(ByVal Value As String)

            mvarRSTSENT = Value

        End Set
    End Property

    Public Property RSTRCVD() As String
        Get

            RSTRCVD = mvarRSTRCVD

        End Get
        Set(ByVal Value As String)

            mvarRSTRCVD = Value

        End Set
    End Property

    ' 29 Sett 2020
    Public Property WPXPrefix() As String
        Get
            WPXPrefix = mvarWPXPrefix
        End Get
        Set(Value As String)
            ' Plain store; the OPCALL setter and SetWPXPrefix both overwrite it.
            mvarWPXPrefix = Value
        End Set
    End Property

    Public Property MODE() As String
        Get

            MODE = mvarMODE

        End Get
        Set(ByVal Value As String)

            mvarMODE = Value

        End Set
    End Property

    Public Property FreqID() As String
        Get

            FreqID = mvarFreqID

        End Get
        Set(ByVal Value As String)

            mvarFreqID = Value

        End Set
    End Property

    Public Property BAND() As String
        Get

            BAND = mvarBAND

        End Get
        Set(ByVal Value As String)

            mvarBAND = Value

        End Set
    End Property

    Public Property GridSquare() As String
        Get

            GridSquare = mvarGridSquare

        End Get
        Set(ByVal Value As String)

            mvarGridSquare = Value

        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given, like N_Sent and N_Rcved; nothing in this class keeps the exchange
    ''' fields consistent with each other.
    ''' </summary>
    Public Property SentExchange() As String
        Get

            SentExchange = mvarSentExchange

        End Get
        Set(ByVal Value As String)

            mvarSentExchange = Value

        End Set
    End Property

    Public Property RcvdExchange() As String
        Get

            RcvdExchange = mvarRcvdExchange

        End Get
        Set(ByVal Value As String)

            mvarRcvdExchange = Value

        End Set
    End Property

    ''' <summary>
    ''' Stored as given; the country lookup in the OPCALL setter does not fill it.
    ''' </summary>
    Public Property State_Prov() As String
        Get

            State_Prov = mvarState_Prov

        End Get
        Set(ByVal Value As String)

            mvarState_Prov = Value

        End Set
    End Property


End Class
