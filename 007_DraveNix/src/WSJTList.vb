' A window that keeps a short rolling list of decoded messages, one row per callsign, and colours
' each call by whether it is already logged on the current mode and band. SetWSJTBandmap is the
' entry point for each decode: it drops any older row for the same call, asks GetMultCount (and
' through it IsDuplicate, a SQLite query on TBLNewLog) for -1 (dupe) or 0, applies the dupe and
' text filters, appends and colours the row, reports the result through WSJTCode.SendColorMessage
' and trims the list to MaxList. Menu handlers change MaxList, ShowDupes and FilterStr and persist
' the first two through SaveSettings, which the Load handler reads back. Clicking a row sends its
' hidden DataString column to WSJTCode and copies the call into NewLogSQLite.
Imports System.ComponentModel
Imports System.Data.SQLite

Public Class WSJTList

    ''' <summary>
    ''' Row limit, 10, 20 or 30, read in Load and changed from the menu; enforced after each decode
    ''' by removing the oldest row.
    ''' </summary>
    Dim MaxList As Integer
    Dim CallColor As Color
    Dim lstViewSort As Boolean = False
    ''' <summary>
    ''' Shown in the title by CheckforJTDX and passed to GetCallSignColor, whose body does not use
    ''' it.
    ''' </summary>
    Dim MyInterfaceNr As Short
    Dim GridSQR As String = ""
    ''' <summary>
    ''' Mode of the most recent decode, set by SetWSJTBandmap and used in the dupe lookup.
    ''' </summary>
    Dim ModeStr As String = ""
    ''' <summary>
    ''' Either empty (no filter) or an uppercase string with exactly one leading and one trailing
    ''' space. The message is padded the same way before Contains, so " DX " matches "CQ DX K1ABC"
    ''' but not "CQ DXX K1ABC". The comparison is case-sensitive.
    ''' </summary>
    Dim FilterStr As String = ""
    Dim bolJTDXFound As Boolean = False
    Dim MultiCountNum As Short
    ''' <summary>
    ''' Written into the Pts column of each new row when isWSJTContest is set.
    ''' </summary>
    Dim Points As Short = 0
    ''' <summary>
    ''' Adds the Pts column and raises the width cap from 379 to 415 in Load and Resize.
    ''' </summary>
    Dim isWSJTContest As Boolean = False
    Dim m_HoveredItem As ListViewItem
    ''' <summary>
    ''' Indexed per control, reading and writing the text that ToolTip1 shows for that control.
    ''' </summary>
    Public Property ToolTipText(c As Control) As String
        Get
            Return ToolTip1.GetToolTip(c)
        End Get
        Set(ByVal Value As String)
            ToolTip1.SetToolTip(c, Value)
        End Set
    End Property


    ''' <summary>
    ''' Declared without a type, so dict is an Object and calls on it bind late; the keys compare
    ''' case-insensitively.
    ''' </summary>
    Public dict = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    '----language support------------
    ' translation support
    Default Public Property Msg(ByVal keyy As String) As String
        Get
            Try
                ' Any failure, including a missing key, falls to the Catch, so a caller always
                ' gets a string back rather than an exception.
                Return dict(keyy).ToString
            Catch
                Return "Invalid key - " & keyy & " - is missing from translation dictionary. Please contact " &
                        "the development team."
            End Try
        End Get
        Set(ByVal value As String)
            ' Adds the key or overwrites its existing text.
            dict(keyy) = value
        End Set
    End Property

    ReadOnly Property GetMsgDict As Dictionary(Of String, String)
        Get
            Return dict
        End Get
    End Property

    '------------------------------------

    Public Sub Initialize()
        ' CheckforJTDX can later replace this title.
        Me.Text = "WSJT-X Decode List "
    End Sub

    ''' <summary>
    ''' Builds the columns, restores the menu state from settings, checks for other running
    ''' programs, then restores the window position last so that the saved width wins over the width
    ''' set here.
    ''' </summary>
    Private Sub WSJTList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Used only as Case labels for the Boolean ShowDupes setting.
        Const T = True, F = False

        ListView1.Clear()
        Dim clm As ColumnHeader

        clm = ListView1.Columns.Add("Time", 65)

        clm = ListView1.Columns.Add("Call", 75)
        clm = ListView1.Columns.Add("SNR", 45)

        clm = ListView1.Columns.Add("Freq", 45)

        clm = ListView1.Columns.Add("Msg", 130)

        ' Width 0 hides this column while keeping its text for ListView1_Click, which reads it as
        ' SubItems(5).
        clm = ListView1.Columns.Add("DataString", 0)
        If isWSJTContest Then
            clm = ListView1.Columns.Add("Pts", 30)
        End If

        ListView1.BorderStyle = BorderStyle.FixedSingle
        ListView1.View = View.Details

        ' The stored text is converted to Integer. A value other than 10, 20 or 30 leaves every
        ' menu item unchecked but is still used as the limit.
        MaxList = GetSettings("WSJTMaxList", "20")
        Select Case MaxList
            Case 10
                MaxLinestoList10.Checked = True
                MaxLinestoList20.Checked = False
                MaxLinestoList30.Checked = False
            Case 20
                MaxLinestoList10.Checked = False
                MaxLinestoList20.Checked = True
                MaxLinestoList30.Checked = False
            Case 30
                MaxLinestoList10.Checked = False
                MaxLinestoList20.Checked = False
                MaxLinestoList30.Checked = True
        End Select

        ' ShowDupes1 is the "show" menu item and ShowDupes2 the "hide" one, matching Tag 1 and 2
        ' in MnuShowDupes_MouseUp.
        ShowDupes = GetSettings("WSJTListShowDupes", True)
        Select Case ShowDupes
            Case F
                ShowDupes2.Checked = True
                ShowDupes1.Checked = False
            Case T
                ShowDupes1.Checked = True
                ShowDupes2.Checked = False

        End Select

        If isWSJTContest Then
            Me.Width = 415
        Else
            Me.Width = 379
        End If

        ' FindJTAlert may close the form; the rest of this handler still runs after it returns.
        FindJTAlert()

        CheckforJTDX()

        oldClientWidth = ListView1.ClientSize.Width
        RestoreWindowPosition()
        loaded = True
    End Sub

    Sub RestoreWindowPosition()
        ' Setting Width here raises Resize, which caps it: the default "700" ends up as 379, or
        ' 415 in contest mode.
        Me.Top = Val(GetSettings("WSJTListTop", "195"))
        Me.Left = Val(GetSettings("WSJTListLeft", "430"))
        Me.Width = Val(GetSettings("WSJTListWidth", "700"))
    End Sub

    ''' <summary>
    ''' Skips a hidden or minimized window, because a minimized window reports off-screen
    ''' coordinates. The Top and Left guards keep negative values out, so a window at exactly 0 is
    ''' not saved either.
    ''' </summary>
    Public Sub SaveWindowPosition()
        If Me.Visible = False Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If Me.Top > 0 Then SaveSettings("WSJTListTop", CStr(Me.Top))
        If Me.Left > 0 Then SaveSettings("WSJTListLeft", CStr(Me.Left))
        SaveSettings("WSJTListHeight", CStr(Me.Height))
        SaveSettings("WSJTListWidth", CStr(Me.Width))
    End Sub

    Sub FindJTAlert()
        ' A result of 0 means no window title contained the text.
        Dim AHandle As Long = FindWindowContaining("JTAlertX", False)
        If AHandle = 0 Then Exit Sub
        MsgBox("We have found that JTAlertX is running!" & vbCr &
                "JTAlert cannot be open at the same time as this application for proper operation to work. Please close JTAlertX then reopen this window for proper operation.", MsgBoxStyle.Critical, "JTAlertX Must be closed!")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unlike FindJTAlert, this keeps the window open and only records bolJTDXFound and changes the
    ''' title.
    ''' </summary>
    Sub CheckforJTDX()
        Dim processes() As Process = Process.GetProcesses

        Dim AHandle As Long = FindWindowContaining("JTDX - ForEW1", False)
        If AHandle = 0 Then
        Else
            MsgBox("We have found that you are using JTDX!" & vbCr &
                   "JTDX does not have the needed UDP messages to color callsigns within JTDX. This window will color calls within this window but WSJT is perferred for correct operation.", MsgBoxStyle.Critical, "JTDX Found!")
            bolJTDXFound = True
            Me.Text = "JTDX Decode List " & CStr(MyInterfaceNr)
        End If
    End Sub

    ''' <summary>
    ''' Called once per decode. BackgIndex 0 gives a light green row, 1 the system control colour,
    ''' and any other value keeps the default background.
    ''' </summary>
    Sub SetWSJTBandmap(ByVal Stime As String, ByVal BackgIndex As Short, ByVal Callsgn As String, ByVal Freq As String, ByVal WSJTMsg As String, ByVal DataString As String, ByVal Grid As String, ByVal ModeString As String, ByVal SNR As String)

        Dim I, J, Mult1 As Integer

        If DebugEnabled Then DebugLog("Start of ListProcessing", "")

        GridSQR = Grid
        ModeStr = ModeString
        ' Only the listed mode names are copied to the log form's mode field. Any other string
        ' leaves that field unchanged but is still used for the dupe lookup.
        Select Case ModeString
            Case "FT8"
                NewLogSQLite.TXTMODE.Text = "FT8"
            Case "FT4"
                NewLogSQLite.TXTMODE.Text = "FT4"
            Case "FST4"
                NewLogSQLite.TXTMODE.Text = "FST4"
            Case "FST4W"
                NewLogSQLite.TXTMODE.Text = "FST4W"
            Case "JT4"
                NewLogSQLite.TXTMODE.Text = "JT4"
            Case "JT9"
                NewLogSQLite.TXTMODE.Text = "JT9"
            Case "JT65"
                NewLogSQLite.TXTMODE.Text = "JT65"
            Case "Q65"
                NewLogSQLite.TXTMODE.Text = "Q65"
            Case "MSK144"
                NewLogSQLite.TXTMODE.Text = "MSK144"
            Case "WSPR"
                NewLogSQLite.TXTMODE.Text = "WSPR"
        End Select

        ' Walks backwards so that removing a row does not shift rows not yet visited. This keeps
        ' one row per call, with the latest decode at the bottom.
        For I = ListView1.Items.Count - 1 To 0 Step -1
            If ListView1.Items(I).SubItems(1).Text = Callsgn Then
                ListView1.Items(I).Remove()
            End If
        Next
        ' -1 means the call is already logged on this mode and band; 0 means it is not, and is
        ' also the result after any lookup error.
        Mult1 = GetMultCount(Callsgn, ModeStr)


        ' A row is skipped only when dupes are hidden and the call is a dupe; the text filter then
        ' applies. Skipped decodes still reach SendColorMessage and the trimming below.
        If ShowDupes = False And Mult1 = -1 Then
        Else
            If FilterStr = "" Or (" " & WSJTMsg & " ").Contains(FilterStr) = True Then

                ' Inserting at Count appends, so every following Count - 1 refers to the new row.
                ListView1.Items.Insert((ListView1.Items.Count), (Stime))

                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Callsgn)

                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(SNR)

                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(Freq)

                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(WSJTMsg)

                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(DataString)

                ' The colour depends only on Mult1; the call text and interface number passed here
                ' do not change it.
                CallColor = GetCallSignColor(ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(1).Text, MyInterfaceNr, ModeStr, Mult1)

                If isWSJTContest Then
                    ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Add(CStr(Points))
                End If
                Select Case BackgIndex
                    Case 0
                        ListView1.Items.Item(ListView1.Items.Count - 1).BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(1).BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(2).BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(3).BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(4).BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(5).BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                        If isWSJTContest Then ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(6).BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))

                    Case 1
                        ListView1.Items.Item(ListView1.Items.Count - 1).BackColor = SystemColors.Control
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(1).BackColor = SystemColors.Control
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(2).BackColor = SystemColors.Control
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(3).BackColor = SystemColors.Control
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(4).BackColor = SystemColors.Control
                        ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(5).BackColor = SystemColors.Control
                        If isWSJTContest Then ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(6).BackColor = SystemColors.Control

                End Select
                ' turn off item style for call sign
                ListView1.Items.Item(ListView1.Items.Count - 1).UseItemStyleForSubItems = False
                ' set fore color
                ListView1.Items.Item(ListView1.Items.Count - 1).ForeColor = Color.Black
                ' Per-column colours only show because UseItemStyleForSubItems was turned off
                ' above; only the Call column takes CallColor.
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(1).ForeColor = CallColor
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(2).ForeColor = Color.Black
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(3).ForeColor = Color.Black
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(4).ForeColor = Color.Black
                ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(5).ForeColor = Color.Black
                If isWSJTContest Then ListView1.Items.Item(ListView1.Items.Count - 1).SubItems.Item(6).ForeColor = Color.Black
            End If
        End If
        ' Sent for every decode, whether or not a row was added.
        WSJTCode.SendColorMessage(Mult1, Callsgn)
        ' Removes at most one row per call. With MaxList 20, a 22nd row gives Count - 1 = 21 > 20
        ' and one row goes, leaving 21. Lowering the limit from the menu therefore shrinks the
        ' list one row per later decode.
        If ListView1.Items.Count - 1 > MaxList Then
            ListView1.Items.RemoveAt(0)
        End If

        If DebugEnabled Then DebugLog("Listprocessing End", "")
    End Sub

    ''' <summary>
    ''' Only Mult selects the colour: -1 gives DupeColor and 0 gives QColor.
    ''' </summary>
    Private Function GetCallSignColor(aCall As String, IntRn As Integer, ModeStr As String, Mult As Integer) As Color

        Try
            Select Case Mult
                Case -1
                    Return DupeColor
                Case 0
                    Return QColor
            End Select
        Catch ex As Exception
            PrintTrace("GetCallSignColor Error {1} ", ex)
        End Try
    End Function

    ''' <summary>
    ''' Menu Tags 0, 1 and 2 select 10, 20 and 30 lines. A sender that is not a menu item leaves
    ''' itemNumber at 0 and so selects 10.
    ''' </summary>
    Private Sub MaxLinestoList_Click(sender As Object, e As EventArgs) Handles MaxLinestoList10.Click, MaxLinestoList20.Click, MaxLinestoList30.Click
        Dim itemNumber As Integer
        If TypeOf sender Is ToolStripMenuItem Then
            Dim item = DirectCast(sender, ToolStripMenuItem)
            itemNumber = item.Tag
        End If

        Select Case itemNumber
            Case 0
                MaxList = 10
                MaxLinestoList10.Checked = True
                MaxLinestoList20.Checked = False
                MaxLinestoList30.Checked = False
                SaveSettings("WSJTMaxList", "10")
            Case 1
                MaxList = 20
                MaxLinestoList10.Checked = False
                MaxLinestoList20.Checked = True
                MaxLinestoList30.Checked = False
                SaveSettings("WSJTMaxList", "20")
            Case 2
                MaxList = 30
                MaxLinestoList10.Checked = False
                MaxLinestoList20.Checked = False
                MaxLinestoList30.Checked = True
                SaveSettings("WSJTMaxList", "30")
        End Select
    End Sub

    Private Sub WSJTList_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Clears the shared reference only when it points at this instance, so a newer instance
        ' stays reachable.
        If WSJTBandDetails1 Is Me Then WSJTBandDetails1 = Nothing

    End Sub

    ''' <summary>
    ''' ListView1.Clear also drops the columns, so they are rebuilt here. The order must match Load
    ''' because other code indexes SubItems 1 and 5 by position.
    ''' </summary>
    Private Sub ClearList_Click(sender As Object, e As EventArgs) Handles ClearList.Click
        ListView1.Clear()
        Dim clm As ColumnHeader

        clm = ListView1.Columns.Add("Time", 65)
        clm = ListView1.Columns.Add("Call", 75)
        clm = ListView1.Columns.Add("SNR", 45)
        clm = ListView1.Columns.Add("Freq", 45)


        clm = ListView1.Columns.Add("Msg", 130)
        clm = ListView1.Columns.Add("DataString", 0)
        If isWSJTContest Then
            clm = ListView1.Columns.Add("Pts", 30)
        End If

    End Sub


    ''' <summary>
    ''' Caps the width only; there is no minimum, and the height is not limited.
    ''' </summary>
    Private Sub WSJTList_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If isWSJTContest Then
            If Me.Width > 415 Then
                Me.Width = 415
            End If
        Else
            If Me.Width > 379 Then
                Me.Width = 379
            End If
        End If
    End Sub

    ''' <summary>
    ''' The band comes from the radio's current frequency, not from the decode's Freq. Any exception
    ''' yields 0, so the call shows as new.
    ''' </summary>
    Private Function GetMultCount(aCall As String, ModeStr As String) As Integer
        Try
            Dim aBand = GetBandForFrequency(ActiveRadioFreq)
            If IsDuplicate(aCall, ModeStr, aBand) Then
                Return -1
            Else
                Return 0
            End If

        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        ' Uses the focused row. Column 5 is the hidden DataString, passed on only when it is not
        ' empty.
        If Len(ListView1.Items(ListView1.FocusedItem.Index).SubItems(5).Text) > 0 Then
            WSJTCode.SendMessage4toWSJT(ListView1.Items(ListView1.FocusedItem.Index).SubItems(5).Text)
        End If
        NewLogSQLite.txtOPCALL.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
    End Sub

    ''' <summary>
    ''' Runs before Closed, while the form is still visible, so SaveWindowPosition does not skip the
    ''' save.
    ''' </summary>
    Private Sub WSJTList_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        SaveWindowPosition()
    End Sub

    Public Sub WSJTListclose()
        Me.Close()
    End Sub


    Private Sub ListView1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView1.MouseMove
        Dim hit As ListViewItem = ListView1.GetItemAt(e.X, e.Y)
    End Sub

    Private Sub WSJTList_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' Brings the form to the front whenever the pointer moves over it.
        Activate()
    End Sub

    Private Sub WSJTList_Move(sender As Object, e As EventArgs) Handles Me.Move

    End Sub


    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        ' Activates the form on a mouse press in the list, before the Click handler runs.
        Activate()
    End Sub

    Private Sub ListView1_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging

    End Sub

    Private oldClientWidth As Integer
    Private loaded As Boolean
    Private ShowDupes As Boolean = False

    ''' <summary>
    ''' Tag 1 shows dupes and Tag 2 hides them; any other Tag changes nothing. The choice affects
    ''' only later decodes.
    ''' </summary>
    Private Sub MnuShowDupes_MouseUp(sender As Object, e As MouseEventArgs) Handles ShowDupes1.MouseUp, ShowDupes2.MouseUp
        Dim itemNumber As Integer
        If TypeOf sender Is ToolStripMenuItem Then
            Dim item = DirectCast(sender, ToolStripMenuItem)
            itemNumber = item.Tag
        End If

        Select Case itemNumber
            Case 1
                ShowDupes = True
                ShowDupes1.Checked = True
                ShowDupes2.Checked = False
                SaveSettings("WSJTListShowDupes", True)
            Case 2
                ShowDupes = False
                ShowDupes2.Checked = True
                ShowDupes1.Checked = False
                SaveSettings("WSJTListShowDupes", False)
        End Select
    End Sub

    Private Sub FilterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FilterToolStripMenuItem.Click
        ' Input "  dx " becomes " DX ". InputBox returns an empty string on Cancel, which, like a
        ' blank entry, clears the filter on the next line.
        FilterStr = " " & UCase(Trim(InputBox("Enter characters that must be present in CQ message. Leading and trailing spaces will be removed and a single leading and trailing space wil be added. Blank displays all CQ messages:", "CQ Characters", Trim(FilterStr)))) & " "
        If Trim(FilterStr) = "" Then FilterStr = ""
    End Sub

    ''' <summary>
    ''' Returns True as soon as one matching row is read. The band is matched as a substring through
    ''' LIKE, so an empty band matches every band. The shared connection is opened if it is closed
    ''' and is left open, and any error yields False.
    ''' </summary>
    Public Function IsDuplicate(ByVal Callsgn As String, ByVal ModeStr As String, ByVal Band As String) As Boolean
        Dim reader As SQLiteDataReader = Nothing
        Dim sql As String = ""
        Try
            If DbModule.connection.State = ConnectionState.Closed Then DbModule.connection.Open()
            Using cmd As New SQLiteCommand(DbModule.connection)
                IsDuplicate = False
                sql = "Select * from TBLNewLog where OPCALL = @call and MODE = @mode and BAND LIKE @band"
                cmd.CommandText = sql
                cmd.Parameters.AddWithValue("@call", Callsgn)
                cmd.Parameters.AddWithValue("@mode", ModeStr)
                cmd.Parameters.AddWithValue("@band", "%" & Band & "%")
                reader = cmd.ExecuteReader()
                While reader.Read()
                    IsDuplicate = True
                    reader.Close()
                    cmd.Dispose()
                    reader = Nothing
                    Exit Function
                End While
                reader.Close()
            End Using
            IsDuplicate = False
        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            reader = Nothing
            IsDuplicate = False
        End Try
    End Function

End Class
