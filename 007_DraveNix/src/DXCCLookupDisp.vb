' Lists the logged contacts for one DXCC entity, band and mode chosen in DXCCLookup. Load takes
' its four values from row 0 of DXCCLookupPushVar and queries TBLNewLog through the shared
' command. It then binds the result, through the shared bindingSrc, to a grid with six fixed
' columns. The window's geometry is kept under keys separate from DXCCLookup's.
Imports System.ComponentModel
Imports System.Data.SQLite

Public Class DXCCLookupDisp
    Private Sub DXCCLookupDisp_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim sID As String
        Dim sBand As String
        Dim sMode As String

        ' The country name becomes the window title, while the id, band and mode only filter the
        ' query.
        Me.Text = DXCCLookupPushVar(0, 0)
        sID = DXCCLookupPushVar(0, 1)
        sBand = DXCCLookupPushVar(0, 2)
        sMode = DXCCLookupPushVar(0, 3)

        ' With automatic columns off, only the six columns added below appear, each filled from
        ' the table column named by its DataPropertyName.
        LookupDisplay.AutoGenerateColumns = False

        ' DXCC must match exactly, while band and mode match anywhere inside the stored text
        ' because LIKE has % on both sides, and all three are passed as parameters rather than
        ' spliced into the SQL.
        command.CommandText = "Select * FROM TBLNewLog where DXCC = @dxcc" _
                                & " And BAND LIKE '%' || @band || '%' And Mode LIKE '%' || @mode || '%'"
        ' The command is shared, so parameters left from an earlier query are removed before these
        ' are added.
        command.Parameters.Clear()
        command.Parameters.AddWithValue("@dxcc", sID)
        command.Parameters.AddWithValue("@band", sBand)
        command.Parameters.AddWithValue("@mode", sMode)

        Dim data As New SQLiteDataAdapter(command)

        Dim ds As New DataSet()
        ' Fill runs the query and stores every matching row in a DataSet table named TBLNewLog,
        ' which the binding source then wraps.
        data.Fill(ds, "TBLNewLog")

        bindingSrc = New BindingSource
        bindingSrc.DataSource = ds.Tables("TBLNewLog")


        Dim columnB As New DataGridViewColumn()
        LookupDisplay.Columns.Add("Qso_Date", "Qso_Date")
        LookupDisplay.Columns("Qso_Date").DataPropertyName = "QSO_DATE"

        LookupDisplay.Columns("Qso_Date").Width = 80

        Dim columnC As New DataGridViewColumn()
        LookupDisplay.Columns.Add("Time On", "Time On")
        LookupDisplay.Columns("Time On").DataPropertyName = "TimeON"

        LookupDisplay.Columns("Time On").Width = 80

        LookupDisplay.Columns.Add("Callsign", "Callsign")
        LookupDisplay.Columns("Callsign").DataPropertyName = "OPCALL"

        LookupDisplay.Columns("Callsign").Width = 80

        LookupDisplay.Columns.Add("Mode", "Mode")

        LookupDisplay.Columns("Mode").DataPropertyName = "MODE"

        LookupDisplay.Columns("Mode").Width = 80

        LookupDisplay.Columns.Add("Band", "Band")

        LookupDisplay.Columns("Band").DataPropertyName = "BAND"

        LookupDisplay.Columns("Band").Width = 40

        LookupDisplay.Columns.Add("Frequency", "Frequency")

        LookupDisplay.Columns("Frequency").DataPropertyName = "FreqID"

        LookupDisplay.Columns("Frequency").Width = 80
        ' Bound after the columns exist: Mono fills only the columns present when the source is set.
        LookupDisplay.DataSource = bindingSrc

        RestoreWindowPosition()
    End Sub
    ''' <summary>
    ''' Uses the same defaults as DXCCLookup but under DXCCLookupDisp keys, so each window remembers
    ''' its own place.
    ''' </summary>
    Public Sub RestoreWindowPosition()
        Dim sTopEntry As String
        Dim sLeftEntry As String
        Dim sHeightEntry As String
        Dim sWidthEntry As String

        sTopEntry = "DXCCLookupDispWNDTop"
        sLeftEntry = "DXCCLookupDispWNDLeft"
        sHeightEntry = "DXCCLookupDispWNDHeight"
        sWidthEntry = "DXCCLookupDispWNDWidth"

        Me.Top = Val(GetSettings(sTopEntry, 150))
        Me.Left = Val(GetSettings(sLeftEntry, 250))
        Me.Height = Val(GetSettings(sHeightEntry, 310))
        Me.Width = Val(GetSettings(sWidthEntry, 300))

    End Sub
    ''' <summary>
    ''' The window state is saved each time, but position and size are skipped while the window is
    ''' minimized.
    ''' </summary>
    Public Sub SaveWindowPosition()
        Dim sTopEntry As String
        Dim sLeftEntry As String
        Dim sHeightEntry As String
        Dim sWidthEntry As String
        Dim sWindowState As String

        sWindowState = "DXCCLookupDispWNDWindowState"
        SaveSettings(sWindowState, Me.WindowState)

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        sTopEntry = "DXCCLookupDispWNDTop"
        SaveSettings(sTopEntry, Me.Top)

        sLeftEntry = "DXCCLookupDispWNDLeft"
        SaveSettings(sLeftEntry, Me.Left)

        sHeightEntry = "DXCCLookupDispWNDHeight"
        SaveSettings(sHeightEntry, Me.Height)

        sWidthEntry = "DXCCLookupDispWNDWidth"
        SaveSettings(sWidthEntry, Me.Width)

    End Sub

    ''' <summary>
    ''' Runs on every close, including the close DXCCLookup issues before showing a fresh list.
    ''' </summary>
    Private Sub DXCCLookupDisp_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        SaveWindowPosition()
    End Sub
End Class
