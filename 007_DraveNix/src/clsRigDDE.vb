' Wraps two DDE client connections to a radio-control program, choosing between a Commander
' service and an HRD service, and turns their data into frequency, mode, model and mode-list
' events. Connect replaces both clients, links to the server, starts hot advise loops and raises
' the first values. Later changes arrive through the Advise handlers, which re-raise OnFreq and
' OnMode. SendData and DoTX send execute commands to the server, and GetFreq and GetMode read
' values on demand. All of these depend on Connect having run with the interface type currently
' set, because the two services use different items and commands.
Imports NDde.Client
Imports DraveNix.GlobalStuff
Public Class clsRigDDE
    ''' <summary>
    ''' indica che i valori di un tag sono mutati
    ''' </summary>
    Public Event OnFreq(ByVal freq As String)
    Public Event OnMode(ByVal mode As String)
    Public Event onDisconnect()
    Public Event OnError(ByVal msg As String)
    Public Event OnRadioModel(ByVal model As String, ByVal Client As String)
    Public Event OnModeList(ByVal modes As String())
    Const hrdService As String = "HRD_RADIO_000"
    Const hrdTopic As String = "HRD_CAT"
    Const hrdFreqItem As String = "HRD_FREQUENCY"
    Const hrdModeItem As String = "HRD_MODE"
    Const hrdRadioItem As String = "HRD_RADIO"
    Const hrdTXcmd As String = "butn tx=on"
    Const hrdRXcmd As String = "butn tx=off"
    Const cmdrService As String = "CI-V Commander"
    Const cmdrTopic As String = "DDEServer"
    Const cmdrFreqItem As String = "RcvFreq"
    Const cmdrModeItem As String = "RadioMode"
    Const cmdrRadioItem As String = "RadioModel"
    Const cmdrTXcmd As String = "000transmit"
    Const cmdrRXcmd As String = "000receive"
    ''' <summary>
    ''' Passed as the second argument of OnRadioModel so listeners can tell which server answered;
    ''' only the InterfaceType setter changes it.
    ''' </summary>
    Dim ddeClientName As String = "Commander" 'nome for display purposes
    ''' <summary>
    ''' Created with empty service and topic so that Connect and the setter always have an object to
    ''' dispose or disconnect before a real client exists.
    ''' </summary>
    Private WithEvents ddeFreq As New DdeClient("", "")
    Private WithEvents ddeMode As New DdeClient("", "")
    Dim fInterfaceType As enuInterFaceType = enuInterFaceType.INTER_CMDR
    Public Enum enuInterFaceType
        INTER_CMDR
        INTER_HRD
    End Enum
    ''' <summary>
    ''' Setting this replaces both clients with unconnected ones for the chosen service and disposes
    ''' the previous pair, so any live link is dropped until Connect runs again.
    ''' </summary>
    Public Property InterfaceType() As enuInterFaceType
        Get
            Return fInterfaceType
        End Get
        Set(ByVal value As enuInterFaceType)
            fInterfaceType = value
            Dim oldFreq As DdeClient = ddeFreq
            Dim oldMode As DdeClient = ddeMode
            If value = enuInterFaceType.INTER_CMDR Then
                ddeFreq = New DdeClient(cmdrService, cmdrTXcmd)
                ddeMode = New DdeClient(cmdrService, cmdrTopic)
                ddeClientName = "Commander"
            Else
                ddeFreq = New DdeClient(hrdService, hrdTXcmd)
                ddeMode = New DdeClient(hrdService, hrdTopic)
                ddeClientName = "HRD"
            End If
            oldFreq.Dispose()
            oldMode.Dispose()
        End Set
    End Property
    ''' <summary>
    ''' With state True, each old client is disposed and a new one is connected; the form is passed
    ''' as sync context so advise and disconnect events run on its thread. Both values are advised,
    ''' read once and raised, then the mode list is loaded. With state False, both links are closed.
    ''' Any exception, including one from GetModeList, becomes an OnError event instead of
    ''' propagating.
    ''' </summary>
    Public Sub Connect(ByVal state As Boolean, ByVal frm As System.Windows.Forms.Form)
        Try
            If state Then
                Dim m As String, f As String 'mode and freq, radio
                Dim ddeRadio As String
                Dim oldFreq As DdeClient = ddeFreq
                Dim oldMode As DdeClient = ddeMode
                If fInterfaceType = enuInterFaceType.INTER_CMDR Then
                    ddeFreq = New DdeClient(cmdrService, cmdrTopic, frm)
                    oldFreq.Dispose()
                    ddeFreq.Connect()
                    ddeMode = New DdeClient(cmdrService, cmdrTopic, frm)
                    oldMode.Dispose()
                    ddeMode.Connect()
                    ' Hot advise loops make the server push each new value with its text, which
                    ' reaches Freq_Advise and Mode_Advise.
                    ddeFreq.StartAdvise(cmdrFreqItem, 1, True, 6000)
                    ddeMode.StartAdvise(cmdrModeItem, 1, True, 6000)
                    f = ddeFreq.Request(cmdrFreqItem, 6000)
                    m = ddeMode.Request(cmdrModeItem, 6000)
                    ddeRadio = ddeMode.Request(cmdrRadioItem, 6000)
                Else
                    ddeFreq = New DdeClient(hrdService, hrdTopic, frm)
                    oldFreq.Dispose()
                    ddeFreq.Connect()
                    ddeMode = New DdeClient(hrdService, hrdTopic, frm)
                    oldMode.Dispose()
                    ddeMode.Connect()
                    ddeFreq.StartAdvise(hrdFreqItem, 1, True, 6000)
                    ddeMode.StartAdvise(hrdModeItem, 1, True, 6000)
                    Dim t As String
                    t = ddeFreq.Request(hrdFreqItem, 6000)
                    ' The HRD frequency has its first dot turned into a comma, e.g. "14.074.000"
                    ' becomes "14,074.000"; Commander text is raised unchanged.
                    f = ReplaceFirstOccurrance(t, ".", ",")
                    m = ddeMode.Request(hrdModeItem, 6000)
                    ddeRadio = ddeMode.Request(hrdRadioItem, 6000)
                End If
                RaiseEvent OnFreq(f)
                RaiseEvent OnMode(m)
                RaiseEvent OnRadioModel(ddeRadio, ddeClientName)
                GetModeList()
            Else
                ddeFreq.Disconnect()
                ddeMode.Disconnect()
            End If
        Catch ex As Exception
            RaiseEvent OnError(ex.Message & vbCrLf & "Occured in dde.connect")
        End Try
    End Sub
    Public Sub disconnect()
        ddeFreq.Disconnect()
        ddeMode.Disconnect()
    End Sub
    ''' <summary>
    ''' Returns an empty string for null or empty input and the original when oldValue is empty or
    ''' absent; otherwise only the first match is replaced.
    ''' </summary>
    Private Function ReplaceFirstOccurrance(original As String, oldValue As String, newValue As String) As String
        If String.IsNullOrEmpty(original) Then
            Return String.Empty
        End If

        If String.IsNullOrEmpty(oldValue) Then
            Return original
        End If

        If String.IsNullOrEmpty(newValue) Then
            newValue = String.Empty
        End If

        Dim loc As Integer = original.IndexOf(oldValue)
        If loc = -1 Then
            Return original
        End If

        Return original.Remove(loc, oldValue.Length).Insert(loc, newValue)
    End Function
    Private Sub Freq_Advise(ByVal sender As Object, ByVal e As DdeAdviseEventArgs) Handles ddeFreq.Advise

        Dim txt As String = e.Text

        ' Reads the property at event time, so a type change after Connect alters the formatting
        ' of values from a link that is still open.
        If InterfaceType = enuInterFaceType.INTER_CMDR Then RaiseEvent OnFreq(txt) Else RaiseEvent OnFreq(ReplaceFirstOccurrance(txt, ".", ","))


    End Sub
    Private Sub Mode_Advise(ByVal sender As Object, ByVal e As DdeAdviseEventArgs) Handles ddeMode.Advise
        RaiseEvent OnMode(e.Text)
    End Sub
    ''' <summary>
    ''' Builds a server-specific command from a frequency text and a mode name; CType parses the
    ''' frequency with the current culture, and a non-numeric value throws here because there is no
    ''' Try block.
    ''' </summary>
    Public Sub SendData(ByVal _freq As String, ByVal _mode As String)
        Dim c As String
        If fInterfaceType = enuInterFaceType.INTER_CMDR Then
            ' For Commander, "14.074" times 1000 gives "14074", length "5", so with mode "USB" the
            ' command is "000xcvrfreqmode<xcvrfreq:5>14074<xcvrmode:3>USB".
            Dim _realFreq As String = (CType(_freq, Double) * 1000)
            'lunghezza frequenza e modo
            Dim longFreq As String = Len(_realFreq).ToString
            Dim longMode As String = Len(_mode).ToString

            'stringa da inviare
            c = "000" & "xcvrfreqmode<xcvrfreq:" & longFreq & ">" & _realFreq & "<xcvrmode:" & longMode & ">" & _mode
            ddeFreq.TryExecute(c, 600)
        Else
            ' For HRD, "14.074" times 1000000 gives 14074000, sent as "freq 14074000" followed by
            ' a separate mode command.
            Dim _realFreq As Integer = (CType(_freq, Double) * 1000000)
            c = _realFreq
            ddeMode.TryExecute("freq " & c, 6000)
            ddeMode.TryExecute("drop mode=" & _mode, 6000)
        End If

    End Sub
    ''' <summary>
    ''' Both servers take the switch through the mode client; TryExecute returns a result code
    ''' instead of throwing, and that code is ignored here.
    ''' </summary>
    Public Sub DoTX(ByVal state As Boolean)
        If state Then
            If InterfaceType = enuInterFaceType.INTER_CMDR Then
                ddeMode.TryExecute(cmdrTXcmd, 6000)
            Else
                ddeMode.TryExecute(hrdTXcmd, 6000)
            End If
        Else
            If InterfaceType = enuInterFaceType.INTER_CMDR Then
                ddeMode.TryExecute(cmdrRXcmd, 6000)
            Else
                ddeMode.TryExecute(hrdRXcmd, 6000)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Either client closing raises onDisconnect, so a full drop can raise it twice.
    ''' </summary>
    Private Sub ddeFreq_Disconnected(sender As Object, e As DdeDisconnectedEventArgs) Handles ddeFreq.Disconnected
        RaiseEvent onDisconnect()
    End Sub

    Private Sub ddeMode_Disconnected(sender As Object, e As DdeDisconnectedEventArgs) Handles ddeMode.Disconnected
        RaiseEvent onDisconnect()
    End Sub
    ''' <summary>
    ''' Raises OnModeList once, with the modes that apply to the connected radio model; trailing NUL
    ''' characters are trimmed from the model text before matching.
    ''' </summary>
    Private Sub GetModeList()
        Dim model As String
        If fInterfaceType = enuInterFaceType.INTER_HRD Then
            Dim hrdModeList() As String = IO.File.ReadAllLines("hrdModes.txt")
            'in hrd 2 i file delle radio vengono individuate in base al port. Suppongo che sia lo stesso per hrd3
            model = ddeMode.Request(hrdRadioItem, 6000).TrimEnd(Chr(0))
            ' The first line starting with the model is split on "=", and the text after the first
            ' "=" is split on commas; a line with no "=" throws. When no line matches, no list is
            ' raised.
            For Each item As String In hrdModeList
                If item.StartsWith(model) Then
                    'trovato riga
                    Dim vItems() As String = item.Split("=")
                    Dim _strings() As String = vItems(1).Split(",")
                    RaiseEvent OnModeList(_strings)
                    Exit Sub
                End If
            Next
        Else
            model = ddeMode.Request(cmdrRadioItem, 6000).TrimEnd(Chr(0))
            Dim strMode As String = "USB,LSB,AM,FM,CW,RTTY"
            Dim myFolder As String = IO.Path.GetDirectoryName(clsGlobal.MySettings.RadioClientCmdr)
            Dim fileName As String = myFolder & "\radios.txt"
            Dim cmdrRadios() As String = IO.File.ReadAllLines(fileName)
            Dim vitems() As String
            Dim myStrings() As String
            Dim status As String = ""
            ' A line containing the model edits the default list, e.g. flags "RTTY=F" and "PKT=T"
            ' give "USB,LSB,AM,FM,CW,PKT"; when no line matches, the default six modes are raised.
            For Each s As String In cmdrRadios
                Dim pos As Integer = s.IndexOf(model)
                If pos <> -1 Then
                    If s.IndexOf("RTTY=F") <> -1 Then strMode = strMode.Replace(",RTTY", "")
                    If s.IndexOf("WBFM=T") <> -1 Then strMode &= ",WBFM"
                    If s.IndexOf("CW-R=T") <> -1 Then strMode &= ",CW-R"
                    If s.IndexOf("RTTY-R=T") <> -1 Then strMode &= ",RTTY-R"
                    If s.IndexOf("PKT=T") <> -1 Then strMode &= ",PKT"
                    If s.IndexOf("PKT-R=T") <> -1 Then strMode &= ",PKT-R"
                    If s.IndexOf("DATA-U=T") <> -1 Then strMode &= ",DATA-U"
                    If s.IndexOf("DATA-L=T") <> -1 Then strMode &= ",DATA-L"
                    vitems = strMode.Split(",")
                    myStrings = vitems
                    RaiseEvent OnModeList(myStrings)
                    Exit Sub
                End If
            Next
            RaiseEvent OnModeList(strMode.Split(","))

        End If
    End Sub
    ''' <summary>
    ''' The text is parsed as Single and divided by 1000, so "14074000" is returned as "14074"; the
    ''' HRD comma swap happens before parsing.
    ''' </summary>
    Public Function GetFreq() As String
        Dim freq As String = ""
        If fInterfaceType = enuInterFaceType.INTER_CMDR Then
            freq = ddeFreq.Request(cmdrFreqItem, 6000)
        Else
            Dim f As String = ddeFreq.Request(hrdFreqItem, 6000)
            freq = ReplaceFirstOccurrance(f, ".", ",")
        End If
        Return CType(freq, Single) / 1000
    End Function
    ''' <summary>
    ''' Returns the server text unchanged, without the NUL trimming used for the model.
    ''' </summary>
    Public Function GetMode() As String
        Dim modename As String = ""
        If fInterfaceType = enuInterFaceType.INTER_CMDR Then
            modename = ddeMode.Request(cmdrModeItem, 6000)
        Else
            modename = ddeMode.Request(hrdModeItem, 6000)
        End If
        Return modename

    End Function

End Class
