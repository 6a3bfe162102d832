' Provides the QRZ settings form: credentials, a list of QRZ logbooks with one chosen as active, a
' logbook status check, and four web-lookup buttons tied to an embedded browser. Settings are read
' and written through GetSettings and SaveSettings, and the current values are mirrored into
' QRZModule for use elsewhere. The logbook rows exist in three places that must agree: the
' LogbookInfo list view, the QRZModule.QRZLogLogs array and the "LogbookInfoEntries" setting
' string. Adding or deleting a row rebuilds the array and the string from the list view. Choosing
' an active logbook copies its ID and key into QRZModule and then runs the status request against
' the QRZ logbook API.
Imports System.IO
Imports System.Net
Imports System.Text

Partial Public Class QRZ
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtLBKey As System.Windows.Forms.TextBox
    Friend WithEvents txtLBID As System.Windows.Forms.TextBox
    Friend WithEvents txtLBName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each row holds a logbook name as item text, then the book number and key as sub-items 1 and
    ''' 2; the export and import methods depend on this column order.
    ''' </summary>
    Friend WithEvents LogbookInfo As System.Windows.Forms.ListView
    Friend WithEvents txtQRZPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtQRZUsername As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds "Not Set" at index 0 followed by the logbook names, rebuilt by both the export and
    ''' import methods.
    ''' </summary>
    Friend WithEvents cmbActiveLogbook As System.Windows.Forms.ComboBox
    Friend WithEvents ResultStatus As System.Windows.Forms.Label
    Friend WithEvents BtnViewUploadResults As System.Windows.Forms.Button

    ' Lookup
    ' The following variables are for the QRZLookup data.

    Private Sub QRZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' While Loading is True the credential TextChanged handlers return early, so filling the
        ' text boxes below does not write the same values straight back to the settings.
        Loading = True

        Call QRZModule.Initialize()

        txtQRZUsername.Text = QRZModule.QRZUsername
        txtQRZPassword.Text = QRZModule.QRZPassword
        ' This must run before ImportLogbookInfofromini further down, because that method returns
        ' without loading anything when EnableQRZLogbook is False.
        QRZModule.EnableQRZLogbook = GetSettings("EnableQRZLogbook", False)
        chkEnableQRZLogbook.Checked = QRZModule.EnableQRZLogbook

        Button4.Visible = False
        Button5.Visible = False
        Button6.Visible = False
        Button7.Visible = False

        ' QRZLogbook Tab

        With LogbookInfo
            ' Clear removes both the items and the columns, so the three columns added below are
            ' always the only ones.
            .Clear()                        ' clears the listview display
            .Columns.Clear()                ' clears column headers
            .AllowColumnReorder = False     ' Allow or disallow column header 
            .FullRowSelect = True           ' Full row select or single cell select, control this way
            .View = View.Details            ' How we will view the info.
            .HideSelection = False          ' Disabled selected entry incase of focus loss.
        End With

        With LogbookInfo.Columns
            ' Add column heads
            .Add("Logbook Name", CInt(LogbookInfo.Width / 3), HorizontalAlignment.Left)
            ' Each column takes a third of the control width, rounded by CInt; a width of 400
            ' gives 133.33, so each column is 133 pixels wide.
            .Add("Logbook Book #", CInt(LogbookInfo.Width / 3), HorizontalAlignment.Left)
            .Add("Logbook Key", CInt(LogbookInfo.Width / 3), HorizontalAlignment.Left)
        End With
        Call ImportLogbookInfofromini()

        ' The login-page flag is reset each time the form loads.
        QRZModule.FoundLoginPage = False
        ResultStatus.Visible = True
        BtnViewUploadResults.Visible = False
        LXMLError.Visible = False
        Label36.Visible = False

        'Lookup Tab
        Btn(1) = Button4
        ' Btn, BtnCaption and BtnString are indexed 1 to 4, the same number the mouse handler
        ' reads from each button's Tag and uses in the "WebButtons" setting key.
        Btn(2) = Button5
        Btn(3) = Button6
        Btn(4) = Button7
        For K = 1 To 4
            Dim Setting1 As String = GetSettings("WebButtons" & K, "")
            Dim strData() As String
            If Setting1 <> "" Then
                ' The setting holds caption and URL joined by "~", the separator the right-click
                ' editor writes; a value without "~" is split on "-" instead, and only its first
                ' two pieces are used.
                If InStr(Setting1, "~") > 0 Then
                    'Caption='txtCaption.Text        Command String='Command
                    strData = Split(Setting1, "~")
                    BtnCaption(K) = strData(0)
                    BtnString(K) = strData(1)
                    Btn(K).Text = BtnCaption(K)
                Else
                    'Caption='txtCaption.Text        Command String='Command
                    strData = Split(Setting1, "-")
                    BtnCaption(K) = strData(0)
                    BtnString(K) = strData(1)
                    Btn(K).Text = BtnCaption(K)
                End If
            Else
                ' An empty setting leaves the button text as it is and clears its caption and URL,
                ' so a left click on that button navigates with an empty string.
                BtnCaption(K) = ""
                BtnString(K) = ""
            End If
        Next
        Loading = False
        ' Loading is cleared before the window position is restored.
        Call RestoreWindowPosition()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 0
                Button4.Visible = False
                Button5.Visible = False
                Button6.Visible = False
                Button7.Visible = False
            ' On tabs 0, 1 and 3 the four web buttons are hidden; only tab 2 shows them.
            Case 1
                Button4.Visible = False
                Button5.Visible = False
                Button6.Visible = False
                Button7.Visible = False
            Case 2
                WebBrowser1.ObjectForScripting = True
                WebBrowser1.ScriptErrorsSuppressed = True
                ' Before login the browser opens the login page; otherwise it opens the QRZ home
                ' page and writes that address into the URL box.
                If Loggedin = False Then
                    WebBrowser1.Navigate("https://www.qrz.com/login")
                Else
                    URL.Text = "http://www.qrz.com"
                    WebBrowser1.Navigate(URL.Text)
                End If
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
            Case 3
                Button4.Visible = False
                Button5.Visible = False
                Button6.Visible = False
                Button7.Visible = False
        End Select
    End Sub

    Private Sub txtQRZUsername_TextChanged(sender As Object, e As EventArgs) Handles txtQRZUsername.TextChanged
        ' Skipped during form load so that the value read from the settings is not saved back
        ' again.
        If Loading = True Then Exit Sub
        SaveSettings("QRZUsername", txtQRZUsername.Text)
        QRZModule.QRZUsername = txtQRZUsername.Text
    End Sub

    Private Sub txtQRZPassword_TextChanged(sender As Object, e As EventArgs) Handles txtQRZPassword.TextChanged
        If Loading = True Then Exit Sub
        SaveSettings("QRZPassword", txtQRZPassword.Text)
        QRZModule.QRZPassword = txtQRZPassword.Text
    End Sub

    Private Sub chkAlwaysSendtoQRZ_Click(sender As Object, e As EventArgs) Handles chkAlwaysSendtoQRZ.Click
        ' A CheckBox with AutoCheck changes Checked before raising Click, so this reads the new
        ' state; the same holds for the two check-box handlers below.
        If chkAlwaysSendtoQRZ.Checked = True Then
            AlwaysSendtoQRZ = True
            SaveSettings("AlwaysSendtoQRZ", AlwaysSendtoQRZ)
        Else
            AlwaysSendtoQRZ = False
            SaveSettings("AlwaysSendtoQRZ", AlwaysSendtoQRZ)
        End If
    End Sub

    Private Sub chkUseQRZLookup_Click(sender As Object, e As EventArgs) Handles chkUseQRZLookup.Click
        If chkUseQRZLookup.Checked = True Then
            AlwaysUseQRZLookup = True
            SaveSettings("AlwaysUseQRZLookup", AlwaysUseQRZLookup)
        Else
            AlwaysUseQRZLookup = False
            SaveSettings("AlwaysUseQRZLookup", AlwaysUseQRZLookup)
        End If
    End Sub

    Private Sub chkEnableQRZLogbook_Click(sender As Object, e As EventArgs) Handles chkEnableQRZLogbook.Click
        If chkEnableQRZLogbook.Checked = True Then
            QRZModule.EnableQRZLogbook = True
            SaveSettings("EnableQRZLogbook", QRZModule.EnableQRZLogbook)
        Else
            QRZModule.EnableQRZLogbook = False
            SaveSettings("EnableQRZLogbook", QRZModule.EnableQRZLogbook)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all four web buttons; the button's Tag selects the slot 1 to 4.
    ''' </summary>
    Private Sub Button4_MouseDown(sender As Object, e As MouseEventArgs) Handles Button5.MouseDown, Button6.MouseDown, Button7.MouseDown, Button4.MouseDown
        Dim SendingButton As Button
        Dim intE As Integer
        Dim strTemp As String
        Try
            If TypeOf sender Is Button Then
                SendingButton = DirectCast(sender, Button)
                ' The Tag is converted to Integer; if the sender is not a Button, intE stays 0.
                intE = SendingButton.Tag
            End If
            Select Case e.Button
                Case MouseButtons.Left
                    ' A left click sends the stored URL for that slot to the embedded browser.
                    WebBrowser1.Navigate(BtnString(intE))
                Case MouseButtons.Right
                    ' The current caption is passed as InputBox's second argument, which is the
                    ' dialog title, not its default text. Cancelling returns an empty string, so
                    ' it clears the caption.
                    strTemp = InputBox("Please enter the Button Caption.", BtnCaption(intE))
                    If strTemp <> "" Then
                        BtnCaption(intE) = strTemp
                    Else
                        BtnCaption(intE) = ""
                    End If
                    strTemp = ""
                    strTemp = InputBox("Please enter the URL you want to use.(use http: or https: at beginning", BtnString(intE))
                    If strTemp <> "" Then
                        BtnString(intE) = strTemp
                    Else
                        BtnString(intE) = ""
                    End If
                    ' Saved joined by "~", matching the first format the form load code checks
                    ' for.
                    Call SaveSettings("WebButtons" & intE, BtnCaption(intE) & "~" & BtnString(intE))
                    Btn(intE).Text = BtnCaption(intE)
            End Select
        Catch ex As Exception
            ' Any error, including a Tag that is not a valid slot, ends up here as a message box.
            MsgBox("Error- QRZ.Button4_MouseDown" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Dim Data As New ListViewItem

        'Define the data as the contents of each field box.
        Data.Tag = "" : Data.Text = txtLBName.Text
        ' Sub-items 1 and 2 follow the name, in the order the export method reads them back.
        Data.SubItems.Add(txtLBID.Text)
        Data.SubItems.Add(txtLBKey.Text)
        LogbookInfo.Items.Add(Data)             ' Add the data to ListView

        ' We have now finished adding the data so store it to the INI File.
        ' We export all logbook data to INI file.
        Call ExportLogbookinfotoini()

        ' Post add processing tasks.

        ' null out the various add entry fields ready for next data.
        txtLBName.Text = ""
        ' The boxes are cleared only after the export, because the export reads from the list view
        ' and not from these boxes.
        txtLBID.Text = ""
        txtLBKey.Text = ""
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Just delete the selected item and incase it is the last entry update the INI File.
        For Each LV As ListViewItem In LogbookInfo.SelectedItems
            ' Each removal is followed by a full export, so the array, combo box and saved string
            ' stay in step with the rows that remain.
            LV.Remove()

            ' Export data to INI file as we have deleted an item.
            Call ExportLogbookinfotoini()
        Next
    End Sub

    Private Sub LogbookInfo_DrawColumnHeader(ByVal sender As Object, ByVal e As DrawListViewColumnHeaderEventArgs) Handles LogbookInfo.DrawColumnHeader
        ' Set the StringFormat of the Column header to the column's HeaderTextAlign property.
        Dim stringFormat As StringFormat = New StringFormat()

        ' Left-aligned headers keep the StringFormat default of near alignment; only Center and
        ' Right change it.
        Select Case e.Header.TextAlign
            Case HorizontalAlignment.Center
                stringFormat.Alignment = StringAlignment.Center

            Case HorizontalAlignment.Right
                stringFormat.Alignment = StringAlignment.Far
        End Select
        ' draw the default background.
        e.DrawBackground()

        ' Fill the header background.
        e.Graphics.FillRectangle(Brushes.Wheat, e.Bounds)

        ' Draw the column header text based on the stringFormat object.
        Dim font As Font = New Font("Arial", 8, FontStyle.Bold)
        ' The text is drawn over the Wheat fill, clipped to the header bounds, in an Arial 8 bold
        ' font created for this one paint.
        e.Graphics.DrawString(e.Header.Text, font, Brushes.Black, e.Bounds, stringFormat)
        ' The font and the format are created on every header paint, so both are disposed here.
        font.Dispose()
        stringFormat.Dispose()
    End Sub

    ''' <summary>
    ''' Only the headers are custom drawn; setting DrawDefault lets the rows paint as normal.
    ''' </summary>
    Private Sub LogbookInfo_DrawItem(ByVal sender As Object, ByVal e As DrawListViewItemEventArgs) Handles LogbookInfo.DrawItem
        ' Use default DrawItem.
        e.DrawDefault = True
    End Sub

    ' Documentation
    ' Synopsis: Exports current listview data to the INI file.
    ' Parameters: Nothing
    ' Example: Call ExportLogbookinfotoini()
    Private Sub ExportLogbookinfotoini()
        ' Rebuilds the saved string, the QRZLogLogs array and the combo box from the list view
        ' rows.
        Dim I As Short
        Dim Str As String = ""
        ' The combo box is refilled from scratch, always starting with "Not Set".
        cmbActiveLogbook.Items.Clear()
        cmbActiveLogbook.Items.Add("Not Set")
        ' With no rows the loop never runs, so an empty string is saved and the array is not
        ' resized.
        For I = 1 To LogbookInfo.Items.Count
            ' ReDim without Preserve drops the earlier contents. Count rows gives indexes 0 to
            ' Count and columns 0 to 3; for 2 rows that is ReDim(2, 3).
            If I = 1 Then ReDim QRZModule.QRZLogLogs(LogbookInfo.Items.Count, 3) ' Big enough to hold our entries.
            If LogbookInfo.Items.Count = 1 Then
                ' With a single row the string is "Name,ID,Key" and has no "/", which is how the
                ' import method recognises the one-logbook format.
                Str = LogbookInfo.Items(I - 1).SubItems(0).Text & "," & LogbookInfo.Items(I - 1).SubItems(1).Text & "," & LogbookInfo.Items(I - 1).SubItems(2).Text
                QRZModule.QRZLogLogs(I - 1, 0) = LogbookInfo.Items(I - 1).SubItems(0).Text
                QRZModule.QRZLogLogs(I - 1, 1) = LogbookInfo.Items(I - 1).SubItems(1).Text
                QRZModule.QRZLogLogs(I - 1, 2) = LogbookInfo.Items(I - 1).SubItems(2).Text
                cmbActiveLogbook.Items.Add(LogbookInfo.Items(I - 1).SubItems(0).Text)
            Else
                ' With several rows each entry gets a trailing "/"; for two rows the result is
                ' "A,1,K1/B,2,K2/".
                Str = Str & LogbookInfo.Items(I - 1).SubItems(0).Text & "," & LogbookInfo.Items(I - 1).SubItems(1).Text & "," & LogbookInfo.Items(I - 1).SubItems(2).Text & "/"
                QRZModule.QRZLogLogs(I - 1, 0) = LogbookInfo.Items(I - 1).SubItems(0).Text
                QRZModule.QRZLogLogs(I - 1, 1) = LogbookInfo.Items(I - 1).SubItems(1).Text
                QRZModule.QRZLogLogs(I - 1, 2) = LogbookInfo.Items(I - 1).SubItems(2).Text
                cmbActiveLogbook.Items.Add(LogbookInfo.Items(I - 1).SubItems(0).Text)
            End If
        Next I

        ' Write data to the INI File and get the active logbook, "Not Set" if none.
        SaveSettings("LogbookInfoEntries", Str)
        ' The combo box text is set back to the saved active logbook, since clearing its items
        ' removed the selection.
        Str = GetSettings("QRZLogbookActiveLogbook", "Not Set")
        cmbActiveLogbook.Text = Str
    End Sub

    ' Documentation
    ' Synopsis: Imports specific settings from the SETTINGS.INI File.
    ' Parameters: None.
    ' Examples: Call ImportLogbookinfofromini()
    Private Sub ImportLogbookInfofromini()
        Dim Setting1 As String = ""
        Dim item As ListViewItem

        ' Reads "LogbookInfoEntries", fills the list view, the combo box and QRZLogLogs, then
        ' restores the active logbook.
        If DebugEnabled Then DebugLog("QRZ.ImportLogbookInfofromini - Begin", "")

        ' Exit if the ENABLE option = FALSE.
        If EnableQRZLogbook = False Then
            Exit Sub
        End If

        ' Read in the logbook info.
        Setting1 = GetSettings("LogbookInfoEntries", "")

        ' An empty string with the logbook enabled brings up a warning and loads nothing.
        If Setting1 = "" Then
            MsgBox("The QRZ Logbook Upload is enabled But no QRZ Logbooks have been configured!", MsgBoxStyle.OkOnly, "")
        Else
            If DebugEnabled Then DebugLog("QRZ.ImportLogbookInfofromini Import Logbook from Setting.", Setting1)

            cmbActiveLogbook.Items.Clear()
            cmbActiveLogbook.Items.Add("Not Set")

            Dim strData() As String
            ' A "/" marks the several-logbook format written by the export method;
            ' "A,1,K1/B,2,K2/" splits into "A,1,K1", "B,2,K2" and a final empty piece.
            If InStr(Setting1, "/") > 0 Then
                ' Multiple logbooks.
                strData = Split(Setting1, "/")
                For I As Integer = 0 To UBound(strData)
                    ' Within each array section are logbook name, book#, key.
                    Dim strSegment() As String
                    ' Each piece splits into name, book number and key at indexes 0, 1 and 2.
                    strSegment = Split(strData(I), ",")

                    ' Hopefully an empty entry (last one).
                    If strSegment(0) = "" Then
                        ' Lookup active Log.
                        Setting1 = GetSettings("QRZLogbookActiveLogbook", "Not Set")
                        ' The trailing empty piece ends the import at this point: the combo text
                        ' is set and the method returns without reaching the selection-change call
                        ' at the end.
                        cmbActiveLogbook.Text = Setting1
                        If DebugEnabled Then DebugLog("QRZ.ImportLogbookInfofromini QRZLogbook Active Logbook.", Setting1)
                        Exit Sub
                    Else
                        item = New ListViewItem()
                        item.Tag = ""
                        item.Text = strSegment(0)
                        item.SubItems.Add(strSegment(1))
                        item.SubItems.Add(strSegment(2))
                    End If

                    ' Add to listview.
                    LogbookInfo.Items.Add(item)
                    ' The combo box gets the logbook name, the same text that
                    ' cmbActiveLogbook_SelectedIndexChanged compares against the array.
                    cmbActiveLogbook.Items.Add(strSegment(0))

                    ' Save logbook info for current session.
                    QRZModule.QRZLogLogs(I, 0) = LogbookInfo.Items(I).SubItems(0).Text
                    QRZModule.QRZLogLogs(I, 1) = LogbookInfo.Items(I).SubItems(1).Text
                    QRZModule.QRZLogLogs(I, 2) = LogbookInfo.Items(I).SubItems(2).Text

                Next I
            Else
                ' Just one logbook.
                strData = Split(Setting1, ",")
                ' The one-logbook string "Name,ID,Key" fills only row 0.
                item = New ListViewItem()
                item.Tag = ""
                item.Text = strData(0)
                item.SubItems.Add(strData(1))
                item.SubItems.Add(strData(2))

                ' Add to listview.
                LogbookInfo.Items.Add(item)
                cmbActiveLogbook.Items.Add(strData(0))

                ' Save logbook info for current session.
                QRZModule.QRZLogLogs(0, 0) = LogbookInfo.Items(0).SubItems(0).Text
                QRZModule.QRZLogLogs(0, 1) = LogbookInfo.Items(0).SubItems(1).Text
                QRZModule.QRZLogLogs(0, 2) = LogbookInfo.Items(0).SubItems(2).Text

            End If

            ' Lookup active Log.
            Setting1 = GetSettings("QRZLogbookActiveLogbook", "Not Set")
            cmbActiveLogbook.Text = Setting1
            ' The handler is called directly because setting Text may not raise
            ' SelectedIndexChanged. This copies the active logbook's ID and key into QRZModule and
            ' runs the status request.
            Call cmbActiveLogbook_SelectedIndexChanged(Me, New System.EventArgs())

            If DebugEnabled Then DebugLog("QRZ.ImportLogbookInfofromini QRZLogbook Active Logbook.2", Setting1)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Open the QRZ Logbook website.
        Try
            Dim WebAddress As String = "https://logbook.qrz.com/logbook"

            System.Diagnostics.Process.Start(WebAddress)
        Catch
            MsgBox("Error- QRZ Setup.Button1_Click" & vbCrLf & Err.Description)
        End Try
    End Sub

    Private Sub cmbActiveLogbook_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbActiveLogbook.SelectedIndexChanged
        If DebugEnabled Then DebugLog("Selected Index Hit", "")
        ' "Not Set" is never saved or looked up, so it leaves the earlier active logbook values in
        ' QRZModule unchanged.
        If cmbActiveLogbook.Text <> "Not Set" Then
            SaveSettings("QRZLogbookActiveLogbook", cmbActiveLogbook.Text)
            ' UBound without a dimension gives the upper bound of the first dimension, the row
            ' index, so every row is checked.
            For I As Integer = 0 To UBound(QRZModule.QRZLogLogs)
                ' The stored name is trimmed but the combo text is not, so a name saved with
                ' surrounding spaces matches only after its spaces are removed. With no match the
                ' active ID and key keep their previous values.
                If Trim(QRZModule.QRZLogLogs(I, 0)) = cmbActiveLogbook.Text Then
                    QRZModule.QRZActiveLogbookName = Trim(cmbActiveLogbook.Text)
                    QRZModule.QRZActiveLogbookID = Trim(QRZModule.QRZLogLogs(I, 1))
                    QRZModule.QRZActiveLogbookKey = Trim(QRZModule.QRZLogLogs(I, 2))
                    Exit For
                End If
            Next I
            ' The key is masked in the debug output.
            If DebugEnabled Then DebugLog("QRZ.cmbActiveLogbook_SelectedIndexChanged Before satus Lookup.", QRZModule.QRZActiveLogbookName & "   " & QRZModule.QRZActiveLogbookID & "   " & "********")
            Call QRZLogbookStatus()

            Debug.Print(QRZModule.QRZActiveLogbookName & "   " & QRZModule.QRZActiveLogbookID & "   " & "********")
        End If
    End Sub

    ''' <summary>
    ''' Posts a STATUS request using the active key and shows the reply's fields on QRZStatusForm or
    ''' a failure reason in ResultStatus.
    ''' </summary>
    Public Sub QRZLogbookStatus()
        Dim StatusResult As String = ""
        Dim CountResult As String = ""
        Dim CountryResult As String = ""
        Dim Statuspagetext As String = ""
        Dim ExtractedResult As String = ""
        Dim encoding As UTF8Encoding
        Dim postData As String = ""
        Dim postBytes As Byte()

        Try

            If DebugEnabled Then DebugLog("QRZLogbookStatus - Begin", "")

            ' Expect100Continue is turned off so the POST body goes out at once, without waiting
            ' for a 100-Continue reply; TLS 1.2 is then selected for the HTTPS connection.
            System.Net.ServicePointManager.Expect100Continue = False
            'Decide on the type of procollor
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            'QRZLageberichte übergeben
            Try
                If DebugEnabled Then DebugLog("QRZLogbookStatus PostString", "KEY=" & "********" & "&ACTION=STATUS" & "Content-Type:application/x-www-form-urlencoded")

                ' The base address comes from ServiceBaseURL, with the public QRZ logbook host as
                ' the default, and "/api" is appended.
                Dim request As System.Net.WebRequest = WebRequest.Create(ServiceBaseURL("QRZLogbook", "https://logbook.qrz.com") & "/api")
                encoding = New System.Text.UTF8Encoding()

                'Make key and action part of the postdata
                postData = "KEY=" & QRZActiveLogbookKey & "&ACTION=STATUS"
                ' The body is UTF-8 form data, and ContentLength is set from the byte count, not
                ' the character count.
                postBytes = encoding.GetBytes(postData)
                'create the Httpbody
                'Options for the Request
                request.Method = "POST"
                request.ContentType = "application/x-www-form-urlencoded"

                request.ContentLength = postBytes.Length
                Using requestStream As System.IO.Stream = request.GetRequestStream()
                    requestStream.Write(postBytes, 0, postBytes.Length)
                End Using

                ' A network failure in this inner block leaves its exception message in
                ' StatusResult, so the substring checks below treat it like a server reply.
                Dim response As System.Net.HttpWebResponse = request.GetResponse()
                Using reader As New System.IO.StreamReader(response.GetResponseStream())
                    Statuspagetext = reader.ReadToEnd()
                End Using
                StatusResult = Statuspagetext.ToString
                'Verbindung schliessen
                request = Nothing
                ' Closing the reply frees its connection for the next request.
                response.Close()
                response = Nothing
                Statuspagetext = Nothing
            Catch ex As Exception
                StatusResult = ex.Message
            End Try


            ResultStatus.Visible = True

            If DebugEnabled Then DebugLog("QRZLogbook Status Message", StatusResult)

            ' The checks run in order: OK first, then the connection message, FAIL, AUTH and
            ' anything else. A reply holding both FAIL and AUTH is reported as FAIL.
            If InStr(StatusResult, "RESULT=OK") > 0 Then

                QRZStatusForm.Text = "QRZ Logbook Status: OK!"

                ' The reply is split on "&" into pairs and each pair on "="; for
                ' "RESULT=OK&COUNT=12&BOOKID=3" the Qso Count label reads "Qso Count: 12" and Book
                ' ID reads "Book ID: 3".
                Dim StrData() As String = Split(StatusResult, "&")
                For I As Integer = 0 To UBound(StrData)
                    Dim StrData2() As String = Split(StrData(I), "=")
                    Select Case StrData2(0)
                        Case "BOOKID"
                            QRZStatusForm.BookID.Text = "Book ID: " & StrData2(1)
                        Case "START_DATE"
                            QRZStatusForm.StartDate.Text = "Start Date: " & StrData2(1)
                        Case "OWNER"
                            QRZStatusForm.OwnerCall.Text = "Owner: " & StrData2(1)
                        ' ACTION and RESULT are recognised but show nothing.
                        Case "ACTION"
                        Case "CALLSIGN"
                            QRZStatusForm.Callsign.Text = "Callsign: " & StrData2(1)
                        Case "DXCC_COUNT"
                            QRZStatusForm.DXCCCount.Text = "DXCC Count: " & StrData2(1)
                        Case "RESULT"
                        Case "COUNT"
                            QRZStatusForm.QsoCount.Text = "Qso Count: " & StrData2(1)
                        Case "BOOK_NAME"
                            QRZStatusForm.BookName.Text = "Stats for Logbook: " & StrData2(1)
                        Case "END_DATE"
                            QRZStatusForm.EndDate.Text = "End Date: " & StrData2(1)
                        Case "CONFIRMED"
                            QRZStatusForm.ConfirmedqsoCount.Text = "Confirmed Qso Count: " & StrData2(1)
                    End Select
                Next
                ' A successful check empties the status label; the details go to QRZStatusForm.
                ResultStatus.Text = ""
                If DebugEnabled Then DebugLog("QRZLogbook - QRZLogbook Status Return Message- OK", StatusResult)
            ElseIf InStr(StatusResult, "Unable to connect to the remote server") > 0 Then
                ' This text matches the exception message kept in StatusResult when the server
                ' could not be reached.
                QRZStatusForm.Text = "QRZ Logbook Status:Unable to connect to the remote server!"
            ElseIf InStr(StatusResult, "FAIL") > 0 Then
                ' Extract takes the text between "REASON=" and "&"; when it returns nothing, only
                ' the failure kind is shown.
                ExtractedResult = Extract(StatusResult, "REASON=", "&")
                If ExtractedResult <> "" Then
                    ResultStatus.Text = "Status: Insert Failure Reason: " & ExtractedResult
                Else
                    ResultStatus.Text = "Status: Insert Failure"
                End If
                DebugLog("QRZLogbookStatus - QRZLogbook Return Message- FAIL", StatusResult)
            ElseIf InStr(StatusResult, "AUTH") > 0 Then
                ExtractedResult = Extract(StatusResult, "REASON=", "&")
                If ExtractedResult <> "" Then
                    ResultStatus.Text = "Status: AUTH Failure Reason: " & ExtractedResult
                Else
                    ResultStatus.Text = "Status: AUTH Failure"
                End If
                DebugLog("QRZLogbookStatus - QRZLogbook Return Message- AUTH", StatusResult)
            Else
                ExtractedResult = Extract(StatusResult, "REASON=", "&")
                If ExtractedResult <> "" Then
                    ResultStatus.Text = "Status: Other Failure Reason: " & ExtractedResult
                Else
                    ResultStatus.Text = "Status: Other Failure"
                End If
                DebugLog("QRZLogbookStatus - QRZLogbook Return Message- Unidentified Error", StatusResult)
            End If
            If DebugEnabled Then DebugLog("QRZLogbookStatus - End", "")
        Catch ex As Exception
            ' The outer handler catches errors outside the request, such as in parsing or updating
            ' the labels, and shows the stack trace.
            MsgBox("Error- Main.QRZLogBookStatus" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace.ToString)
        End Try
    End Sub

    Private Sub btnQRZLogStatus_Click(sender As Object, e As EventArgs) Handles btnQRZLogStatus.Click
        ' SetonTop is called with False before the modal status dialog opens and with True after
        ' it closes.
        Call SetonTop(False, Me.Handle)
        ' The status is fetched first so the dialog opens with filled labels, or with the failure
        ' text in ResultStatus.
        Call QRZLogbookStatus()
        QRZStatusForm.ShowDialog()
        Call SetonTop(True, Me.Handle)
    End Sub
End Class
