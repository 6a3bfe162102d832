' Saves contest contacts typed into this form as rows of TBLcontest, deletes one row or all of
' them, and shows the running score in the title bar. Saving fills the exchange, prefix and point
' fields from CClass and ct, then asks the table for the next ID. It then sets the shared sql text
' before AddCmdParameters copies it into the shared command. dbCommand is set only while an insert
' or delete runs and is cleared in each Finally. Two timers keep the time, band, frequency and
' serial fields current, and window geometry goes through GetSettings/SaveSettings.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System.Data.SQLite

Partial Public Class ContestmodeRTTY
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Binds every placeholder of the insert to trimmed form text and form fields. It must run
    ''' after sql is set, since it copies sql into CommandText.
    ''' </summary>
    Private Sub AddCmdParameters()
        command.Parameters.Clear()

        ' Emptied first: the same text would keep a statement that failed last time, and every
        ' later save would fail with it.
        command.CommandText = ""
        command.CommandText = sql
        Dim qsoDate As String
        qsoDate = txtQsoDate.Text.Trim
        ' Hyphens are stripped so the date is stored as digits only, e.g. "12-34" becomes "1234".
        qsoDate = Replace(qsoDate, "-", "")

        ' PadRight only fills to two characters: "5" becomes "50", empty becomes "00", and longer
        ' text is kept as it is.
        Dim TimeOn As String = TxtTimeON.Text.PadRight(2, "0")
        Dim TimeOFF As String = TxtTimeOFF.Text.Trim.PadRight(2, "0")


        command.Parameters.AddWithValue("@ID", textID.Text.Trim)
        command.Parameters.AddWithValue("@OPCALL", txtOPCALL.Text.Trim)
        command.Parameters.AddWithValue("@RSTSENT", TXTRSTSENT.Text.Trim)
        command.Parameters.AddWithValue("@RSTRCVD", TXTRSTRCVD.Text.Trim)
        command.Parameters.AddWithValue("@N_Sent", TXTnSent.Text.Trim)
        command.Parameters.AddWithValue("@N_Rcved", TXTnRcved.Text.Trim)
        command.Parameters.AddWithValue("@CQZONE", TXTCQZONE.Text.Trim)
        command.Parameters.AddWithValue("@MODE", TXTMODE.Text.Trim)
        command.Parameters.AddWithValue("@BAND", TXTBAND.Text.Trim)
        command.Parameters.AddWithValue("@FreqID", TXTFreqID.Text.Trim)
        command.Parameters.AddWithValue("@TimeOFF", TimeOFF)
        command.Parameters.AddWithValue("@TimeON", TimeOn)
        ' The spaces are removed in the text box itself, so the form shows the same value that is
        ' stored.
        TxtStateProv.Text = Replace(TxtStateProv.Text, " ", "")
        command.Parameters.AddWithValue("@State_Prov", TxtStateProv.Text.Trim)
        command.Parameters.AddWithValue("@QsoDate", qsoDate)
        command.Parameters.AddWithValue("@SentExchange", Trim(WrkingSentExchange))
        command.Parameters.AddWithValue("@RcvdExchange", Trim(RcvdExchange))
        command.Parameters.AddWithValue("@ContestName", ContestName)
        command.Parameters.AddWithValue("@CountryPrefix", CountryPrefix)
        command.Parameters.AddWithValue("@WPXPrefix", WPXPrefix)
        command.Parameters.AddWithValue("@Points", Points)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Only the Closed state triggers Open; other states are used as they are.
        If Connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        Try

            ' A received exchange already captured is kept; CClass supplies one only when it is
            ' empty. The sent exchange is recomputed on every save.
            If RcvdExchange = "" And CClass IsNot Nothing Then
                RcvdExchange = CClass.RcvdExch(ct)
            End If

            If CClass IsNot Nothing Then WrkingSentExchange = CClass.SentExch(ct)

            CountryPrefix = ct.CountryPrefix

            If CClass IsNot Nothing Then Points = CClass.Points(ct)
            WPXPrefix = ct.WPXPrefix
            ' Cleared so the ID query runs without the previous statement's parameters.
            command.Parameters.Clear()
            ' COALESCE turns an empty table's NULL maximum into 0, so the first row gets ID 1; a
            ' highest ID of 42 gives 43. This replaces whatever ID the timer wrote.
            command.CommandText = "SELECT COALESCE(MAX(ID), 0) + 1 FROM TBLcontest"
            textID.Text = CStr(command.ExecuteScalar())
            dbCommand = "INSERT"

            sql = "INSERT INTO TBLcontest(ID, OPCALL,  RSTSENT, RSTRCVD, N_Sent, N_Rcved, CQZONE, MODE,  BAND, FreqID, TimeOFF, TimeON, State_Prov, QsoDate, SentExchange, RcvdExchange, ContestName, CountryPrefix, WPXPrefix, Points) VALUES (@ID, @OPCALL, @RSTSENT, @RSTRCVD, @N_Sent, @N_Rcved, @CQZONE, @MODE, @BAND, @FreqID, @TimeOFF, @TimeON, @State_Prov, @QsoDate, @SentExchange, @RcvdExchange, @ContestName, @CountryPrefix, @WPXPrefix, @Points)"

            AddCmdParameters()

            ' ExecuteNonQuery returns the affected row count, and only -1 raises the message.
            Dim index As Integer = command.ExecuteNonQuery()
            If index = -1 Then
                MessageBox.Show("Data was not saved!", " Fail to save data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' Cleared so the next save recomputes the sent exchange from CClass.
            WrkingSentExchange = ""

            ' Clears the dupe marking, rebinds the grid to show the new row, and lets CClass
            ' recount multipliers.
            DupeStatus = False
            txtOPCALL.ForeColor = Color.Black
            lblDupe.Visible = False
            UpdateDataBiding(Nothing)
            If CClass IsNot Nothing Then CClass.CalculatePoints_Multipliers()

            txtOPCALL.Focus()

        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message.ToString, "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs whether the insert succeeded or threw.
            dbCommand = ""
        End Try

    End Sub

    ''' <summary>
    ''' Returns with no change when CClass is Nothing. The title takes the form "name
    ''' points/m1[/m2[/m3]] = score". With two multipliers, 120 points, totals 10 and 5 and a score
    ''' of 1800, it reads "name  120/10/5 = 1800".
    ''' </summary>
    Public Sub CalculateTotals()

        Dim NumMults As Short
        Dim TtlPts As Long = 0
        Dim Mult1Tot As Long = 0
        Dim Mult2Tot As Long = 0
        Dim Mult3Tot As Long = 0

        Dim Score As Long = 0

        If CClass Is Nothing Then Exit Sub

        ' The multiplier count only chooses the title format. Totals are recomputed before they
        ' are read.
        NumMults = CClass.NumberofMultipliers()

        CClass.CalculatePoints_Multipliers()

        TtlPts = CClass.TotalPoints
        Score = CClass.TotalScore

        ' Any other count leaves the title unchanged, but the totals are still saved below.
        Select Case NumMults

            Case 1
                Mult1Tot = CClass.TotalMult1
                Me.Text = ContestName & "  " & TtlPts & "/" & Mult1Tot & " = " & Score
            Case 2
                Mult1Tot = CClass.TotalMult1
                Mult2Tot = CClass.TotalMult2

                Me.Text = ContestName & "  " & TtlPts & "/" & Mult1Tot & "/" & Mult2Tot & " = " & Score
            Case 3
                Mult1Tot = CClass.TotalMult1
                Mult2Tot = CClass.TotalMult2
                Mult3Tot = CClass.TotalMult3

                Me.Text = ContestName & "  " & TtlPts & "/" & Mult1Tot & "/" & Mult2Tot & "/" & Mult3Tot & " = " & Score
        End Select

        ' Multiplier totals that are not used by the contest are saved as 0.
        SaveSettings("ContestTotalPoints", TtlPts)
        SaveSettings("ContestTotalScore", Score)
        SaveSettings("ContestMult1Total", Mult1Tot)
        SaveSettings("ContestMult2Total", Mult2Tot)
        SaveSettings("ContestMult3Total", Mult3Tot)

    End Sub


    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim dateTime3 As Date = Now


        Dim uTCDateTime As DateTime = DateTime.UtcNow
        Dim localZone As TimeZone = TimeZone.CurrentTimeZone

        ' Six UTC digits with no separators, e.g. 14:05:09 becomes "140509".
        TxtTimeOFF.Text = uTCDateTime.ToString("HHmmss")

    End Sub

    ''' <summary>
    ''' ClosingListener is set before Stop. The field is then set to Nothing, so a second call does
    ''' nothing.
    ''' </summary>
    Public Sub CloseExternalLoggingTCPConnection()

        If ExternalLoggingTcpListener IsNot Nothing Then
            ClosingListener = True
            ExternalLoggingTcpListener.Stop()
            ExternalLoggingTcpListener = Nothing

            Try

            Catch ex As Threading.ThreadAbortException
                Debug.Print(ex.Message)
            End Try


        End If


    End Sub

    ''' <summary>
    ''' Only Yes deletes. No and Cancel still rebind the grid and reset the title to the bare
    ''' contest name.
    ''' </summary>
    Private Sub DeleteALLRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteALLRecordToolStripMenuItem.Click
        Try


            If MsgBox("Do you want to delete everything", MsgBoxStyle.YesNoCancel, "Delete??") = MsgBoxResult.Yes Then

                If Connection.State = ConnectionState.Closed Then
                    connection.Open()
                End If

                command.CommandText = "delete FROM TBLcontest "
                Dim index As Integer = command.ExecuteNonQuery()
            End If

            UpdateDataBiding(Nothing)
            Me.Text = ContestName

        Catch ex As Exception
            MessageBox.Show("Data Binding Error: " + ex.Message.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Copies values both ways with NewLogSQLite. Mode, band, frequency and reports come into this
    ''' form, while the call and CQ zone go out.
    ''' </summary>
    Private Sub TimerContQSO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerContQSO.Tick
        TXTMODE.Text = ContestMode
        TXTBAND.Text = NewLogSQLite.TXTBAND.Text
        TXTFreqID.Text = NewLogSQLite.TXTFreqID.Text
        NewLogSQLite.txtOPCALL.Text = txtOPCALL.Text
        TXTRSTSENT.Text = NewLogSQLite.TXTRSTSENT.Text
        TXTRSTRCVD.Text = NewLogSQLite.TXTRSTRCVD.Text
        NewLogSQLite.TXTCQZONE.Text = TXTCQZONE.Text
        ' The serial number follows the bound row count, the ID the highest ID, so a Delete leaves
        ' the next ID free. With 42 rows shown, IDs 1 to 42, both become 43.
        textID.Text = Val(DirectCast(bindingSrc.DataSource, DataTable).Compute("MAX(ID)", "").ToString) + 1
        TXTnSent.Text = bindingSrc.Count + 1
        Label3.Text = Format(GMTNow, "yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' The backing field m_ContestSetup2 is checked so that closing does not create the setup form
    ''' through its My.Forms accessor.
    ''' </summary>
    Private Sub ContestmodeRTTY_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If My.Forms.m_ContestSetup2 IsNot Nothing Then My.Forms.ContestSetup2.Close()
        IsLoaded = False

    End Sub

    Private Sub EXITToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXITToolStripMenuItem.Click
        ' Position is saved before Close while the form is still visible, because
        ' SaveWindowPosition skips hidden forms.
        SaveWindowPosition()
        Me.Close()

    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        UpdateDataBiding(Nothing)
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click

        Dim LogIndex As Long = 0

        Dim theCall As String = ""

        ' Both a typed ID and a selected grid row are required before anything is deleted.
        If textID.Text.Trim = "" Or String.IsNullOrEmpty(textID.Text.Trim) Or DataGridContest.CurrentRow Is Nothing Then
            MsgBox("Please select an item from the list.", MsgBoxStyle.Information, "Delete Data.")

            Exit Sub
        End If

        If Connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        Dim n As Long = 0
        n = DataGridContest.CurrentRow.Index

        ' The ID and call come from the first two grid cells of the current row. The text box ID
        ' appears only in the prompt.
        LogIndex = CLng(DataGridContest.Rows(n).Cells(0).Value)
        theCall = DataGridContest.Rows(n).Cells(1).Value.ToString


        Try

            ' Button2 makes No the default, so pressing Enter does not delete.
            If MessageBox.Show("ID: " + textID.Text.Trim + "-- Do you want to delete the selected record?", "(DELETE .", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then

                Exit Sub
            End If

            dbCommand = "DELETE"
            ' Matching on both call and ID deletes a row only if its call still equals the grid
            ' value.
            sql = "DELETE FROM TBLcontest WHERE OPCall = @OpCall AND ID = @ID"
            command.Parameters.Clear()

            command.CommandText = sql
            command.Parameters.AddWithValue("@OpCall", theCall)
            command.Parameters.AddWithValue("@ID", LogIndex)

            Dim i As Integer = command.ExecuteNonQuery()

            ' The grid refreshes and scores are recounted only when exactly one row was removed. A
            ' count of 0 shows nothing.
            If i = 1 Then
                MessageBox.Show("Your SQL " + dbCommand + " QUERY has been executed successfully.", "Database (DELETE)", MessageBoxButtons.OK, MessageBoxIcon.Information)
                UpdateDataBiding(Nothing)
                If CClass IsNot Nothing Then CClass.CalculatePoints_Multipliers()

            End If

        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message.ToString, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            dbCommand = ""
        End Try

    End Sub

    ''' <summary>
    ''' The numbers are defaults used when no setting is stored. Val turns the stored text back into
    ''' a number.
    ''' </summary>
    Public Sub RestoreWindowPosition()

        Top = Val(GetSettings("ContestmodeRTTY Top", 195))
        Left = Val(GetSettings("ContestmodeRTTY Left", 105))
        Height = Val(GetSettings("ContestmodeRTTY Height", 342))
        Width = Val(GetSettings("ContestmodeRTTY Width", 552))

    End Sub

    ''' <summary>
    ''' Hidden or minimized windows are not saved. Top and Left are kept only when positive, so a
    ''' window pushed past the top or left edge keeps its previous stored value.
    ''' </summary>
    Public Sub SaveWindowPosition()

        If Not Visible Then Exit Sub

        If WindowState = FormWindowState.Minimized Then Exit Sub
        If Top > 0 Then
            SaveSettings("ContestmodeRTTY Top", Top)
        End If
        If Left > 0 Then
            SaveSettings("ContestmodeRTTY Left", Left)
        End If
        SaveSettings("ContestmodeRTTY Height", Height)
        SaveSettings("ContestmodeRTTY Width", Width)

    End Sub

    Private Sub btnSave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnSave.KeyDown
        btnSave.Focus()
        ' Enter changes the button caption to "13". Every key, Enter included, refocuses the
        ' button.
        Select Case e.KeyCode
            Case Keys.Enter
                btnSave.Text = "13"
                btnSave.Focus()
        End Select

    End Sub

End Class
