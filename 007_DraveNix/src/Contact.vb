' Holds one logbook contact as string properties, loads it from a SQLite reader row, and picks a
' highlight color for a callsign. FromRow calls ClearFields first. It then copies each column
' through NullsOk, so NULLs become empty strings, and it keeps the row's stored zones and DXCC
' instead of looking them up again. Setting OPCALL through its property is the one place that
' derives data: it computes the WPX prefix and asks the CountryClass instance for prefix, DXCC,
' zones and description, so Country must exist first, which the constructor ensures.
' GetWorkedStatus stands apart from the record data: it runs the IsDuplicate and IsNew checks and
' writes its verdict straight to the NewLogSQLite form's callsign box and status line.
Imports System.Data.SQLite

''' <summary>
''' Most fields start as empty strings, but a new instance and a cleared one differ. TimeON starts
''' as "0", QSL_VIA, APP_LoTW_MODEGROUP and QSLCSentDate start as a single space, and SRX and
''' MY_NAME start as Nothing. ClearFields sets all of these to empty strings.
''' </summary>
Public Class Contact
   Private mvarID As String = ""
   Private mvarOPCALL As String = ""
   Private mvarOPNAME As String = ""
   Private mvarCQZONE As String = ""
   Private mvarITUZONE As String = ""
   Private mvarRSTSENT As String = ""
   Private mvarRSTRCVD As String = ""
   Private mvarMODE As String = ""
   Private mvarFreqID As String = ""
   Private mvarBAND As String = ""
   Private mvarGridSquare As String = ""
   Private mvarNote As String = ""
   Private mvarMyGridSquare As String = ""
   Private mvarMyCalsign As String = ""
   ''' <summary>
   ''' The Integer 0 is converted to the string "0", so a new Contact reports TimeON as "0", while
   ''' ClearFields, or FromRow with a NULL TimeON, leaves it empty.
   ''' </summary>
   Private mvarTimeON As String = 0
   Private mvarQSOdataOFF As String = ""
   Private mvarTimeOFF As String = ""
   Private mvarSTATE As String = ""
   Private mvarIOTA As String = ""
   Private mvarQTH As String = ""
   Private mvarSTX As String = ""
   ''' <summary>
   ''' No initializer, so SRX and MY_NAME on the next line return Nothing until ClearFields or
   ''' FromRow assigns them.
   ''' </summary>
   Private mvarSRX As String
   Private mvarMY_NAME As String
   ''' <summary>
   ''' Stays Nothing only until the constructor runs; the OPCALL setter dereferences it for every
   ''' changed call.
   ''' </summary>
   Private mvarCountry As CountryClass = Nothing
   Private mvarCountryPrefix As String = ""
   Private mvarMY_CQ_ZONE As String = ""
   Private mvarMY_IOTA As String = ""
   Private mvarWPXPrefix As String = ""
   Private mvarMY_STATE As String = ""
   Private mvarMY_COUNTY As String = ""
   Private mvarMY_ITU_ZONE As String = ""
   Private mvarSRX_STRING As String = ""
   Private mvarQSO_DATE As String = ""
   Private mvarADDRESS As String = ""
   Private mvarDXCC As String = ""
   Private mvarARRL_SECT As String = ""
   Private mvarTEN_TEN As String = ""
   Private mvarAGE As String = ""
   Private mvarTX_PWR As String = ""
   Private mvarCNTY As String = ""
   Private mvarCOMMENT As String = ""
   Private mvarCONT As String = ""
   Private mvarCONTEST_ID As String = ""
   Private mvarNOTES As String = ""
   Private mvarOPERATOR As String = ""
   Private mvarPFX As String = ""
   Private mvarPROPMODE As String = ""
   Private mvarQSLMSG As String = ""

   ' this is a reference to the current Logbook Record
   Private mvarRs As SQLiteDataReader = Nothing

   ''' <summary>
   ''' Only stored and returned here; FromRow reads from the reader passed to it, not from this
   ''' property.
   ''' </summary>
   Public Property RS() As SQLiteDataReader
      Get
         Return mvarRs
      End Get
      Set(ByVal value As SQLiteDataReader)
         mvarRs = value
      End Set
   End Property

   ''' <summary>
   ''' Starts as a single space, unlike most fields; ClearFields leaves it as an empty string.
   ''' </summary>
   Private mvarQSL_VIA As String = " "
   Property ID() As String
      Get
         Return mvarID
      End Get
      Set(ByVal value As String)
         mvarID = value
      End Set
   End Property

   Property OPCALL() As String
      Get
         Return mvarOPCALL
      End Get
      Set(ByVal value As String)
         ' Setting the same call again skips the WPX and country lookup, so reassigning an
         ' unchanged call never refreshes the derived fields.
         If mvarOPCALL = value Then
            Exit Property
         End If
         mvarOPCALL = value
         ' The derived values below overwrite whatever CQZONE, ITUZONE, DXCC and CountryPrefix
         ' held, including values loaded by FromRow, whenever a different call is set afterwards.
         SetWPXPrefix()
         ' The next lines read Country's properties after this call, so they depend on it running
         ' first and reflect only the latest call looked up.
         Country.FindCountry(value)
         CountryPrefix = Country.CountryPrefix
         DXCC = Country.DXCCID
         CQZONE = Country.CQZone
         ITUZONE = Country.IARUZone
         CountryDescription = Country.CountryDescription
      End Set
   End Property

   ''' <summary>
   ''' FromRow writes mvarOPCALL directly and leaves WPXPrefix empty, so after loading a row this
   ''' derives the prefix without the country lookup.
   ''' </summary>
   Public Sub SetWPXPrefix()
      ' Reads the stored field rather than a parameter, so it gives a useful prefix only once
      ' mvarOPCALL holds the call.
      WPXPrefix = WpxPrefixFromCall(mvarOPCALL)
   End Sub


   Public Property OPNAME() As String
      Get
         Return mvarOPNAME
      End Get
      Set(ByVal value As String)
         mvarOPNAME = value
      End Set
   End Property

   ''' <summary>
   ''' Filled from two places: the country lookup in the OPCALL setter and the CQZONE column in
   ''' FromRow; whichever runs last wins.
   ''' </summary>
   Property CQZONE() As String
      Get
         Return mvarCQZONE
      End Get
      Set(ByVal value As String)
         mvarCQZONE = value
      End Set
   End Property

   Property ITUZONE() As String
      Get
         Return mvarITUZONE
      End Get
      Set(ByVal value As String)
         mvarITUZONE = value
      End Set
   End Property

   Property RSTSENT() As String
      Get
         Return mvarRSTSENT
      End Get
      Set(ByVal value As String)
         mvarRSTSENT = value
      End Set
   End Property


   Property RSTRCVD() As String
      Get
         Return mvarRSTRCVD
      End Get
      Set(ByVal value As String)
         mvarRSTRCVD = value
      End Set
   End Property


   ''' <summary>
   ''' Set by SetWPXPrefix whenever OPCALL changes through its property; assigning it directly
   ''' updates nothing else.
   ''' </summary>
   Public Property WPXPrefix() As String
      Get
         Return mvarWPXPrefix
      End Get
      Set(ByVal value As String)
         mvarWPXPrefix = value
      End Set
   End Property

   Property MODE() As String
      Get
         Return mvarMODE
      End Get
      Set(ByVal value As String)
         mvarMODE = value
      End Set
   End Property


   Property FreqID() As String
      Get
         Return mvarFreqID
      End Get
      Set(ByVal value As String)
         mvarFreqID = value
      End Set
   End Property


   Property BAND() As String
      Get
         Return mvarBAND
      End Get
      Set(ByVal value As String)
         mvarBAND = value
      End Set
   End Property

   Property GridSquare() As String
      Get
         Return mvarGridSquare
      End Get
      Set(ByVal value As String)
         mvarGridSquare = value
      End Set
   End Property

   Property Note() As String
      Get
         Return mvarNote
      End Get
      Set(ByVal value As String)
         mvarNote = value
      End Set
   End Property

   Property MyGridSquare() As String
      Get
         Return mvarMyGridSquare
      End Get
      Set(ByVal value As String)
         mvarMyGridSquare = value
      End Set
   End Property

   Property MyCalsign() As String
      Get
         Return mvarMyCalsign
      End Get
      Set(ByVal value As String)
         mvarMyCalsign = value
      End Set
   End Property

   Property TimeON() As String
      Get
         Return mvarTimeON
      End Get
      Set(ByVal value As String)
         mvarTimeON = value
      End Set
   End Property

   Property QSOdataOFF() As String
      Get
         Return mvarQSOdataOFF
      End Get
      Set(ByVal value As String)
         mvarQSOdataOFF = value
      End Set
   End Property

   Property TimeOFF() As String
      Get
         Return mvarTimeOFF
      End Get
      Set(ByVal value As String)
         mvarTimeOFF = value
      End Set
   End Property

   Property STATE() As String
      Get
         Return mvarSTATE
      End Get
      Set(ByVal value As String)
         mvarSTATE = value
      End Set
   End Property

   Property IOTA() As String
      Get
         Return mvarIOTA
      End Get
      Set(ByVal value As String)
         mvarIOTA = value
      End Set
   End Property

   Property QTH() As String
      Get
         Return mvarQTH
      End Get
      Set(ByVal value As String)
         mvarQTH = value
      End Set
   End Property

   Property STX() As String
      Get
         Return mvarSTX
      End Get
      Set(ByVal value As String)
         mvarSTX = value
      End Set
   End Property

   ''' <summary>
   ''' ClearFields replaces this with a new instance, so a reference taken before clearing no longer
   ''' reflects later lookups.
   ''' </summary>
   Property Country() As CountryClass
      Get
         Return mvarCountry
      End Get
      Set(ByVal value As CountryClass)
         mvarCountry = value
      End Set
   End Property

   Property SRX() As String
      Get
         Return mvarSRX
      End Get
      Set(ByVal value As String)
         mvarSRX = value
      End Set
   End Property

   Property MY_NAME() As String
      Get
         Return mvarMY_NAME
      End Get
      Set(ByVal value As String)
         mvarMY_NAME = value
      End Set
   End Property


   Public Property MY_CQ_ZONE() As String
      Get
         Return mvarMY_CQ_ZONE
      End Get
      Set(ByVal value As String)
         mvarMY_CQ_ZONE = value
      End Set
   End Property

   Public Property MY_IOTA() As String
      Get
         Return mvarMY_IOTA
      End Get
      Set(ByVal value As String)
         mvarMY_IOTA = value
      End Set
   End Property

   Public Property MY_STATE() As String
      Get
         Return mvarMY_STATE
      End Get
      Set(ByVal value As String)
         mvarMY_STATE = value
      End Set
   End Property

   Public Property MY_COUNTY() As String
      Get
         Return mvarMY_COUNTY
      End Get
      Set(ByVal value As String)
         mvarMY_COUNTY = value
      End Set
   End Property

   Public Property MY_ITU_ZONE() As String
      Get
         Return mvarMY_ITU_ZONE
      End Get
      Set(ByVal value As String)
         mvarMY_ITU_ZONE = value
      End Set
   End Property

   Public Property SRX_STRING() As String
      Get
         Return mvarSRX_STRING
      End Get
      Set(ByVal value As String)
         mvarSRX_STRING = value
      End Set
   End Property

   Property QSO_DATE() As String
      Get
         Return mvarQSO_DATE
      End Get
      Set(ByVal value As String)
         mvarQSO_DATE = value
      End Set
   End Property

   Property ADDRESS() As String
      Get
         Return mvarADDRESS
      End Get
      Set(ByVal value As String)
         mvarADDRESS = value
      End Set
   End Property

   ''' <summary>
   ''' Filled either from Country.DXCCID when OPCALL changes or from the DXCC column in FromRow; the
   ''' later of the two wins.
   ''' </summary>
   Property DXCC() As String
      Get
         Return mvarDXCC
      End Get
      Set(ByVal value As String)
         mvarDXCC = value
      End Set
   End Property

   Property ARRL_SECT() As String
      Get
         Return mvarARRL_SECT
      End Get
      Set(ByVal value As String)
         mvarARRL_SECT = value
      End Set
   End Property

   Property TEN_TEN() As String
      Get
         Return mvarTEN_TEN
      End Get
      Set(ByVal value As String)
         mvarTEN_TEN = value
      End Set
   End Property

   Property AGE() As String
      Get
         Return mvarAGE
      End Get
      Set(ByVal value As String)
         mvarAGE = value
      End Set
   End Property

   Property TX_PWR() As String
      Get
         Return mvarTX_PWR
      End Get
      Set(ByVal value As String)
         mvarTX_PWR = value
      End Set
   End Property

   Property CNTY() As String
      Get
         Return mvarCNTY
      End Get
      Set(ByVal value As String)
         mvarCNTY = value
      End Set
   End Property

   Property COMMENT() As String
      Get
         Return mvarCOMMENT
      End Get
      Set(ByVal value As String)
         mvarCOMMENT = value
      End Set
   End Property

   Property CONT() As String
      Get
         Return mvarCONT
      End Get
      Set(ByVal value As String)
         mvarCONT = value
      End Set
   End Property

   Property CONTEST_ID() As String
      Get
         Return mvarCONTEST_ID
      End Get
      Set(ByVal value As String)
         mvarCONTEST_ID = value
      End Set
   End Property

   Property NOTES() As String
      Get
         Return mvarNOTES
      End Get
      Set(ByVal value As String)
         mvarNOTES = value
      End Set
   End Property

   ''' <summary>
   ''' Backed by mvarOPERATOR and loaded from the OPERATOR column, so the property, field and column
   ''' names differ.
   ''' </summary>
   Property OP() As String
      Get
         Return mvarOPERATOR
      End Get
      Set(ByVal value As String)
         mvarOPERATOR = value
      End Set
   End Property

   Property PFX() As String
      Get
         Return mvarPFX
      End Get
      Set(ByVal value As String)
         mvarPFX = value
      End Set
   End Property

   Property PROPMODE() As String
      Get
         Return mvarPROPMODE
      End Get
      Set(ByVal value As String)
         mvarPROPMODE = value
      End Set
   End Property

   Property QSLMSG() As String
      Get
         Return mvarQSLMSG
      End Get
      Set(ByVal value As String)
         mvarQSLMSG = value
      End Set
   End Property

   Property QSL_VIA() As String
      Get
         Return mvarQSL_VIA
      End Get
      Set(ByVal value As String)
         mvarQSL_VIA = value
      End Set
   End Property


   Private mvarRX_PWR As String = ""
   Property RX_PWR() As String
      Get
         Return mvarRX_PWR
      End Get
      Set(ByVal value As String)
         mvarRX_PWR = value
      End Set
   End Property


   Private mvarSAT_MODE As String = ""
   Property SAT_MODE() As String
      Get
         Return mvarSAT_MODE
      End Get
      Set(ByVal value As String)
         mvarSAT_MODE = value
      End Set
   End Property


   Private mvarSAT_NAME As String = ""
   Property SAT_NAME() As String
      Get
         Return mvarSAT_NAME
      End Get
      Set(ByVal value As String)
         mvarSAT_NAME = value
      End Set
   End Property


   Private mvarVE_PROV As String = ""
   Property VE_PROV() As String
      Get
         Return mvarVE_PROV
      End Get
      Set(ByVal value As String)
         mvarVE_PROV = value
      End Set
   End Property


   Private mvarClublog_Data As String = ""
   Property Clublog_Data() As String
      Get
         Return mvarClublog_Data
      End Get
      Set(ByVal value As String)
         mvarClublog_Data = value
      End Set
   End Property


   ''' <summary>
   ''' Starts as a single space; ClearFields sets it to an empty string.
   ''' </summary>
   Private mvarAPP_LoTW_MODEGROUP As String = " "
   Property APP_LoTW_MODEGROUP() As String
      Get
         Return mvarAPP_LoTW_MODEGROUP
      End Get
      Set(ByVal value As String)
         mvarAPP_LoTW_MODEGROUP = value
      End Set
   End Property


   Private mvarAPP_LoTW_RXQSO As String = ""
   Property APP_LoTW_RXQSO() As String
      Get
         Return mvarAPP_LoTW_RXQSO
      End Get
      Set(ByVal value As String)
         mvarAPP_LoTW_RXQSO = value
      End Set
   End Property

   Private mvarAPP_LoTW_QSO_TIMESTAMP As String = ""
   Property APP_LoTW_QSO_TIMESTAMP() As String
      Get
         Return mvarAPP_LoTW_QSO_TIMESTAMP
      End Get
      Set(ByVal value As String)
         mvarAPP_LoTW_QSO_TIMESTAMP = value
      End Set
   End Property


   Private mvarQSLCSend As String = ""
   Property QSLCSend() As String
      Get
         Return mvarQSLCSend
      End Get
      Set(ByVal value As String)
         mvarQSLCSend = value
      End Set
   End Property
   Private mvarQSLCSent As String = ""
   Property QSLCSent() As String
      Get
         Return mvarQSLCSent
      End Get
      Set(ByVal value As String)
         mvarQSLCSent = value
      End Set
   End Property

   Private mvarQSLCRcvd As String = ""
   Property QSLCRcvd() As String
      Get
         Return mvarQSLCRcvd
      End Get
      Set(ByVal value As String)
         mvarQSLCRcvd = value
      End Set
   End Property

   ''' <summary>
   ''' Starts as a single space; ClearFields sets it to an empty string.
   ''' </summary>
   Private mvarQSLCSentDate As String = " "
   Property QSLCSentDate() As String
      Get
         Return mvarQSLCSentDate
      End Get
      Set(ByVal value As String)
         mvarQSLCSentDate = value
      End Set
   End Property

   Private mvarQSLCRcvdDate As String = ""
   Property QSLCRcvdDate() As String
      Get
         Return mvarQSLCRcvdDate
      End Get
      Set(ByVal value As String)
         mvarQSLCRcvdDate = value
      End Set
   End Property


   Private mvarLOTWSend As String = ""
   Property LOTWSend() As String
      Get
         Return mvarLOTWSend
      End Get
      Set(ByVal value As String)
         mvarLOTWSend = value
      End Set
   End Property


   Private mvarLOTWSent As String = ""
   Property LOTWSent() As String
      Get
         Return mvarLOTWSent
      End Get
      Set(ByVal value As String)
         mvarLOTWSent = value
      End Set
   End Property

   Private mvarLOTWRcvd As String = ""
   Property LOTWRcvd() As String
      Get
         Return mvarLOTWRcvd
      End Get
      Set(ByVal value As String)
         mvarLOTWRcvd = value
      End Set
   End Property

   Private mvarLOTWSentDate As String = ""
   Property LOTWSentDate() As String
      Get
         Return mvarLOTWSentDate
      End Get
      Set(ByVal value As String)
         mvarLOTWSentDate = value
      End Set
   End Property

   Private mvarLOTWRcvdDate As String = ""
   Property LOTWRcvdDate() As String
      Get
         Return mvarLOTWRcvdDate
      End Get
      Set(ByVal value As String)
         mvarLOTWRcvdDate = value
      End Set
   End Property

   ''' <summary>
   ''' Set by the OPCALL setter and emptied by ClearFields.
   ''' </summary>
   Public CountryDescription As String = ""

   ''' <summary>
   ''' Creates the CountryClass that the OPCALL setter depends on; without it, the first changed
   ''' call would throw a NullReferenceException.
   ''' </summary>
   Private Sub Class_Initialize_Renamed()
      'Class_Initialize_Renamed Macro is used for VB6 Compatibility
      Country = New CountryClass
   End Sub

   ''' <summary>
   ''' Country has to exist before any caller sets OPCALL, which is why it is created here rather
   ''' than on first use.
   ''' </summary>
   Public Sub New()
      Class_Initialize_Renamed()
   End Sub


   ''' <summary>
   ''' Filled by the OPCALL setter from the country lookup. ClearFields empties it and
   ''' FromRow does not read it.
   ''' </summary>
   Property CountryPrefix() As String
      Get
         Return mvarCountryPrefix
      End Get
      Set(ByVal value As String)
         mvarCountryPrefix = value
      End Set
   End Property

   ''' <summary>
   ''' Loads a contact from the reader's current row, so the caller must already have advanced the
   ''' reader with Read. Columns are looked up by name. Any failed lookup or conversion is swallowed
   ''' by the empty Catch, leaving the columns before it loaded and the rest cleared. WPXPrefix,
   ''' CountryDescription and the Country object are not filled from the row.
   ''' </summary>
   Sub FromRow(ByVal rdr As SQLiteDataReader)
      Try
         ' Clearing first means a row that fails partway never mixes with the previous contact's
         ' values.
         ClearFields()
         ' Assigned to the field rather than through OPCALL so the setter's country lookup is
         ' skipped. The row's own CQZONE, ITUZONE and DXCC are then kept. If OPCALL is NULL, CStr
         ' throws, the Catch swallows it, and every field stays cleared.
         mvarOPCALL = CStr(rdr("OPCALL"))
         ' Values go through the property setters, which have no side effects here, so the order
         ' matters only for how far a failing column lets the load get.
         ID = NullsOk(rdr("ID"))
         OPNAME = NullsOk(rdr("OPNAME"))
         ' The row's zones survive because OPCALL was set on the field above; setting OPCALL
         ' through its property after this point would overwrite CQZONE, ITUZONE and DXCC with
         ' lookup results.
         CQZONE = NullsOk(rdr("CQZONE"))
         ITUZONE = NullsOk(rdr("ITUZONE"))
         RSTSENT = NullsOk(rdr("RSTSENT"))
         RSTRCVD = NullsOk(rdr("RSTRCVD"))
         MODE = NullsOk(rdr("MODE"))
         FreqID = NullsOk(rdr("FreqID"))
         BAND = NullsOk(rdr("BAND"))
         GridSquare = NullsOk(rdr("GridSquare"))
         Note = NullsOk(rdr("Note"))
         MyGridSquare = NullsOk(rdr("MyGridSquare"))
         MyCalsign = NullsOk(rdr("MyCalsign"))
         TimeON = NullsOk(rdr("TimeON"))
         QSOdataOFF = NullsOk(rdr("QSOdataOFF"))
         TimeOFF = NullsOk(rdr("TimeOff"))
         STATE = NullsOk(rdr("STATE"))
         IOTA = NullsOk(rdr("IOTA"))
         QTH = NullsOk(rdr("QTH"))
         STX = NullsOk(rdr("STX"))
         SRX = NullsOk(rdr("SRX"))
         MY_NAME = NullsOk(rdr("MY_NAME"))
         MY_CQ_ZONE = NullsOk(rdr("MY_CQ_ZONE"))
         MY_IOTA = NullsOk(rdr("MY_IOTA"))
         MY_STATE = NullsOk(rdr("MY_STATE"))
         MY_COUNTY = NullsOk(rdr("MY_COUNTY"))
         MY_ITU_ZONE = NullsOk(rdr("MY_ITU_ZONE"))
         SRX_STRING = NullsOk(rdr("SRX_STRING"))
         QSO_DATE = NullsOk(rdr("QSO_DATE"))
         ADDRESS = NullsOk(rdr("ADDRESS"))
         DXCC = NullsOk(rdr("DXCC"))
         ARRL_SECT = NullsOk(rdr("ARRL_SECT"))
         TEN_TEN = NullsOk(rdr("TEN_TEN"))
         AGE = NullsOk(rdr("AGE"))
         TX_PWR = NullsOk(rdr("TX_PWR"))
         CNTY = NullsOk(rdr("CNTY"))
         COMMENT = NullsOk(rdr("COMMENT"))
         CONT = NullsOk(rdr("CONT"))
         CONTEST_ID = NullsOk(rdr("CONTEST_ID"))
         NOTES = NullsOk(rdr("NOTES"))
         OP = NullsOk(rdr("OPERATOR"))
         PFX = NullsOk(rdr("PFX"))
         PROPMODE = NullsOk(rdr("PROPMODE"))
         QSLMSG = NullsOk(rdr("QSLMSG"))
         QSL_VIA = NullsOk(rdr("QSL_VIA"))
         RX_PWR = NullsOk(rdr("RX_PWR"))
         SAT_MODE = NullsOk(rdr("SAT_MODE"))
         SAT_NAME = NullsOk(rdr("SAT_NAME"))
         VE_PROV = NullsOk(rdr("VE_PROV"))
         Clublog_Data = NullsOk(rdr("Clublog_Data"))
         APP_LoTW_MODEGROUP = NullsOk(rdr("APP_LoTW_MODEGROUP"))
         APP_LoTW_RXQSO = NullsOk(rdr("APP_LoTW_RXQSO"))
         APP_LoTW_QSO_TIMESTAMP = NullsOk(rdr("APP_LoTW_QSO_TIMESTAMP"))
         QSLCSend = NullsOk(rdr("QSLCSend"))
         QSLCSent = NullsOk(rdr("QSLCSent"))
         QSLCRcvd = NullsOk(rdr("QSLCRcvd"))
         QSLCSentDate = NullsOk(rdr("QSLCSentDate"))
         QSLCRcvdDate = NullsOk(rdr("QSLCRcvdDate"))
         LOTWSend = NullsOk(rdr("LOTWSend"))
         LOTWSent = NullsOk(rdr("LOTWSent"))
         LOTWRcvd = NullsOk(rdr("LOTWRcvd"))
         LOTWSentDate = NullsOk(rdr("LOTWSentDate"))
         ' This is the last column read; reaching the end without an exception means every listed
         ' column was present and convertible.
         LOTWRcvdDate = NullsOk(rdr("LOTWRcvdDate"))
      Catch ex As Exception
      End Try
   End Sub

   ''' <summary>
   ''' The parameter has no type, so it is Object and accepts any column value. Nothing and
   ''' DBNull.Value both become String.Empty; anything else goes through CStr, so, for example, an
   ''' integer column holding 14 becomes "14".
   ''' </summary>
   Function NullsOk(ByVal aString) As String
      ' this function prevents System.DBNull$ crashes
      If IsNothing(aString) = True OrElse IsDBNull(aString) = True Then
         Return String.Empty
      Else
         Return CStr(aString)
      End If
   End Function


   ''' <summary>
   ''' Resets every contact field to an empty string. Most lines set the field and then the
   ''' property; for plain properties the second assignment repeats the first.
   ''' </summary>
   Sub ClearFields()
      mvarID = ""
      ID = ""
      mvarOPCALL = ""
      ' This exits the setter early because mvarOPCALL was emptied on the line before; swapping
      ' the two lines would run FindCountry on an empty call.
      OPCALL = ""
      mvarOPNAME = ""
      OPNAME = ""
      mvarCQZONE = ""
      CQZONE = ""
      mvarITUZONE = ""
      ITUZONE = ""
      mvarRSTSENT = ""
      RSTSENT = ""
      mvarRSTRCVD = ""
      RSTRCVD = ""
      mvarMODE = ""
      MODE = ""
      mvarFreqID = ""
      FreqID = ""
      mvarBAND = ""
      BAND = ""
      mvarGridSquare = ""
      GridSquare = ""
      mvarNote = ""
      Note = ""
      mvarMyGridSquare = ""
      MyGridSquare = ""
      mvarMyCalsign = ""
      MyCalsign = ""
      mvarTimeON = ""
      TimeON = ""
      mvarQSOdataOFF = ""
      QSOdataOFF = ""
      mvarTimeOFF = ""
      TimeOFF = ""
      mvarSTATE = ""
      STATE = ""
      mvarIOTA = ""
      IOTA = ""
      mvarQTH = ""
      QTH = ""
      mvarSTX = ""
      STX = ""
      mvarSRX = ""
      SRX = ""
      mvarMY_NAME = ""
      MY_NAME = ""
      ' Replaces the country lookup object with a fresh one so the OPCALL setter can still run.
      mvarCountry = New CountryClass
      ' CountryPrefix and CountryDescription are emptied directly because the skipped OPCALL
      ' setter is what normally fills them.
      mvarCountryPrefix = ""
      CountryDescription = ""
      mvarMY_CQ_ZONE = ""
      MY_CQ_ZONE = ""
      mvarMY_IOTA = ""
      IOTA = ""
      mvarWPXPrefix = ""
      WPXPrefix = ""
      mvarMY_STATE = ""
      MY_STATE = ""
      mvarMY_COUNTY = ""
      MY_COUNTY = ""
      mvarMY_ITU_ZONE = ""
      MY_ITU_ZONE = ""
      mvarSRX_STRING = ""
      SRX_STRING = ""
      mvarQSO_DATE = ""
      QSO_DATE = ""
      mvarADDRESS = ""
      ADDRESS = ""
      mvarDXCC = ""
      DXCC = ""
      mvarARRL_SECT = ""
      ARRL_SECT = ""
      mvarTEN_TEN = ""
      TEN_TEN = ""
      mvarAGE = ""
      AGE = ""
      mvarTX_PWR = ""
      TX_PWR = ""
      mvarCNTY = ""
      CNTY = ""
      mvarCOMMENT = ""
      COMMENT = ""
      mvarCONT = ""
      CONT = ""
      mvarCONTEST_ID = ""
      CONTEST_ID = ""
      mvarNOTES = ""
      NOTES = ""
      mvarOPERATOR = ""
      OP = ""
      mvarPFX = ""
      PFX = ""
      mvarPROPMODE = ""
      PROPMODE = ""
      mvarQSLMSG = ""
      QSLMSG = ""
      ' The field gets a space here, but the property assignment on the next line overwrites it,
      ' so QSL_VIA ends as an empty string.
      mvarQSL_VIA = " "
      QSL_VIA = ""
      mvarRX_PWR = ""
      RX_PWR = ""
      mvarSAT_MODE = ""
      SAT_MODE = ""
      mvarSAT_NAME = ""
      SAT_NAME = ""
      mvarVE_PROV = ""
      VE_PROV = ""
      mvarClublog_Data = ""
      Clublog_Data = ""
      mvarAPP_LoTW_MODEGROUP = ""
      APP_LoTW_MODEGROUP = ""
      mvarAPP_LoTW_RXQSO = ""
      APP_LoTW_RXQSO = ""
      mvarAPP_LoTW_QSO_TIMESTAMP = ""
      APP_LoTW_QSO_TIMESTAMP = ""
      mvarQSLCSend = ""
      QSLCSend = ""
      mvarQSLCSent = ""
      QSLCSent = ""
      mvarQSLCRcvd = ""
      QSLCRcvd = ""
      mvarQSLCSentDate = ""
      QSLCSentDate = ""
      mvarQSLCRcvdDate = ""
      QSLCRcvdDate = ""
      mvarLOTWSend = ""
      LOTWSend = ""
      mvarLOTWSent = ""
      LOTWSent = ""
      mvarLOTWRcvd = ""
      LOTWRcvd = ""
      mvarLOTWSentDate = ""
      LOTWSentDate = ""
      mvarLOTWRcvdDate = ""
      LOTWRcvdDate = ""
   End Sub



   ''' <summary>
   ''' Decides the highlight color for a callsign and also writes it to
   ''' NewLogSQLite.txtOPCALL.ForeColor and a reason to NewLogSQLite.Status, so it needs that form.
   ''' Checks run in strict priority: duplicate, new country, country band/mode flags, then station
   ''' band/mode flags, and the first hit returns. ARF is passed to the band checks and AM to the
   ''' mode checks.
   ''' </summary>
   Function GetWorkedStatus(ByVal Callsgn As String, ByVal DXCCId As String, ByVal AM As String, ByVal ARF As String) As Color
      Dim newcountry As Boolean = False
      Dim newcountrybnd As Boolean = False
      Dim newstationbnd As Boolean = False
      Dim newcountrybndmod As Boolean = False
      Dim newstationbndmod As Boolean = False
      Dim newcountrymod As Boolean = False
      Dim newstationmod As Boolean = False
      Dim Reason As String = ""
      Dim Dupe As Boolean = False
      Dim DxccBandDupe As Boolean = False
      Dim DxccModeDupe As Boolean = False
      Dim DxccBandModeDupe As Boolean = False

      ' Assigning Nothing to a Color structure gives Color.Empty; the IsEmpty tests below use it
      ' to tell whether a branch chose a color.
      Dim ReturnColor As Color = Nothing
      ' A duplicate takes precedence over everything, so none of the other checks or queries run
      ' for it.
      If IsDuplicate(Callsgn, AM, ARF) = True Then
         Dupe = True
      Else
         Dupe = False
      End If

      If Dupe = True Then
         ReturnColor = DupeWorkedBeforeColor
         ' The color is shown on the callsign box and also returned, so callers get the value
         ' already on screen.
         NewLogSQLite.txtOPCALL.ForeColor = ReturnColor
         Reason = "  Duplicate!"
         NewLogSQLite.Status.ForeColor = ReturnColor
         NewLogSQLite.Status.Text = Reason
         If DebugEnabled Then DebugLog("Main Dupe Coloring for ", Callsgn & "cDxcc#- " & DXCCId & vbCrLf & "D-" & CStr(Dupe) & vbCrLf & _
                                       "AM - " & AM & vbCrLf & "ARF - " & ARF)
         Return ReturnColor
      End If

      ' Only reached for non-duplicates; a new country returns before any band or mode query runs.
      If IsNewCountry(DXCCId) = True Then
         newcountry = True
      Else
         newcountry = False
      End If

      If newcountry Then
         ReturnColor = NewCountryColor
         NewLogSQLite.txtOPCALL.ForeColor = ReturnColor
         Reason = "  New Country!"
         NewLogSQLite.Status.ForeColor = ReturnColor
         NewLogSQLite.Status.Text = Reason
         newcountrybndmod = False
         newcountrybnd = False
         newcountrymod = False
         If DebugEnabled Then DebugLog("Main Coloring for New Country", Callsgn & " Dxcc#- " & DXCCId & vbCrLf & _
                                       "Country- NC-" & CStr(newcountry) & vbCrLf & "AM - " & AM & vbCrLf & "ARF - " & ARF)
         Return ReturnColor
      End If

      ' Each Enable setting gates its query: when the setting is off, the IsNew function is not
      ' called and the flag stays False.
      If EnableCountryBandColoring Then
         If IsNewCountryBand(DXCCId, ARF) Then
            newcountrybnd = True
         Else
            newcountrybnd = False
         End If
      Else
         newcountrybnd = False
      End If

      If EnableCountryModeColoring Then
         If IsNewCountryMode(DXCCId, AM) Then
            newcountrymod = True
         Else
            newcountrymod = False
         End If
      Else
         newcountrymod = False
      End If

      ' Suppose all three country options are on and the country is new on both this band and this
      ' mode. The band/mode flag is then set and the single flags cleared, so CountryBandModeColor
      ' is shown. With band/mode coloring off, band beats mode in the chain below.
      If EnableCountryBandModeColoring Then
         If IsNewCountryBandMode(DXCCId, AM, ARF) Then
            newcountrybndmod = True
            'Overrides single band and single mode colors
            newcountrybnd = False
            newcountrymod = False
         Else
            newcountrybndmod = False
         End If
      Else
         newcountrybndmod = False
      End If

      ' Station flags are computed even when a country flag is set, but they only matter when no
      ' country color is chosen.
      If EnableStationBandColoring Then
         If IsNewStationBand(Callsgn, ARF) Then
            newstationbnd = True
         Else
            newstationbnd = False
         End If
      Else
         newstationbnd = False
      End If

      If EnableStationModeColoring Then
         If IsNewStationMode(Callsgn, AM) Then
            newstationmod = True
         Else
            newstationmod = False
         End If
      Else
         newstationmod = False
      End If

      ' Same override as the country case: a new band/mode combination for the station clears its
      ' single band and single mode flags.
      If EnableStationBandModeColoring Then
         If IsNewStationBandMode(Callsgn, AM, ARF) Then
            newstationbndmod = True
            'Overrides single band and single mode colors
            newstationbnd = False
            newstationmod = False
         Else
            newstationbndmod = False
         End If
      Else
         newstationbndmod = False
      End If

      If DebugEnabled Then DebugLog("Main Coloring for ", Callsgn & " Dxcc#- " & DXCCId & vbCrLf & _
                                    "Country- NCBM-" & CStr(newcountrybndmod) & " - NCB-" & CStr(newcountrybnd) & _
                                    " - NCM-" & CStr(newcountrymod) & " - " & vbCrLf & "Station- NSBM-" & CStr(newstationbndmod) & _
                                    " - NSB-" & CStr(newstationbnd) & " - NSM-" & CStr(newstationmod) & vbCrLf & _
                                    "AM - " & AM & vbCrLf & "ARF - " & ARF)

      ' The order of this chain sets precedence among country flags: band first, then mode, then
      ' band/mode.
      If newcountrybnd Then
         ReturnColor = CountryBandColor
         NewLogSQLite.txtOPCALL.ForeColor = ReturnColor
         Reason = "  New (Band) for Country!"
         ' Status.Text is not set in these branches; the IsEmpty check below writes Reason once,
         ' for whichever branch ran.
         NewLogSQLite.Status.ForeColor = ReturnColor

      ElseIf newcountrymod Then
         ReturnColor = CountryModeColor
         NewLogSQLite.txtOPCALL.ForeColor = ReturnColor
         Reason = "  New (Mode) for Country!"
         NewLogSQLite.Status.ForeColor = ReturnColor

      ElseIf newcountrybndmod Then
         ReturnColor = CountryBandModeColor
         NewLogSQLite.txtOPCALL.ForeColor = ReturnColor
         Reason = "  New (Band/Mode) for Country!"
         NewLogSQLite.Status.ForeColor = ReturnColor
      ElseIf newcountry Then
         ReturnColor = NewCountryColor
         NewLogSQLite.txtOPCALL.ForeColor = ReturnColor
         Reason = "  New Country!"
         NewLogSQLite.Status.ForeColor = ReturnColor
         NewLogSQLite.Status.Text = Reason
         Return ReturnColor
      End If

      'return if a country color is found
      If Not (ReturnColor.IsEmpty) Then
         ' Color.Empty means no country branch ran; otherwise the country result wins and the
         ' station flags are ignored.
         NewLogSQLite.Status.Text = Reason
         Return ReturnColor          'returns a Country color, not a station color
      End If

      ' Station precedence mirrors the country chain: band, then mode, then band/mode.
      If newstationbnd Then
         ReturnColor = NewBandColor
         NewLogSQLite.txtOPCALL.ForeColor = ReturnColor
         Reason = "  New Band for this station!"
         NewLogSQLite.Status.ForeColor = ReturnColor

      ElseIf newstationmod Then
         ReturnColor = NewModeColor
         NewLogSQLite.txtOPCALL.ForeColor = ReturnColor
         Reason = "  New Mode! for this station"
         NewLogSQLite.Status.ForeColor = ReturnColor

      ElseIf newstationbndmod Then
         ReturnColor = NewBandModeColor
         NewLogSQLite.txtOPCALL.ForeColor = ReturnColor
         Reason = "  New Band/Mode for this station!"
         NewLogSQLite.Status.ForeColor = ReturnColor
      End If

      'return if a station color is found
      If Not (ReturnColor.IsEmpty) Then
         ' Reason belongs to the station branch that set ReturnColor, since the country branches
         ' all left it unset.
         NewLogSQLite.Status.Text = Reason
         Return ReturnColor          'returns a Station Action color
      Else
         'Make sure we put a Status line even if no color is needed
         NewLogSQLite.Status.Text = Reason
      End If

      ' Reached only when no color was chosen, so Status.Text was blanked with the empty Reason,
      ' txtOPCALL keeps its previous color, and the logged value is Color.Empty's ARGB, 0.
      If DebugEnabled Then DebugLog("Main Color Returned", Val(ReturnColor.ToArgb))
      Return ReturnColor

   End Function


End Class
