''' <summary>
''' Settings form for the telnet cluster connection and the spot display. On load it fills the host
''' list from a text file beside the executable, then reads each stored setting into the shared
''' variables and onto its control. Each control's change or click handler writes its value back at
''' once, mostly through SaveSettings2, and updates the same shared variable, so the close button
''' only restores the main form's tab. Because Load assigns control values, many change handlers run
''' during Load and save the just-read values again. Colours are stored as "R,G,B" text and parsed
''' back with Split and CByte.
''' </summary>
Public Class ClusterSetup
    Private Sub cmbClusterSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbClusterSelect.SelectedIndexChanged
        ' Item text comes from LoadTelnetOSHHosts as "name - address - port". Splitting on " - "
        ' gives three parts, e.g. "DX1 - dx.host - 7300" gives HostName "DX1", HostAddress
        ' "dx.host" and port "7300".
        SaveSettings2("DefaultHost", cmbClusterSelect.Text, False)
        arrWork = Split(cmbClusterSelect.Text, " - ")
        HostName = arrWork(0)
        HostAddress = arrWork(1)
        HostDefaultPort = arrWork(2)
    End Sub

    Private Sub txtuser_TextChanged(sender As Object, e As EventArgs) Handles txtuser.TextChanged
        SaveSettings2("user", txtuser.Text, False)
        user = txtuser.Text
    End Sub

    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged
        SaveSettings2("Password", txtPassword.Text, False)
        Password = txtPassword.Text
    End Sub

    Private Sub chkAutoLogin_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoLogin.CheckedChanged
        If chkAutoLogin.Checked = True Then
            AutoLogin = True
            SaveSettings2("AutoLogin", AutoLogin, False)
        Else
            AutoLogin = False
            SaveSettings2("AutoLogin", AutoLogin, False)
        End If
    End Sub

    Private Sub txtNumberofSpots_TextChanged(sender As Object, e As EventArgs) Handles txtNumberofSpots.TextChanged
        SaveSettings2("NumberofSpots", txtNumberofSpots.Text, False)
        ' Val reads leading digits only: "150x" gives 150, and empty or non-numeric text gives 0.
        ' The raw text is what gets saved.
        NumberofSpots = Val(txtNumberofSpots.Text)
    End Sub


    Private Sub GridColor1_Click(sender As Object, e As EventArgs) Handles GridColor1.Click
        ' Choose the Grid Colors for the Spots Table
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        ' The dialog opens on the current swatch colour, so Cancel leaves both the swatch and the
        ' grid unchanged.
        dlg.Color = GridColor1.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            GridColor1.BackColor = dlg.Color
            Form1.SpotsGrid.RowsDefaultCellStyle.BackColor = dlg.Color
            Dim clr As Color = dlg.Color
            ' Str puts a leading space on non-negative numbers, which Trim removes, so a colour is
            ' saved as e.g. "245,245,220". That is the form Load splits on commas and feeds to
            ' CByte.
            SaveSettings2("GridColor1", Trim(Trim(Str(clr.R))) & "," & Trim(Str(clr.G)) & "," & Trim(Str(clr.B)), False)
        End If
    End Sub

    Private Sub GridColor2_Click(sender As Object, e As EventArgs) Handles GridColor2.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = GridColor2.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            GridColor2.BackColor = dlg.Color
            ' Odd rows keep GridColor1 through RowsDefaultCellStyle, and this colour applies only
            ' to the alternating rows.
            Form1.SpotsGrid.AlternatingRowsDefaultCellStyle.BackColor = dlg.Color
            Dim clr As Color = dlg.Color
            SaveSettings2("GridColor2", Trim(Trim(Str(clr.R))) & "," & Trim(Str(clr.G)) & "," & Trim(Str(clr.B)), False)
        End If
    End Sub


    Private Sub TelnetOSHWindowClr_Click(sender As Object, e As EventArgs) Handles TelnetOSHWindowClr.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = Form1.rtfRecievedData.BackColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.rtfRecievedData.BackColor = dlg.Color
            TelnetOSHWindowClr.BackColor = dlg.Color
            Dim clr As Color = dlg.Color
            SaveSettings2("TelnetJALNERELWindowColor", Trim(Trim(Str(clr.R))) & "," & Trim(Str(clr.G)) & "," & Trim(Str(clr.B)), False)
        End If
    End Sub


    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        dlg.Color = Form1.rtfRecievedData.ForeColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Form1.rtfRecievedData.ForeColor = dlg.Color
            Label5.BackColor = dlg.Color
            Dim clr As Color = dlg.Color
            SaveSettings2("TelnetJALNERELWindowTextColor", Trim(Trim(Str(clr.R))) & "," & Trim(Str(clr.G)) & "," & Trim(Str(clr.B)), False)
        End If
    End Sub

    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        Dim dlg As New ColorDialog
        dlg.AllowFullOpen = True
        dlg.ShowHelp = True
        ' This colour is held only in SpecialsColorColor and the swatch, with no control on Form1
        ' set here, unlike the two window colours above.
        dlg.Color = SpecialsColorColor
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SpecialsColorColor = dlg.Color
            Label18.BackColor = dlg.Color
            Dim clr As Color = dlg.Color
            SaveSettings2("TelnetJALNERELWindowSpecialsColor", Trim(Trim(Str(clr.R))) & "," & Trim(Str(clr.G)) & "," & Trim(Str(clr.B)), False)
        End If
    End Sub

    Private Sub rbTopofGrid_CheckedChanged(sender As Object, e As EventArgs) Handles rbTopofGrid.CheckedChanged
        ' Changing the selection raises CheckedChanged on both radio buttons, once for the one
        ' being cleared. The Checked test makes only the newly selected one save. 0 means top of
        ' grid, 1 means bottom.
        If rbTopofGrid.Checked = True Then
            DirectionofSpots = 0
            SaveSettings2("DirectionofSpots", DirectionofSpots, False)
        End If
    End Sub

    Private Sub rbBottomOfGrid_CheckedChanged(sender As Object, e As EventArgs) Handles rbBottomOfGrid.CheckedChanged
        If rbBottomOfGrid.Checked = True Then
            DirectionofSpots = 1
            SaveSettings2("DirectionofSpots", DirectionofSpots, False)
        End If
    End Sub

    Private Sub cmbSaveSetting_Click(sender As Object, e As EventArgs) Handles cmbSaveSetting.Click
        Form1.TabControl1.SelectedIndex = TabPageCurrentIndex
        Loading = False
        ' Settings were already saved by the individual handlers, so this button only returns
        ' Form1 to its earlier tab, or to the cluster tab when not connected, and closes.
        If TelnetJALNERELConnected = False Then
            Form1.TabControl1.SelectedTab = Form1.TelnetOSHCluster
        End If
        Me.Close()
    End Sub

    Private Sub LoadTelnetOSHHosts()
        ' Any runtime error jumps to errLoadHosts, which closes the channel so the file handle is
        ' not left open.
        On Error GoTo errLoadHosts
        Dim Linea As String
        Dim chan As Short
        Dim filePath As String
        filePath = My.Application.Info.DirectoryPath & "\" & "TelnetOSHHosts.txt"
        ' Dir returns an empty string when the file does not exist. The user is told and the list
        ' stays empty.
        If Dir(filePath) = "" Then
            MsgBox("Unable to load TelnetOSH Cluster list. The file seems to be missing. I am looking for the following file:" & vbCrLf & vbCrLf & filePath & vbCrLf & "Locate this file and re-run the application.")
            Exit Sub
        End If

        chan = FreeFile()
        FileOpen(chan, filePath, OpenMode.Input)
        Dim ListHostName As String
        Dim ListHostAddress As String
        Dim ListHostPort As String
        ' Each line needs at least name,address,port. A shorter line is skipped.
        Do While Not EOF(chan)
            Linea = LineInput(chan)
            arrWork = Split(Linea, ",")
            ' UBound 2 means three fields. For example "DX1,dx.host,7300" becomes the item "DX1 -
            ' dx.host - 7300", and any fields after the third are ignored.
            If UBound(arrWork) >= 2 Then
                ListHostName = arrWork(0)
                ListHostAddress = arrWork(1)
                ListHostPort = arrWork(2)
                cmbClusterSelect.Items.Add(ListHostName & " - " & ListHostAddress & " - " & ListHostPort)
            End If
        Loop
        FileClose(chan)
        ' The stored default uses the same " - " item format, so it can be split into host fields
        ' and matched against the list.
        Dim host As String = GetSettings2("DefaultHost", "DXC.NODE.EXAMPLE - 203.0.113.17 - 41112")

        If Len(host) > 0 Then
            arrWork = Split(host, " - ")
            HostName = arrWork(0)
            HostAddress = arrWork(1)
            HostDefaultPort = arrWork(2)
            ' Selecting the item raises SelectedIndexChanged, which re-saves DefaultHost and sets
            ' the host fields again from the item text.
            cmbClusterSelect.SelectedItem = host
        End If
        Exit Sub
errLoadHosts:
        FileClose(chan)
    End Sub
    Private Sub ClusterSetup_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Hosts are loaded first so the saved default can be selected before the remaining
        ' settings are applied.
        LoadTelnetOSHHosts()

        ' Get Telnet OSHassigned to TelnetOSH Spots Color
        Dim RGBcolor As String

        RGBcolor = GetSettings2("TelnetJALNERELWindowSpecialsColor", "0,0,255")
        arrWork = Split(RGBcolor, ",")
        ' Each of the three parts must convert to a byte from 0 to 255. Load has no error handler,
        ' so other text stops the load with an exception.
        SpecialsColorColor = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
        Label18.BackColor = SpecialsColorColor

        DirectionofSpots = Val(GetSettings2("DirectionofSpots", 1))
        ' Any stored value other than 1 selects the top-of-grid button. Checking a button raises
        ' its CheckedChanged, which saves the value again.
        If DirectionofSpots = 1 Then rbBottomOfGrid.Checked = True Else rbTopofGrid.Checked = True

        AutoLogin = GetSettings2("AutoLogin", "False")
        chkAutoLogin.Checked = AutoLogin

        NumberofSpots = GetSettings2("NumberofSpots", "200")
        ' Assigning the text raises txtNumberofSpots_TextChanged, which sets NumberofSpots to the
        ' numeric value and saves it.
        txtNumberofSpots.Text = Val(NumberofSpots)

        Password = GetSettings2("Password", "Not Set")
        txtPassword.Text = Password
        user = GetSettings2("user", "Not Set")
        txtuser.Text = user

        ' load TelnetOSH Window Forecolor
        RGBcolor = GetSettings2("TelnetJALNERELWindowTextColor", "255,255,255")
        arrWork = Split(RGBcolor, ",")
        ForeColorColor = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
        Label5.BackColor = ForeColorColor

        ' load TelnetOSH Window Backcolor
        RGBcolor = GetSettings2("TelnetJALNERELWindowColor", "0,0,0")
        arrWork = Split(RGBcolor, ",")
        ' Only the swatch is set here, and Form1's received-data window colours are not changed by
        ' Load.
        c = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
        TelnetOSHWindowClr.BackColor = c

        ' Choose the Grid Colors for the Spots Table
        RGBcolor = GetSettings2("GridColor1", "245,245,220")
        arrWork = Split(RGBcolor, ",")
        c = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
        GridColor1.BackColor = c

        ' Choose the Grid Colors for the Spots Table
        RGBcolor = GetSettings2("GridColor2", "128,255,128")
        arrWork = Split(RGBcolor, ",")
        c = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
        GridColor2.BackColor = c



        ' Get Telnet OSHassigned to TelnetOSH Spots Color
        RGBcolor = GetSettings2("TelnetJALNERELWindowSpecialsColor", "0,0,255")
        arrWork = Split(RGBcolor, ",")
        SpecialsColorColor = Color.FromArgb(CByte(arrWork(0)), CByte(arrWork(1)), CByte(arrWork(2)))
        Label18.BackColor = SpecialsColorColor

        DirectionofSpots = Val(GetSettings2("DirectionofSpots", 1))
        If DirectionofSpots = 1 Then rbBottomOfGrid.Checked = True Else rbTopofGrid.Checked = True

        ' This mode is read and written with GetSettings and SaveSettings, not the SaveSettings2
        ' pair used for the other settings.
        Dim RowHighlight As String = GetSettings("TelnetRowHighlight", "Row")
        Select Case RowHighlight
            Case "Row"
                chkHighlightFullRow.Checked = True
                chkHighlighCallsignOnly.Checked = False
                TelnetRowHighlight = "Row"
            Case "Callsign"
                chkHighlightFullRow.Checked = False
                chkHighlighCallsignOnly.Checked = True
                TelnetRowHighlight = "Callsign"
            ' Any other stored value leaves both checkboxes as they were and leaves
            ' TelnetRowHighlight unchanged.
            Case Else
        End Select
    End Sub

    Private Sub chkHighlightFullRow_Click(sender As Object, e As EventArgs) Handles chkHighlightFullRow.Click
        ' A CheckBox toggles Checked before Click is raised, so this tests the new state.
        ' Unticking the only ticked box leaves both unticked and the saved mode unchanged.
        If chkHighlightFullRow.Checked = True Then
            chkHighlighCallsignOnly.Checked = False
            TelnetRowHighlight = "Row"
            SaveSettings("TelnetRowHighlight", "Row")
        End If
    End Sub

    Private Sub chkHighlighCallsignOnly_Click(sender As Object, e As EventArgs) Handles chkHighlighCallsignOnly.Click
        ' Ticking this box clears the full-row box, so at most one highlight mode is ticked after
        ' a click.
        If chkHighlighCallsignOnly.Checked = True Then
            chkHighlightFullRow.Checked = False
            TelnetRowHighlight = "Callsign"
            SaveSettings("TelnetRowHighlight", "Callsign")

        End If
    End Sub

   
End Class
