' Handles the events of the external-logging and station-information parts of the configuration
' form. The export path reads the BandModes table through the shared Miscconnection and writes one
' comma-separated line per row to a user-chosen ini file. Most of the other handlers write each
' changed control value straight to SaveSettings, and some also push it into WSJTCode or onto the
' main NewLogSQLite form. The station-information code rebuilds the shared bindingSrc from the
' MYInformation table on every refresh. UpdateDataBiding must run before DisplayPosition, because
' the position label reads that BindingSource.
Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.IO

Partial Public Class ConfigurationsOSH

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The reader is opened before the save dialog is shown. If the user cancels, nothing is
    ''' written and the Using blocks dispose the reader and command. Errors are logged through
    ''' DebugLog instead of being shown to the user.
    ''' </summary>
    Private Sub mnuExportBandList_Click(sender As Object, e As EventArgs) Handles mnuExportBandList.Click
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   Program:    Export Band and Mode list
        '   Purpose:    Write the BandModes table to an ini file
        '
        '   Calls:      MsgBox() Intrinsic Function
        '               DebugLog()
        '
        '   Accesses:   SaveFileDialog
        '
        '   Arguments:  sender as Object
        '               e as EventsArgs(s)
        '
        '   Returns:    Void - Sub procedure
        '
        '   Error Codes: Uses standard error handling without MsgBox displays
        '
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim strFile As String = System.Windows.Forms.Application.StartupPath & "\BandModes.ini"
        Dim objWriter As System.IO.StreamWriter = Nothing
        Dim fs As System.IO.FileStream = Nothing
        Dim strTmp As String = ""
        Dim result As DialogResult

        Try
            ' The shared connection is opened only when it is closed, so a connection that is
            ' already open is reused rather than opened twice.
            If Miscconnection.State = ConnectionState.Closed Then
                Miscconnection.Open()
            End If

            Using cmd = New SQLiteCommand(Miscconnection)
                ' Ordering by LowFreq writes the lines in ascending start frequency.
                cmd.CommandText = "SELECT * FROM BandModes order by LowFreq"

                Using rdr As SQLiteDataReader = cmd.ExecuteReader()

                With SaveFileDialog
                    .FileName = strFile
                    .Filter = "Ini Files (*.ini*)|*.ini"
                End With
                ' On Cancel the code goes straight to the end of the Using blocks and then closes
                ' the connection.
                If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                    strFile = SaveFileDialog.FileName

                    If IO.File.Exists(strFile) Then
                        result = MsgBox("The file " & strFile &
                                       " already exists." &
                                       vbCr & "Do you want to Delete it? ",
                                       MsgBoxStyle.OkCancel, "Delete Bandmodes.ini?")

                        ' If the user answers Cancel, the file is kept and the export is appended
                        ' after its existing content through the Else branch.
                        If result = DialogResult.OK Then
                            Kill(strFile)
                        End If
                    End If

                    If Not File.Exists(strFile) Then
                        Try
                            ' File.Create returns an open stream. It is closed first so that
                            ' AppendText can open its own handle on the new empty file.
                            fs = File.Create(strFile)
                            fs.Close()
                            objWriter = File.AppendText(strFile)
                        Catch lError As Exception
                            MsgBox("Error Creating " & strFile & ". " & lError.ToString, MsgBoxStyle.OkOnly, Nothing)
                            ' Leaving here still passes through the Using blocks, which dispose
                            ' the reader and command.
                            Exit Sub
                        End Try
                    Else
                        objWriter = File.AppendText(strFile)
                    End If

                    'Write initial header
                    Dim strHead1 As String = " :BandModes.ini file for NewLogOSH"
                    ' The header is a line of its own starting with ":", which the import skips.
                    objWriter.WriteLine(Trim(strHead1))
                    ' Each row becomes one line in the order Band, Mode, LowFreq, HighFreq,
                    ' Report, RadioMode, with a comma (Chr(44)) after every field except
                    ' RadioMode. Null or empty fields are dropped, separator included, so later
                    ' values shift left. For example, the values 20m, CW, 14000, 14070, empty
                    ' Report and CW give "20m,CW,14000,14070,CW".
                    While rdr.Read()
                        If IsDBNull(rdr("Band")) = False Then
                            ' The column value arrives as Object and is converted to String for
                            ' this test, so numeric frequency columns pass through the same check.
                            If String.IsNullOrEmpty(rdr("Band")) = False Then
                                strTmp &= rdr("Band") & Chr(44)
                            End If
                        End If
                        If IsDBNull(rdr("Mode")) = False Then
                            If String.IsNullOrEmpty(rdr("Mode")) = False Then
                                strTmp &= rdr("Mode") & Chr(44)
                            End If
                        End If

                        If IsDBNull(rdr("LowFreq")) = False Then
                            If String.IsNullOrEmpty(rdr("LowFreq")) = False Then
                                strTmp &= rdr("LowFreq") & Chr(44)
                            End If
                        End If

                        If IsDBNull(rdr("HighFreq")) = False Then
                            If String.IsNullOrEmpty(rdr("HighFreq")) = False Then
                                strTmp &= rdr("HighFreq") & Chr(44)
                            End If
                        End If

                        If IsDBNull(rdr("Report")) = False Then
                            If String.IsNullOrEmpty(rdr("Report")) = False Then
                                strTmp &= rdr("Report") & Chr(44)
                            End If
                        End If

                        If IsDBNull(rdr("RadioMode")) = False Then
                            If String.IsNullOrEmpty(rdr("RadioMode")) = False Then
                                ' RadioMode is the last field, so no trailing comma is added.
                                strTmp &= rdr("RadioMode")
                            End If
                        End If

                        objWriter.WriteLine(strTmp)
                        ' The buffer is cleared so the next row starts a new line instead of
                        ' extending this one.
                        strTmp = ""

                        ' DoEvents lets the form repaint and respond while a long table is
                        ' exported.
                        System.Windows.Forms.Application.DoEvents()

                    End While
                    objWriter.Close()

                    MsgBox("Export of has completed successfully.", MsgBoxStyle.OkOnly, "Export Complete!")
                End If
                End Using
            End Using

            Miscconnection.Close()

        Catch ex As Exception
            ' The writer may already be open when the failure happens, so it is closed here to
            ' release the file handle.
            If objWriter IsNot Nothing Then objWriter.Close()
            DebugLog("FrequencySetup-mnuExportBandList - Error!", ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' This runs on every keystroke, so the setting always holds the text exactly as it stands,
    ''' including partly typed addresses.
    ''' </summary>
    Private Sub txtIPAddress_TextChanged(sender As Object, e As EventArgs) Handles txtIPAddress.TextChanged
        Dim Setting As String = "N1MMUDPPIpAddress"
        SaveSettings(Setting, txtIPAddress.Text)
    End Sub

    Private Sub txtPort_TextChanged(sender As Object, e As EventArgs) Handles txtPort.TextChanged
        Dim Setting As String = "N1MMUDPPIpPort"
        SaveSettings(Setting, txtPort.Text)
    End Sub

    ''' <summary>
    ''' The button saves both values again under the same keys that the two TextChanged handlers
    ''' use.
    ''' </summary>
    Private Sub Btnn1mm_Click(sender As Object, e As EventArgs) Handles Btnn1mm.Click
        Dim Setting As String = "N1MMUDPPIpAddress"
        SaveSettings(Setting, txtIPAddress.Text)
        Setting = "N1MMUDPPIpPort"
        SaveSettings(Setting, txtPort.Text)
    End Sub

    Private Sub chkEnable_Click(sender As Object, e As EventArgs) Handles chkEnable.Click
        If chkEnable.Checked Then
            SaveSettings("N1MMUDPPEnabled", True)
        Else
            SaveSettings("N1MMUDPPEnabled", False)
        End If

    End Sub

    ''' <summary>
    ''' A listener is created only when none exists, so checking the box again does not open a
    ''' second one. Unchecking closes the listener only if one is present.
    ''' </summary>
    Private Sub ChkEnableJTDXExternalLogging_CheckedChanged(sender As Object, e As EventArgs) Handles ChkEnableJTDXExternalLogging.CheckedChanged
        EnableJTDXExternaLogging = ChkEnableJTDXExternalLogging.Checked
        If EnableJTDXExternaLogging = True Then
            If WSJTCode.JTDXExternalLoggingTcpListener Is Nothing Then
                WSJTCode.JTDXExternalLoggingTCPConnectionSetup()
            End If
        Else
            EnableJTDXExternaLogging = False
            If Not WSJTCode.JTDXExternalLoggingTcpListener Is Nothing Then WSJTCode.CloseJTDXExternalLoggingTCPConnection()
        End If

        Dim setting As String = "EnableJTDXExternaLogging"
        ' Assigning the Boolean to a String gives "True" or "False", which SaveSettings stores.
        ' CBool then turns that text back into the same Boolean.
        Dim settingvalue As String = EnableJTDXExternaLogging
        SaveSettings(setting, settingvalue)
        EnableJTDXExternaLogging = CBool(settingvalue)
    End Sub

    ''' <summary>
    ''' Only the flag and its setting change here. No connection is opened or closed for this
    ''' option.
    ''' </summary>
    Private Sub ChkEnableWSJTSecondaryLogging_CheckedChanged(sender As Object, e As EventArgs) Handles ChkEnableWSJTSecondaryLogging.CheckedChanged
        If ChkEnableWSJTSecondaryLogging.Checked = True Then
            EnableWSJTSecondaryLogging = True
        Else
            EnableWSJTSecondaryLogging = False
        End If
        Dim setting As String = "EnableWSJTSecondaryLogging"
        Dim settingvalue As String = EnableWSJTSecondaryLogging
        SaveSettings(setting, settingvalue)
        EnableWSJTSecondaryLogging = CBool(settingvalue)
    End Sub

    ''' <summary>
    ''' As with the other address and port boxes, the text is saved unchecked. No address or port
    ''' format is checked at this point.
    ''' </summary>
    Private Sub txtExternalLoggingTCPIP_TextChanged(sender As Object, e As EventArgs) Handles txtExternalLoggingTCPIP.TextChanged
        Dim Setting As String = "JTDXExternalLoggingTCPIP"
        SaveSettings(Setting, txtExternalLoggingTCPIP.Text)

    End Sub

    Private Sub txtExternalLoggingTCPPort_TextChanged(sender As Object, e As EventArgs) Handles txtExternalLoggingTCPPort.TextChanged
        Dim Setting As String = "JTDXExternalLoggingTCPPort"
        SaveSettings(Setting, txtExternalLoggingTCPPort.Text)
    End Sub

    Private Sub txtWSJTMessageUDPIP_TextChanged(sender As Object, e As EventArgs) Handles txtWSJTMessageUDPIP.TextChanged
        Dim Setting As String = "WSJTJTDXUDPIP"
        SaveSettings(Setting, txtWSJTMessageUDPIP.Text)

    End Sub

    Private Sub txtWSJTMessageUDPPort_TextChanged(sender As Object, e As EventArgs) Handles txtWSJTMessageUDPPort.TextChanged
        Dim Setting As String = "WSJTJTDXUDPPort"
        SaveSettings(Setting, txtWSJTMessageUDPPort.Text)
    End Sub

    Private Sub txtWSJTLoggingIP_TextChanged(sender As Object, e As EventArgs) Handles txtWSJTLoggingIP.TextChanged
        Dim Setting As String = "WSJTLoggingUDPIP"
        SaveSettings(Setting, txtWSJTLoggingIP.Text)
    End Sub

    Private Sub txtWSJTLoggingPort_TextChanged(sender As Object, e As EventArgs) Handles txtWSJTLoggingPort.TextChanged
        Dim Setting As String = "WSJTLoggingUDPPort"
        SaveSettings(Setting, txtWSJTLoggingPort.Text)
    End Sub

    ''' <summary>
    ''' Both checkboxes share this handler, and their Tag values tell them apart: 1 selects the
    ''' first program and 2 the second. If the sender is not a CheckBox, ThisTag stays 0 and no Case
    ''' matches. A Tag that cannot convert to Integer throws, and the empty Catch swallows that.
    ''' </summary>
    Private Sub ChkWSJTJTDXDefault_Click(sender As Object, e As EventArgs) Handles CHKJTDXDefault.Click, ChkWSJTDefault.Click

        Dim WSorJT As CheckBox
        Dim ThisTag As Integer

        Try

            If TypeOf (sender) Is CheckBox Then
                WSorJT = sender
                ThisTag = WSorJT.Tag
            End If

            Select Case ThisTag
                Case 1
                    ' The default is set to this box's program whether the click checked or
                    ' unchecked it. The other box is cleared only when this one ends up checked.
                    DefaultFTProgram = "WSJT"
                    SaveSettings("DefaultFTProgram", "WSJT")
                    ' The caption of the launch button on the main form follows the chosen default
                    ' program.
                    NewLogSQLite.OpenWSJTJTDX.Text = "Open WSJTX"
                    If ChkWSJTDefault.Checked Then
                        ' Setting Checked in code does not raise Click, so clearing the other box
                        ' does not re-enter this handler.
                        CHKJTDXDefault.Checked = False
                    End If
                Case 2
                    DefaultFTProgram = "JTDX"
                    SaveSettings("DefaultFTProgram", "JTDX")
                    NewLogSQLite.OpenWSJTJTDX.Text = "Open JTDX"
                    If CHKJTDXDefault.Checked Then
                        ChkWSJTDefault.Checked = False
                    End If
            End Select

        Catch
        End Try

    End Sub

    Private Sub GetWSJTPath_Click(sender As Object, e As EventArgs) Handles GetWSJTPath.Click
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            txtWSJTXPath.Text = OpenFileDialog.FileName
            SaveSettings("WSJTXPath", txtWSJTXPath.Text)
            ' Copying the path into WSJTCode makes it take effect at once, without reloading the
            ' settings.
            WSJTCode.StrWSJTXPath = txtWSJTXPath.Text
        End If
    End Sub

    Private Sub GetJTDXPath_Click(sender As Object, e As EventArgs) Handles GetJTDXPath.Click
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            txtJTDXPath.Text = OpenFileDialog.FileName
            SaveSettings("JTDXPath", txtJTDXPath.Text)
            WSJTCode.StrJTDXPath = txtJTDXPath.Text
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Only one WSJT-X message list (WSJTList) window is opened. While WSJTwin holds a reference, a later click shows
        ' the message instead.
        If WSJTwin Is Nothing Then

            WSJTwin = New WSJTList
            WSJTwin.Show()

        Else
            MsgBox("WSJT-X Message List load error", MsgBoxStyle.OkOnly, "WSJT-X Message List load error")
        End If

    End Sub



    ''' <summary>
    ''' The binding runs first so the two station text boxes hold the first record's values before
    ''' they are copied to the main form's labels.
    ''' </summary>
    Private Sub MyInformationLoadSettings()
        '   Purpose:    Load the station information settings
        '   Calls:      GetSettings()
        '               UpdateDataBiding

        UpdateDataBiding()
        Timer1.Start()
        NewLogSQLite.LblRtx1.Text = TxtSTAZIONERTX1.Text
        NewLogSQLite.LblRTX2.Text = TxtSTAZIONERTX2.Text
        ' The color is stored as an ARGB integer in text form, and the default is the
        ' ActiveCaption color. For example, "-16777216" goes through Val and CInt and becomes
        ' opaque black.
        Me.BackColor = Color.FromArgb(CInt(Val(GetSettings("MainColor", CStr(SystemColors.ActiveCaption.ToArgb)))))

        ' Set Labels to user language
        If My.Settings.Lingua = "Italiano" Then
            NOMEOPLabel.Text = "NOME-OP"
            INDIRIZZOLabel.Text = "INDIRIZZO"
            Button1.Text = "Cambia Lingua"
            CittàLabel.Text = "CITTA'"
            PAESELabel.Text = "PAESE"
            CALSSE_LICENZALabel.Text = "CLASSE LICENZA"
            STAZIONE_RTXLabel.Text = "STAZIONE RTX1"
            Label50.Text = "STAZIONE RTX2"
            STAZIONE_ARRLLabel.Text = "STAZIONE ARRL"
            LOCATORELabel.Text = "LOCATORE"

        ElseIf My.Settings.Lingua = "inglese" Then
            NOMEOPLabel.Text = "NAME  OPERATOR"
            INDIRIZZOLabel.Text = "ADDRESS  :"
            Button1.Text = "Change language "
            CittàLabel.Text = "CITY"
            PAESELabel.Text = "COUNTRY"
            CALSSE_LICENZALabel.Text = "LICENSE CLASS"
            STAZIONE_RTXLabel.Text = "STATION RTX1"
            Label50.Text = "STATION RTX2"
            STAZIONE_ARRLLabel.Text = "ARRL STATION"
            LOCATORELabel.Text = "LOCATOR"
        ElseIf My.Settings.Lingua = "GERMAN" Then
            NOMEOPLabel.Text = "NAME BEDIENER"
            INDIRIZZOLabel.Text = "ADRESSE"
            Button1.Text = "Ändern Sie Sprache"
            CittàLabel.Text = "STADT"
            PAESELabel.Text = "LAND"
            CALSSE_LICENZALabel.Text = "KLASSE LIZENZ"
            STAZIONE_RTXLabel.Text = "Bahnhof RTX1"
            Label50.Text = "Bahnhof RTX2"
            STAZIONE_ARRLLabel.Text = "ARRL STATION"
            LOCATORELabel.Text = "Vermieter"
        ElseIf My.Settings.Lingua = "INDONESIA" Then
            NOMEOPLabel.Text = "NAMA OPERATOR"
            INDIRIZZOLabel.Text = "ALAMAT"
            Button1.Text = "Perubahan Bahasa"
            CittàLabel.Text = "KOTA"
            PAESELabel.Text = "NEGARA"
            CALSSE_LICENZALabel.Text = "KELAS LISENSI"
            STAZIONE_RTXLabel.Text = "STASIUN RTX1"
            Label50.Text = "STASIUN RTX2"
            STAZIONE_ARRLLabel.Text = "STASIUN ARRL"
            LOCATORELabel.Text = "LOKATOR"

        ElseIf My.Settings.Lingua = "Japan" Then
            NOMEOPLabel.Text = "名称 オペレーター"
            INDIRIZZOLabel.Text = "アドレス"
            Button1.Text = "変更 言語"
            CittàLabel.Text = "街"
            PAESELabel.Text = "国名"
            CALSSE_LICENZALabel.Text = "クラス ライセンス"
            STAZIONE_RTXLabel.Text = "ステーション RTX1"
            Label50.Text = "ステーション RTX2"
            STAZIONE_ARRLLabel.Text = "鉄道駅 アール"
            LOCATORELabel.Text = "賃貸人"

        ElseIf My.Settings.Lingua = "Espanol" Then
            NOMEOPLabel.Text = "NOMBRE Operador"
            INDIRIZZOLabel.Text = "DIRECCIÓN:"
            Button1.Text = "Cambiar Idioma"
            CittàLabel.Text = "CIUDAD"
            PAESELabel.Text = "PAÍS"
            CALSSE_LICENZALabel.Text = "CLASE LICENCIA"
            STAZIONE_RTXLabel.Text = "ESTACIÓN RTX1"
            Label50.Text = "ESTACIÓN RTX2"
            STAZIONE_ARRLLabel.Text = "ESTACIÓN ARRL"
            LOCATORELabel.Text = "LOCALIZADOR"

        End If
    End Sub

    ''' <summary>
    ''' When a command is passed, it replaces the shared command field for good, and a later call
    ''' without an argument rewrites that object's CommandText. Each call builds a new DataSet and a
    ''' new BindingSource, so earlier bindings must be cleared first. Adding a second binding to the
    ''' same Text property throws, and the Catch would report that as a binding error.
    ''' </summary>
    Private Sub UpdateDataBiding(Optional ByVal cmd As SQLiteCommand = Nothing)
        '   Purpose:    Bind the MYInformation table to the form controls
        '   Calls:      MessageBox.Show()
        '               DisplayPosition()

        Try
            'Create the Command
            If cmd Is Nothing Then
                command.CommandText = "SELECT * FROM MYInformation ORDER BY ID ASC"
            Else
                command = cmd
            End If

            Dim adapter As New SQLiteDataAdapter(command)

            'Create a data table
            Dim dataset As New DataSet

            'Populate the data
            adapter.Fill(dataset, "MYInformation")

            'Bind with data controls
            bindingSrc = New BindingSource
            bindingSrc.DataSource = dataset.Tables("MYInformation")

            ' Reset all data bindings
            Dim ctl As Control
            ' Every TextBox in the four group boxes is unbound and blanked, including any that are
            ' not rebound below. Those stay empty.
            For Each ctl In GroupBox11.Controls
                If TypeOf ctl Is TextBox Then
                    Dim tb As TextBox = CType(ctl, TextBox)
                    tb.DataBindings.Clear()
                    tb.Text = ""
                End If
            Next ctl
            For Each ctl In GroupBox12.Controls
                If TypeOf ctl Is TextBox Then
                    Dim tb As TextBox = CType(ctl, TextBox)
                    tb.DataBindings.Clear()
                    tb.Text = ""
                End If
            Next ctl
            For Each ctl In GroupBox13.Controls
                If TypeOf ctl Is TextBox Then
                    Dim tb As TextBox = CType(ctl, TextBox)
                    tb.DataBindings.Clear()
                    tb.Text = ""
                End If
            Next ctl
            For Each ctl In GroupBox14.Controls
                If TypeOf ctl Is TextBox Then
                    Dim tb As TextBox = CType(ctl, TextBox)
                    tb.DataBindings.Clear()
                    tb.Text = ""
                End If
            Next ctl

            'Bind data fields to controls
            IDTextBox.DataBindings.Add("Text", bindingSrc, "ID")
            TxtMYCALL.DataBindings.Add("Text", bindingSrc, "MYCALL")
            TxtMYOPNAME.DataBindings.Add("Text", bindingSrc, "MYOPNAME")
            TxtiNDRIZZO.DataBindings.Add("Text", bindingSrc, "iNDIRIZZO")
            TxtCITTA.DataBindings.Add("Text", bindingSrc, "CITTA")
            TxtPAESE.DataBindings.Add("Text", bindingSrc, "PAESE")
            TxtEMAIL.DataBindings.Add("Text", bindingSrc, "EMAIL")
            TxtCLASSELICENZA.DataBindings.Add("Text", bindingSrc, "CLASSELICENZA")
            TxtSTAZIONERTX1.DataBindings.Add("Text", bindingSrc, "STAZIONERTX1")
            TxtSTAZIONERTX2.DataBindings.Add("Text", bindingSrc, "STAZIONERTX2")
            TxtANTENNA.DataBindings.Add("Text", bindingSrc, "ANTENNA")
            TxtSTAZIONEARRL.DataBindings.Add("Text", bindingSrc, "STAZIONEARRL")
            TxtCLUB.DataBindings.Add("Text", bindingSrc, "CLUB")
            TxtMYLOCATORE.DataBindings.Add("Text", bindingSrc, "MYLOCATORE")
            TxtLATITUDINE.DataBindings.Add("Text", bindingSrc, "LATITUDINE")
            TxtLONGITUDINE.DataBindings.Add("Text", bindingSrc, "LONGITUDINE")
            TxtUser.DataBindings.Add("Text", bindingSrc, "User")
            TxtPassword.DataBindings.Add("Text", bindingSrc, "Password")
            TxtUserLotw.DataBindings.Add("Text", bindingSrc, "UserLotw")
            TxtPassword_Lotw.DataBindings.Add("Text", bindingSrc, "Password_Lotw")
            TxtAntenna2.DataBindings.Add("Text", bindingSrc, "Antenna2")
            TxtUserEqsl.DataBindings.Add("Text", bindingSrc, "UserEqsl")
            TxtPass_Eqsl.DataBindings.Add("Text", bindingSrc, "Pass_Eqsl")
            DataGridView1.Enabled = True
            DataGridView1.DataSource = bindingSrc
            ' Auto-sizing column 6 needs at least seven columns. With fewer, it throws and the
            ' Catch reports a binding error.
            DataGridView1.AutoResizeColumn(6)
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView1.Columns(0).Width = 60

            ' Display the active configuration
            Dim activeID As String = GetSettings("ActiveID", TxtMYCALL.Text & Chr(45) & IDTextBox.Text)
            Dim Ids() As String = Split(activeID, Chr(45))

            ' A mismatch clears chkActiveID.
            If Ids(0) = TxtMYCALL.Text And Ids(1) = IDTextBox.Text Then
                chkActiveID.Checked = True
            Else
                chkActiveID.Checked = False
            End If

            ' Right after binding the position is 0, so a table of five rows shows "Position:
            ' 1/5".
            DisplayPosition()

        Catch ex As Exception
            MessageBox.Show("Data Binding Error: " & ex.Message.ToString)
        End Try

    End Sub

    Private Sub DisplayPosition()
        ' Position is zero-based, so 1 is added. With no rows, Position is -1 and the label reads
        ' "Position: 0/0".
        PositionLabel2.Text = "Position: " & bindingSrc.Position + 1 & "/" & bindingSrc.Count

    End Sub

    Private Sub ButtonEXITMyInformation_Click(sender As Object, e As EventArgs) Handles ButtonEXITMyInformation.Click
        Try
            Dim Addresult As DialogResult = MessageBox.Show("Confirm If you want to Exit", " Data Entry", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Addresult = DialogResult.Yes Then
                ' Application.Exit ends the whole program, not just this form.
                Application.Exit()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Data Entry Form", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End Try
    End Sub

    Private Sub btnRefreshMyInformation_Click(sender As Object, e As EventArgs) Handles btnRefreshMyInformation.Click
        '   Purpose:    Refresh the data grid with the MYInformation records.
        '   Calls:      UpdateDataBiding

        If AddNewButtonMyInformation.Text = "Cancel" Then
        End If

        ' Rebinding also restores the text boxes that Add New blanked. The Add New button caption
        ' is not reset here.
        UpdateDataBiding()

    End Sub

    ''' <summary>
    ''' The button toggles between two states. The first click blanks the fields for entry, and the
    ''' second click ("Cancel") rebinds through UpdateDataBiding.
    ''' </summary>
    Private Sub AddNewButtonMyInformation_Click(sender As Object, e As EventArgs) Handles AddNewButtonMyInformation.Click
        '   Purpose:    Blank the SCREEN so that a new record can be added.
        '   Calls:      UpdateDataBiding()

        Dim btn As Button
        Dim tb As TextBox

        btn = AddNewButtonMyInformation
        If btn.Text = "Add New" Then
            btn.Text = "Cancel"
            DataGridView1.ClearSelection()
            ' The grid is disabled so that selecting a row cannot move the BindingSource while the
            ' fields are unbound.
            DataGridView1.Enabled = False
        Else
            btn.Text = "Add New"
            UpdateDataBiding()
            Exit Sub
        End If

        btn = Nothing

        ' Reset all data bindings
        Dim ctl As Control
        ' Concat joins the four group boxes into one sequence, covering the same controls that
        ' UpdateDataBiding clears. Clearing the bindings first keeps the blanking from writing
        ' empty values into the current record.
        For Each ctl In GroupBox11.Controls.Cast(Of Control).Concat(GroupBox12.Controls.Cast(Of Control)).Concat(GroupBox13.Controls.Cast(Of Control)).Concat(GroupBox14.Controls.Cast(Of Control))
            If TypeOf ctl Is TextBox Then
                tb = CType(ctl, TextBox)
                tb.DataBindings.Clear()
                tb.Text = ""
                ' Focus moves only to a text box with this exact name, and only if it can take
                ' focus. Otherwise focus stays where it was.
                If tb.Name.Equals("txtOPCALL") Then
                    If tb.CanFocus Then
                        tb.Focus()
                    End If
                End If
            End If
        Next ctl

    End Sub

End Class
