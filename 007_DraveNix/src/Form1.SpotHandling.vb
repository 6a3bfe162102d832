' Runs the DX cluster side of the main window. Text arriving from the cluster is queued in
' SpotList for a drain routine. Spots in the grid are deduplicated and classified by mode and
' worked status. User commands, such as spots, announcements and typed lines, go back over the
' same connection, and every send is gated on TelnetJALNERELConnected, which the Disconnected
' handler clears on the UI thread. A keep-alive timer sends a bare line break every ninth tick,
' and a check timer restarts the queue drain, while clicked spots are relayed through a shared
' event as a UDP message.
Imports System.Threading
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes every grid row whose column 0 equals the callsign and column 1 equals the frequency,
    ''' not just the first match. Rows are walked from last to first so RemoveAt never shifts a row
    ''' that is still to be checked. Any exception is logged and swallowed, and rows already removed
    ''' stay removed.
    ''' </summary>
    Public Sub IsDuplicateSpot(ByVal callsign As String, ByVal Freq As Double)
        Try
            If SpotsGrid.RowCount < 0 Then Exit Sub
            Dim i As Integer
            For i = SpotsGrid.RowCount - 1 To 0 Step -1
                If SpotsGrid.Item(0, i).Value = callsign And SpotsGrid.Item(1, i).Value = Freq Then
                    If DebugEnabled Then DebugLog("Telnet.IsDuplicateSpot Duplicate Found Removing from Spots grid", callsign & " - " & Freq & "  At Row:" & i)
                    SpotsGrid.Rows.RemoveAt(i)
                End If
            Next
        Catch ex As Exception
            DebugLog("TelnetForm1 -IsDuplicateSpot- Error", ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Returns "mode,value", where both parts come from a BandModes row (columns 1 and 5), or ""
    ''' when nothing matches or an error occurs. The band comes from the whole-number part of Freq,
    ''' a keyword in the spot comment picks the mode, and frequency ranges are the fallback.
    ''' </summary>
    Private Function DetermineMode(ByVal cmnt As String, ByVal Freq As String) As String
        Try
            Dim fBand As Integer
            DetermineMode = ""
            If DebugEnabled Then DebugLog("DetermineMode-Band", cmnt & "  " & Freq)
            ' The whole-number part ends at the locale decimal separator, or failing that the
            ' thousand separator. E.g. with "." as decimal separator, "14074.0" gives pos 6 and
            ' MeterBandFor receives "14074". If neither separator is present, pos stays 0, Left
            ' gets length -1 and throws, so the catch returns "".
            Dim pos As Short = InStr(Freq, LocaleInfo.LocaleDecimalSeparator)
            If pos = 0 Then pos = InStr(Freq, LocaleInfo.LocaleThousandSeparator)
            fBand = MeterBandFor(Strings.Left(Freq, pos - 1))

            If DebugEnabled Then DebugLog("DetermineMode-Band", cmnt & "  " & Freq & "    " & fBand)
            ' The first keyword found wins, checked case-insensitively in the order FT4, FT8, CW,
            ' RTTY, PSK31, so a comment mentioning both FT4 and FT8 is classed FT4. Each keyword
            ' case accepts only a BandModes row for the same band with exactly that mode. If the
            ' band has no such row, control drops out of the Select to the range lookup below.
            Select Case True
                Case InStr(1, cmnt, "FT4", CompareMethod.Text) > 0
                    Dim i As Integer
                    For i = 0 To UBound(BandModes)
                        If fBand = BandModes(i, 0) Then
                            If BandModes(i, 1) = "FT4" Then
                                DetermineMode = "FT4" & "," & BandModes(i, 5)
                                DetermineMode = DetermineMode
                                Exit Function
                            End If
                        End If
                    Next
                Case InStr(1, cmnt, "FT8", CompareMethod.Text) > 0
                    Dim i As Integer
                    For i = 0 To UBound(BandModes)
                        If fBand = BandModes(i, 0) Then
                            If BandModes(i, 1) = "FT8" Then
                                DetermineMode = "FT8" & "," & BandModes(i, 5)
                                DetermineMode = DetermineMode
                                Exit Function
                            End If
                        End If
                    Next
                Case InStr(1, cmnt, "CW", CompareMethod.Text) > 0
                    Dim i As Integer
                    For i = 0 To UBound(BandModes)
                        If fBand = BandModes(i, 0) Then
                            If BandModes(i, 1) = "CW" Then
                                DetermineMode = "CW" & "," & BandModes(i, 5)
                                DetermineMode = DetermineMode
                                Exit Function
                            End If
                        End If
                    Next
                Case InStr(1, cmnt, "RTTY", CompareMethod.Text) > 0
                    Dim i As Integer
                    For i = 0 To UBound(BandModes)
                        If fBand = BandModes(i, 0) Then
                            If BandModes(i, 1) = "RTTY" Then
                                DetermineMode = "RTTY" & "," & BandModes(i, 5)
                                DetermineMode = DetermineMode
                                Exit Function
                            End If
                        End If
                    Next
                Case InStr(1, cmnt, "PSK31", CompareMethod.Text) > 0
                    Dim i As Integer
                    For i = 0 To UBound(BandModes)
                        If fBand = BandModes(i, 0) Then
                            If BandModes(i, 1) = "PSK31" Then
                                DetermineMode = "PSK31" & "," & BandModes(i, 5)
                                DetermineMode = DetermineMode
                                Exit Function
                            End If
                        End If
                    Next
                ' With no keyword, the result comes from the first BandModes row for the band
                ' whose column 2 to column 3 range holds Freq, bounds included. If no row
                ' qualifies, the function returns "".
                Case Else
                    Dim j As Integer
                    For j = 0 To UBound(BandModes)
                        If fBand = BandModes(j, 0) Then
                            If Freq < BandModes(j, 2) Then Continue For
                            If Freq > BandModes(j, 3) Then Continue For
                            DetermineMode = BandModes(j, 1) & "," & BandModes(j, 5)
                            If DebugEnabled Then DebugLog("DetermineMode", cmnt & "  " & Freq & "    " & DetermineMode)
                            Exit For
                        End If
                    Next
                    DetermineMode = DetermineMode
                    Exit Function
            End Select
            ' Reached only when a keyword matched but its band has no row for that mode; the mode
            ' is then chosen by frequency range exactly as in Case Else.
            If DetermineMode = "" Then
                Dim k As Integer
                For k = 0 To UBound(BandModes)
                    If fBand = BandModes(k, 0) Then
                        If Freq < BandModes(k, 2) Then Continue For
                        If Freq > BandModes(k, 3) Then Continue For
                        DetermineMode = BandModes(k, 1) & "," & BandModes(k, 5)
                        If DebugEnabled Then DebugLog("DetermineMode", cmnt & "  " & Freq & "    " & DetermineMode)
                        Exit For
                    End If
                Next
                If DetermineMode = "" Then
                    If DebugEnabled Then DebugLog("DetermineMode Not found No Frequency Match", cmnt & "  " & Freq & "    " & DetermineMode)
                End If
                DetermineMode = DetermineMode
                Exit Function
            End If
        Catch ex As Exception
            DetermineMode = ""
            DebugLog("TelnetForm1 -DetermineMode- Error", ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Function

    Public Delegate Sub TelnetSpotClickedEventHandler(ByVal mode As String, ByVal tempfreq As String, ByVal callsgn As String, ByVal radiomode As String)

    ''' <summary>
    ''' The shared constructor runs once for the type, so TelnetSpotClicked is wired to
    ''' SendSpotToLogger a single time and every raised click becomes one UDP message.
    ''' </summary>
    Shared Sub New()
        AddHandler TelnetSpotClicked, AddressOf SendSpotToLogger
    End Sub

    ''' <summary>
    ''' Hands a clicked spot to the main window, which listens on UDP for "mode~freq~call~radiomode".
    ''' </summary>
    Private Shared Sub SendSpotToLogger(ByVal mode As String, ByVal tempfreq As String, ByVal callsgn As String, ByVal radiomode As String)
        ' A new UdpClient is created and disposed for each click, so no socket is kept open. ASCII
        ' encoding turns any non-ASCII character into "?". Val reads only the leading number of
        ' the port setting, so a non-numeric setting yields port 0.
        Using udp As New System.Net.Sockets.UdpClient()
            Dim b() As Byte = System.Text.Encoding.ASCII.GetBytes(mode & "~" & tempfreq & "~" & callsgn & "~" & radiomode)
            udp.Send(b, b.Length, NewLogSQLite.TelnetCommandUDPIpAdress, CInt(Val(NewLogSQLite.TelnetCommandUDPIPPort)))
        End Using
    End Sub
    ''' <summary>
    ''' Each change of txtrcv becomes one SpotList entry. A drain starts here only when none is
    ''' running; otherwise the entry waits for JalnerelTimerCheck.
    ''' </summary>
    Private Sub txtrcv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrcv.TextChanged
        SpotList.Enqueue(txtrcv.Text)
        If Not ProcessingSpots Then
            TelnetOSHProcessdata()
        End If
        txtrcv.Text = ""
    End Sub
    Private Sub txtSendData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSendData.KeyPress
        ' On Enter, the typed line is echoed into the received-data box whether or not the link is
        ' up, but it is sent only when connected.
        If e.KeyChar = ControlChars.Cr Then
            rtfRecievedData.Text = rtfRecievedData.Text & vbCrLf & txtSendData.Text
            If TelnetJALNERELConnected Then TelnetOSH.Send(txtSendData.Text)
            txtSendData.Text = ""
        End If
    End Sub
    Delegate Sub SetTextCallback(ByVal strMessage As String)
    Delegate Sub SetControlTextCallback(ByVal strMessage As String, ByVal Control As Object)

    Private Sub SpotsGrid_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles SpotsGrid.ColumnHeaderMouseClick

        SpotsGrid.CurrentCell = Nothing
    End Sub

    Private Sub StayAliveTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StayAliveTimer.Tick
        ' Turning Enabled off and back on restarts the timer's interval from this moment.
        StayAliveTimer.Enabled = False
        StayAliveTimer.Enabled = True

        ' The counter counts ticks. On the ninth tick a bare CRLF goes to the cluster if
        ' connected, and the count returns to 0 even when disconnected, so the keep-alive period
        ' is nine intervals.
        TelnetJALNERELStayAliveCount = TelnetJALNERELStayAliveCount + 1
        If TelnetJALNERELStayAliveCount >= 9 Then
            If TelnetJALNERELConnected Then TelnetOSH.Send(vbCrLf)
            TelnetJALNERELStayAliveCount = 0
            Exit Sub
        End If

    End Sub
    Private Sub ClusterSetupToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ClusterSetupToolStripMenuItem.MouseDown
        ClusterSetup.Show()
    End Sub

    Private Sub mnuPostDXSpot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPostDXSpot.Click
        Dim tempcall As String = ""
        Dim tempfreq As String = ""
        Dim temphz As String = ""

        ' InputBox returns "" on Cancel or an empty entry, so an empty callsign here, or an empty
        ' frequency below, aborts without sending.
        If ActiveCallsign <> "" Then
            tempcall = InputBox("Enter Callsign for DX Spot", "Make DX Spot.", ActiveCallsign)
        Else
            tempcall = InputBox("Enter Callsign for DX Spot", "Make DX Spot.")
        End If
        If tempcall = "" Then
            Exit Sub
        End If
        ' The default frequency is built from ActiveRadioFreq by removing thousand separators,
        ' making the decimal separator ".", and dropping the last two characters. E.g. with ","
        ' for thousands and "." for decimals, "14,001.100" becomes "14001.100" and then "14001.1",
        ' the form the prompt asks for.
        If ActiveRadioFreq <> "" Then
            temphz = ActiveRadioFreq
            temphz = Replace(temphz, LocaleInfo.LocaleThousandSeparator, "")
            temphz = Replace(temphz, LocaleInfo.LocaleDecimalSeparator, ".")
            temphz = Strings.Left(temphz, Len(temphz) - 2)
            tempfreq = InputBox("Enter Frequency of DX Spot in Khz. ex.(14001.1)", "Enter DX Spot Frequency.", temphz)
        Else
            tempfreq = InputBox("Enter Frequency of DX Spot in Khz. ex.(14001.1)", "Enter DX Spot Frequency.")
        End If

        If tempfreq = "" Then
            Exit Sub
        End If
        Dim tempcomment As String = InputBox("Enter DX Spot Comment.", "Enter DX Spot Comment.")
        ' The command is "dx <freq> <call> <comment>" followed by setspotsdx, and the comment may
        ' be empty. When not connected, nothing is sent and no message is shown.
        If TelnetJALNERELConnected Then TelnetOSH.Send("dx " & tempfreq & " " & tempcall & " " & tempcomment & setspotsdx)
    End Sub

    Private Sub mnuAnnounceFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnnounceFull.Click
        ' Sends "ann/full" rather than the plain "ann" used by mnuAnnounceLocal; an empty message
        ' cancels.
        Dim tempmessage As String = InputBox("Enter you message to be sent to ALL the clusters.", "Enter Message")
        If tempmessage = "" Then
            Exit Sub
        End If
        If TelnetJALNERELConnected Then TelnetOSH.Send("ann/full " & tempmessage)
    End Sub

    Private Sub mnuAnnounceLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnnounceLocal.Click
        Dim tempmessage As String = InputBox("Enter you message to be sent to the local clusters.", "Enter Message")
        If tempmessage = "" Then
            Exit Sub
        End If
        If TelnetJALNERELConnected Then TelnetOSH.Send("ann " & tempmessage)
    End Sub

    Private Sub SpotsGrid_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles SpotsGrid.CellMouseMove
        ' Hovering a data row shows that row's column 8 in DXCCInfo, while the header row (index
        ' -1) clears it. ClearSelection keeps rows from looking selected as the mouse passes.
        SpotsGrid.ClearSelection()
        If e.RowIndex > -1 Then
            DXCCInfo.Text = SpotsGrid.Item(8, e.RowIndex).Value
        Else
            DXCCInfo.Text = ""
        End If

    End Sub
    Private Sub SpotsGrid_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpotsGrid.MouseLeave
        DXCCInfo.Text = ""
    End Sub
    Private Sub SpotsGrid_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SpotsGrid.RowLeave
        If e.RowIndex = SpotsGrid.RowCount Then
            DXCCInfo.Text = ""
        End If
    End Sub
    Private Sub SpotsGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SpotsGrid.MouseMove
        DXCCInfo.Text = ""
    End Sub
    ''' <summary>
    ''' Picks a spot's colour by testing worked status from highest to lowest rank and returning the
    ''' first that applies: duplicate, new country, country band+mode, country band, country mode,
    ''' station band+mode, station band, station mode. Each finer check runs only when its
    ''' Enable…Coloring switch is on. When nothing applies the function ends without a Return, so
    ''' the caller gets Color.Empty.
    ''' </summary>
    Public Function GetWorkedStatus(ByVal Callsgn As String,
                              ByVal DXCCId As String, ByVal AM As String, ByVal ARF As String) As Color
        Dim CountryBand As Boolean = False
        Dim CountryMode As Boolean = False
        Dim CountryBandMode As Boolean = False
        Dim NewCountry As Boolean = False
        Dim BandModeQSO As Boolean = False
        Dim StationBand As Boolean = False
        Dim StationMode As Boolean = False
        Dim Gtemp As String = ""
        Dim DupeFound As Boolean = False
        Dim ModeMatch As Boolean = False
        Dim BandMatch As Boolean = False

        status.Text = ""

        If IsDuplicate(Callsgn, AM, ARF) Then
            DupeFound = True
        Else
            DupeFound = False
        End If
        If DebugEnabled Then DebugLog("Telnet Dupe Coloring for ", Callsgn & "Dxcc#-" & DXCCId & vbCrLf & "Dupelicate - " & DupeFound)
        ' A dupe returns at once, so none of the country or station lookups run for it.
        If DupeFound Then
            Return DupeWorkedBeforeColor
        End If

        If IsNewCountry(DXCCId) Then NewCountry = True Else NewCountry = False
        If EnableCountryBandColoring Then
            If IsNewCountryBand(DXCCId, ARF) Then CountryBand = True Else CountryBand = False
        Else : CountryBand = False
        End If
        If EnableCountryModeColoring Then
            If IsNewCountryMode(DXCCId, AM) Then CountryMode = True Else CountryMode = False
        Else
            CountryMode = False
        End If
        ' A new band+mode for the country clears the separate band and mode flags. So if all three
        ' country checks report true, only CountryBandModeColor can be returned.
        If EnableCountryBandModeColoring Then
            If IsNewCountryBandMode(DXCCId, AM, ARF) Then
                CountryBandMode = True : CountryBand = False : CountryMode = False
            Else : CountryBandMode = False
            End If
        Else : CountryBandMode = False
        End If

        ' New country is decided after the band and mode lookups but outranks them all.
        If NewCountry Then
            CountryBandMode = False : CountryBand = False : CountryMode = False
            Return NewCountryColor
        End If
        ' When a station switch is off, its flag keeps the False it was declared with.
        If EnableStationBandColoring Then
            If DbModule.IsNewStationBand(Callsgn, ARF) Then StationBand = True Else StationBand = False
        End If
        If EnableStationModeColoring Then
            If DbModule.IsNewStationMode(Callsgn, AM) Then StationMode = True Else StationMode = False
        End If
        ' The same override applies per station: a new band+mode for this callsign clears
        ' StationBand and StationMode.
        If EnableStationBandModeColoring Then
            If DbModule.IsNewStationBandMode(Callsgn, AM, ARF) Then
                BandModeQSO = True : StationBand = False : StationMode = False
            Else : BandModeQSO = False
            End If
        Else : BandModeQSO = False
        End If

        If DebugEnabled Then DebugLog("Telnet Coloring for ", Callsgn & "Dxcc#-" & DXCCId & vbCrLf & CountryBandMode & "-" & CountryBand & "-" & CountryMode & "-" & NewCountry & vbCrLf &
                                      BandModeQSO & "-" & StationBand & "-" & StationMode)

        If CountryBandMode Then Return CountryBandModeColor
        If CountryBand Then Return CountryBandColor
        If CountryMode Then Return CountryModeColor
        If BandModeQSO Then Return NewBandModeColor
        If StationBand Then Return NewBandColor
        If StationMode Then Return NewModeColor

    End Function

    ''' <summary>
    ''' Gives the form keyboard focus whenever the mouse enters it.
    ''' </summary>
    Private Sub CalcoloQSO_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Me.Focus()
        Exit Sub
    End Sub

    Private Sub TimerWWv_Tick(sender As Object, e As EventArgs) Handles TimerWWv.Tick
        ' Copies the cmbWWV text into the status strip on every tick.
        ToolStripStatusLabelWWv.Text = cmbWWV.Text
    End Sub

    ''' <summary>
    ''' Drains text queued in SpotList while no drain was running.
    ''' </summary>
    Private Sub JalnerelTimerCheck_Tick(sender As Object, e As EventArgs) Handles JalnerelTimerCheck.Tick
        ' AndAlso skips the call when the queue is empty. This is the path that drains entries
        ' queued by txtrcv_TextChanged while ProcessingSpots was set.
        If Not ProcessingSpots AndAlso SpotList.Count > 0 Then TelnetOSHProcessdata()
    End Sub

    ''' <summary>
    ''' The cluster closed the link (or a send failed): the window shows it as disconnected.
    ''' </summary>
    Private Sub TelnetOSH_Disconnected() Handles TelnetOSH.Disconnected
        ' The handler may run off the UI thread. BeginInvoke queues it again on the UI thread
        ' without blocking the caller, and the early exit keeps the controls from being touched
        ' off-thread.
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(AddressOf TelnetOSH_Disconnected))
            Exit Sub
        End If
        ' While this flag stays False, every Send in this file is skipped.
        TelnetJALNERELConnected = False
        cmdClusterConnect.Text = "Connect"
        status.Text = "Disconnected from " & HostName
    End Sub


End Class
