Imports System.Windows.Forms
Imports System.Data.SQLite
Imports System.Drawing
Imports DraveNix

' Log window (LoggerOSH), configuration window (ConfigurationsOSH), map (MapLogJALNEREL) and the
' DXCC windows (issue 8). Each test points the program's database and Settings.ini at a fresh
' temporary folder, then drives the forms through their own handlers.
<Collection("WinForms")>
Public Class LoggerConfigTests
    Implements IDisposable

    Private ReadOnly Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "dnx8-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(Dir)
        DbModule.conString = "Data Source=" & IO.Path.Combine(Dir, "newlog.db") & ";Version=3;"
        DbModule.MiscconString = "Data Source=" & IO.Path.Combine(Dir, "newlogSpots.db") & ";Version=3;"
        DbModule.connection = New SQLiteConnection(DbModule.conString)
        DbModule.command = New SQLiteCommand("", DbModule.connection)
        DbModule.Miscconnection = New SQLiteConnection(DbModule.MiscconString)
        DbModule.Misccommand = New SQLiteCommand("", DbModule.Miscconnection)
        Module1.iniFileName = IO.Path.Combine(Dir, "Settings.ini")
        CW.ModuleCW.inifilename = Module1.iniFileName
        Sql(DbModule.conString, IO.File.ReadAllText("/tmp/dnx8-schema.sql"))
        Sql(DbModule.MiscconString, IO.File.ReadAllText("/tmp/dnx8-schema.sql"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
    End Sub

    Private Shared Function Sql(con As String, text As String) As Object
        Using c As New SQLiteConnection(con)
            c.Open()
            Using cmd As New SQLiteCommand(text, c)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Sub AddQso(callsign As String, name As String, mode As String, band As String, dat As String, Optional dxcc As String = "291")
        Sql(DbModule.conString, $"INSERT INTO TBLNewLog(OPCALL, OPNAME, MODE, BAND, FreqID, QSO_DATE, TimeON, DXCC, RSTSENT, RSTRCVD) VALUES ('{callsign}','{name}','{mode}','{band}','14.074000','{dat}','1200','{dxcc}','59','59')")
    End Sub

    ''' <summary>
    ''' Answers the modal windows a handler opens (message boxes, file dialogs): each is closed with
    ''' the next result in the queue, and its caption and text are kept in Seen.
    ''' </summary>
    Private Class Answerer
        Implements IDisposable
        Private ReadOnly T As New Timer With {.Interval = 30}
        Private ReadOnly Results As Queue(Of DialogResult)
        Public ReadOnly Seen As New List(Of String)
        ''' <summary>Runs on each dialog before it is answered (e.g. to pick a colour).</summary>
        Public OnDialog As Action
        Sub New(ParamArray r() As DialogResult)
            Results = New Queue(Of DialogResult)(r)
            AddHandler T.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.Visible Then
                                           Dim msg = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                           Seen.Add(f.Text & ": " & If(msg IsNot Nothing, CStr(msg.GetValue(f)), ""))
                                           OnDialog?.Invoke()
                                           Dim res = If(Results.Count > 0, Results.Dequeue(), DialogResult.OK)
                                           Dim ok = If(res = DialogResult.OK, FindButton(f, "Save", "Open"), Nothing)
                                           If ok IsNot Nothing Then ok.PerformClick() Else f.DialogResult = res
                                       End If
                                   Next
                               End Sub
            T.Start()
        End Sub
        ' A file dialog is accepted with its own Save/Open button, which takes the preset FileName.
        Private Shared Function FindButton(c As Control, ParamArray names() As String) As Button
            For Each x As Control In c.Controls
                If TypeOf x Is Button AndAlso names.Contains(x.Text.Replace("&", "")) Then Return DirectCast(x, Button)
                Dim b = FindButton(x, names)
                If b IsNot Nothing Then Return b
            Next
            Return Nothing
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
            T.Stop()
        End Sub
    End Class

    Private Shared Function Rows(f As LoggerOSH) As Integer
        Return f.DataGridView2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    <Fact>
    Public Sub Logger_ListsSearchesAddsAndDeletes()
        AddQso("K1ABC", "John", "CW", "20M", "20240105")
        AddQso("DL1AA", "Hans", "SSB", "40M", "20240102")
        Dim f As New LoggerOSH
        f.Show()
        Assert.Equal(2, Rows(f))
        Assert.Equal("DL1AA", f.DataGridView2.Rows(0).Cells("OPCALL").Value)   ' ordered by QSO_DATE

        f.txtKeyword.Text = "hans"
        Assert.Equal(1, Rows(f))
        f.txtKeyword.Text = ""
        Assert.Equal(2, Rows(f))

        f.mnuOpenEditor.PerformClick()
        Assert.True(f.GroupBox1.Visible)
        f.AddNewButton.PerformClick()
        Assert.Equal("Cancel", f.AddNewButton.Text)
        f.btnDelete.PerformClick()                       ' refused while a new record is open
        f.TxtOPCALL.Text = "JA1XYZ"
        f.TxtMODE.Text = "FT8"
        f.TxtQSO_DATE.Text = "20240301"
        Using New Answerer(DialogResult.Yes, DialogResult.OK)
            f.btnSave.PerformClick()
        End Using
        Assert.Equal(3L, Sql(DbModule.conString, "SELECT COUNT(*) FROM TBLNewLog"))
        Assert.Equal(3, Rows(f))

        f.txtKeyword.Text = "K1ABC"                      ' edit: the shown record is updated by ID
        f.TxtOPNAME.Text = "Johnny"
        Using New Answerer(DialogResult.Yes, DialogResult.OK)
            f.btnSave.PerformClick()
        End Using
        Assert.Equal("Johnny", Sql(DbModule.conString, "SELECT OPNAME FROM TBLNewLog WHERE OPCALL='K1ABC'"))

        f.txtKeyword.Text = "JA1"
        Using a As New Answerer(DialogResult.Yes, DialogResult.OK)
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal(0L, Sql(DbModule.conString, "SELECT COUNT(*) FROM TBLNewLog WHERE OPCALL='JA1XYZ'"))
    End Sub

    <Fact>
    Public Sub Logger_AdifExportThenImportGivesTheSameQso()
        Dim cols = "OPCALL, OPNAME, CQZONE, ITUZONE, RSTSENT, RSTRCVD, MODE, FreqID, BAND, GridSquare, MyGridSquare, MyCalsign, TimeON, TimeOFF, QSO_DATE, " &
                   "STATE, QTH, ADDRESS, DXCC, CNTY, COMMENT, CONT, NOTES, OPERATOR, PROPMODE, MY_NAME, MY_COUNTY, SRX_STRING, STX_STRING, " &
                   "QSLCSent, QSLCRcvd, LOTWSent, LOTWRcvd, LOTWSentDate, eQSLSent, eQSLRcvd, QRZSent, QRZRcvd, QRZRcvdDate, ClublogSent, ClublogSentDate, HRDLogSent"
        Sql(DbModule.conString, $"INSERT INTO TBLNewLog({cols}) VALUES ('DL1AA','Hans','14','28','599','579','USB','14.250000','20M','JO62','JN45','IU4ABC','1200','1210','20240102'," &
            "'BE','Berlin','Hauptstr 1','230','Mitte','nice','EU','note','IU4ABC','ES','Mario','Bologna','001','002'," &
            "'Y','N','Y','Y','20240103','N','Y','Y','N','20240110','Y','20240104','N')")
        Dim before = Sql(DbModule.conString, $"SELECT {cols.Replace(",", " || '|' ||")} FROM TBLNewLog")
        Dim path = IO.Path.Combine(Dir, "export.adi")
        Dim f As New LoggerOSH
        f.Show()
        f.SaveFileDialog1.FileName = path
        Using a As New Answerer(DialogResult.OK, DialogResult.No)
            f.mnuExportAllQsos.PerformClick()
        End Using
        Dim adif = IO.File.ReadAllText(path)
        Assert.Contains("<NAME:4>Hans", adif)
        Assert.Contains("<MY_GRIDSQUARE:4>JN45", adif)
        Assert.Contains("<MY_CNTY:7>Bologna", adif)

        Sql(DbModule.conString, "DELETE FROM TBLNewLog")
        f.OpenFileDialog1.FileName = path
        Using New Answerer(DialogResult.OK, DialogResult.Yes, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.OK)
            f.mnuImportADIFFile.PerformClick()
        End Using
        Assert.Equal(before, Sql(DbModule.conString, $"SELECT {cols.Replace(",", " || '|' ||")} FROM TBLNewLog"))
        Assert.Equal("Y", Sql(DbModule.conString, "SELECT LOTWSend FROM TBLNewLog"))    ' marked for LoTW
        Assert.Equal("N", Sql(DbModule.conString, "SELECT eQSLSend FROM TBLNewLog"))

        ' The same file again: every QSO is a duplicate (call, mode, date, time on) and is skipped.
        Using New Answerer(DialogResult.OK, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.OK)
            f.mnuImportADIFFile.PerformClick()
        End Using
        Assert.Equal(1L, Sql(DbModule.conString, "SELECT COUNT(*) FROM TBLNewLog"))
        Assert.Equal(1, f.DuplicateQsos)
    End Sub


    Private Shared Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Config_ColoursAreSavedAndApplied()
        Dim log = DraveNix.My.MyProject.Forms.LoggerOSH     ' the window the main menu opens
        log.Show()
        Dim c As New ConfigurationsOSH
        c.Show()
        Using a As New Answerer(DialogResult.OK, DialogResult.OK)
            a.OnDialog = Sub() c.ColorDialog.Color = Color.FromArgb(255, 10, 20, 30)
            ClickOn(c.MainColor)
            ClickOn(c.ColorStatus0)
        End Using
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, log.BackColor.ToArgb)            ' applied at once
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, Module1.NewCountryColor.ToArgb)
        Dim log2 As New LoggerOSH                                                           ' and kept
        log2.Show()
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb, log2.BackColor.ToArgb)
        Assert.Equal(CStr(Color.FromArgb(255, 10, 20, 30).ToArgb), GetSettings("NewCountryColor", ""))
    End Sub

    <Fact>
    Public Sub Config_MyInformationIsSavedAndBecomesTheStation()
        Dim c As New ConfigurationsOSH
        c.Show()
        c.AddNewButtonMyInformation.PerformClick()
        c.TxtMYCALL.Text = "IU4ABC"
        c.TxtMYOPNAME.Text = "Mario"
        c.TxtMYLOCATORE.Text = "JN54AM"                   ' fills latitude and longitude
        Assert.StartsWith("44.5", c.TxtLATITUDINE.Text)
        Using New Answerer(DialogResult.Yes, DialogResult.OK)
            c.btnSaveMyInformation.PerformClick()
        End Using
        Assert.Equal("Mario", Sql(DbModule.conString, "SELECT MYOPNAME FROM MYInformation WHERE MYCALL='IU4ABC'"))
        c.chkActiveID.Checked = True
        Assert.Equal("IU4ABC-1", GetSettings("ActiveID", ""))
        DraveNix.My.MyProject.Forms.NewLogSQLite.LoadSettings()
        Assert.Equal("IU4ABC", Module1.MyCall)
        Assert.Equal("JN54AM", Module1.MyLocator)
    End Sub

    <Fact>
    Public Sub Config_BandPlanRowsAreStoredExportedAndReloaded()
        Dim c As New ConfigurationsOSH
        c.Show()
        DirectCast(c.TabPage3.Parent, TabControl).SelectedTab = c.TabPage3     ' Frequency Setup
        c.btnAddNew.PerformClick()
        c.txtBand.Text = "20M" : c.txtMode.Text = "CW" : c.txtLowFreq.Text = "14.000" : c.txtHighFreq.Text = "14.070"
        c.txtReport.Text = "599" : c.txtRadioMode.Text = "CW"
        Using New Answerer(DialogResult.OK)
            c.btnSave.PerformClick()
        End Using
        Assert.Equal(1L, Sql(DbModule.MiscconString, "SELECT COUNT(*) FROM BandModes WHERE Band='20M' AND HighFreq='14.070'"))
        Assert.Equal("20M", Module1.BandModes(0, 0))

        Dim path = IO.Path.Combine(Dir, "BandModes.ini")
        c.SaveFileDialog.FileName = path
        Using New Answerer(DialogResult.OK, DialogResult.OK)
            c.mnuExportBandList.PerformClick()
        End Using
        Sql(DbModule.MiscconString, "UPDATE BandModes SET Report='000'")
        c.OpenFileDialog.FileName = path
        Using New Answerer(DialogResult.OK, DialogResult.OK)
            c.mnuLoadFreqFromFile.PerformClick()
        End Using
        Assert.Equal("20M|CW|14.000|14.070|599|CW", Sql(DbModule.MiscconString, "SELECT group_concat(Band||'|'||Mode||'|'||LowFreq||'|'||HighFreq||'|'||Report||'|'||RadioMode) FROM BandModes"))
    End Sub

    <Fact>
    Public Sub Config_N1mmAndWsjtSettingsAreSavedAndUsed()
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Dim c As New ConfigurationsOSH
        c.Show()
        c.txtIPAddress.Text = "127.0.0.1"
        c.txtPort.Text = "12070"
        c.chkEnable.Checked = True
        ClickOn(c.chkEnable)
        Assert.Equal("12070", GetSettings("N1MMUDPPIpPort", ""))
        Assert.True(CBool(GetSettings("N1MMUDPPEnabled", "False")))

        c.txtWSJTMessageUDPPort.Text = "2240"
        Assert.Equal("2240", GetSettings("WSJTJTDXUDPPort", ""))
        c.txtExternalLoggingTCPPort.Text = CStr(port)
        c.ChkEnableJTDXExternalLogging.Checked = True          ' JTDX logging listens on the saved port
        Assert.True(CBool(GetSettings("EnableJTDXExternaLogging", "False")))
        Using client As New Net.Sockets.TcpClient
            client.Connect("127.0.0.1", port)
        End Using
        c.ChkEnableJTDXExternalLogging.Checked = False
        Assert.Null(DraveNix.My.MyProject.Forms.WSJTCode.JTDXExternalLoggingTcpListener)
        Assert.False(CBool(GetSettings("EnableJTDXExternaLogging", "True")))
    End Sub

    <Fact>
    Public Sub Config_SoundChannelAndLevelMarkersComeBackAsSaved()
        SaveSettings("WaterfallwSoundCH", "1")
        Dim c As New ConfigurationsOSH
        c.Show()
        Assert.True(c.rbIC2.Checked)
        ClickOn(c.rbIC3)
        Assert.Equal("2", GetSettings("WaterfallwSoundCH", ""))

        DirectCast(c.TabPage1.Parent, TabControl).SelectedTab = c.TabPage1   ' CW-Waterfall
        c.pictlevel.Refresh()                                              ' paint reads the markers
        Dim raise = Sub(name As String, x As Integer) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c.pictlevel, {New MouseEventArgs(MouseButtons.Left, 1, x, 10, 0)})
        raise("OnMouseDown", 60)                                         ' grab the second marker
        raise("OnMouseMove", 100)
        raise("OnMouseUp", 100)
        Assert.Equal("A 10A 100A 134A 192A 220A 240", GetSettings("WaterfallWaterLevelSettings", ""))
    End Sub

End Class
