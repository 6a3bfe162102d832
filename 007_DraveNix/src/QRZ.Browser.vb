' Hosts an embedded web browser for the QRZ site and automates signing in to it. Until Loggedin is
' set, each completed page's body HTML is copied into WebSource and sorted into a case: a sign-in
' page triggers QRZHttpLogin, which fills the username and password fields, clicks Next, waits for
' the browser to go idle and then enables Timer1, whose single tick clicks Sign In. A page showing
' Logout or Login Success! sets Loggedin, which stops further page inspection. Other handlers
' drive the navigation buttons, export and lookup, lay out the bottom buttons on resize, and save
' and restore the window's geometry through settings.
Imports System.Threading

Partial Public Class QRZ
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '=================================================================
        ' Export For QRZ Export ALL MyCall QSOs For MyCall
        '=================================================================

        ExportQsosforQRZLogbook(MyCall)


    End Sub

    Private Sub BtnViewUploadResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewUploadResults.Click

        Try
            ' Process.Start opens Results.txt from the application folder with its associated
            ' program; if the file is missing or has no association, the Catch shows the error
            ' text.
            Dim FullName As String = System.Windows.Forms.Application.StartupPath + "\" + "Results.txt"
            Dim t As Process
            t = System.Diagnostics.Process.Start(FullName)

        Catch


            MsgBox("Error- QRZ BtnViewUploadResults_Click" & vbCrLf & Err.Description)

        End Try


    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        WebBrowser1.GoBack()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        WebBrowser1.GoForward()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        WebBrowser1.Refresh()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        URL.Text = "http://www.qrz.com"
        WebBrowser1.Navigate(URL.Text)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        WebBrowser1.Stop()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WebBrowser1.Navigate(URL.Text)
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Once Loggedin is True, later page loads are never inspected, so the sign-in sequence
        ' stops after the first success marker.
        If Loggedin = True Then Exit Sub
        GetDocumenttext()

    End Sub
    Private Sub GetDocumenttext()

        ' Any failure skips to the next statement instead of raising. A page whose Body is
        ' Nothing exits early.
        On Error Resume Next
        Dim doc As HtmlDocument = WebBrowser1.Document

        If doc Is Nothing OrElse doc.Body Is Nothing Then Exit Sub

        ' An empty body only clears FoundCallData and leaves the other flags and WebSource
        ' unchanged.
        If Not doc.Body.InnerHtml = "" Then

            ' A sign-in page is recognised only when both the prompt text and "login" appear in
            ' the body; its HTML goes to WebSource and Websource_TextChanged starts the login.
            If (doc.Body.InnerHtml <> "") And (InStr(doc.Body.InnerHtml, "Please Sign In to QRZ.com") > 0) And (InStr(doc.Body.InnerHtml, "login") > 0) Then

                WebSource.Text = doc.Body.InnerHtml
                FoundCallData = False
                FoundLoginPage = True
                Websource_TextChanged()

            ElseIf doc.Body.InnerHtml <> "" And InStr(doc.Body.InnerHtml, "Logout") > 0 Or InStr(doc.Body.InnerHtml, "Log Out") > 0 Or InStr(WebSource.Text, "Login Success!") > 0 Then

                ' Pages containing Logout or Log Out, or a WebSource still holding Login Success!
                ' from an earlier page, are passed on so Websource_TextChanged can set Loggedin.
                WebSource.Text = doc.Body.InnerHtml
                FoundCallData = False
                FoundLoginPage = False
                Websource_TextChanged()

            End If

        Else
            FoundCallData = False
        End If

    End Sub

    Private Sub Websource_TextChanged()

        ' The checks run in order and each one exits, so Login Success! wins over a logged-in
        ' page, which wins over a sign-in form; text matching none of them changes nothing.
        If InStr(WebSource.Text, "Login Success!") > 0 Then
            Debug.Print("Login Success")
            Loggedin = True
            Exit Sub
        End If


        If (InStr(WebSource.Text, "Please Sign In to QRZ.com") = 0) And InStr(WebSource.Text, "Logout") > 0 Or InStr(WebSource.Text, "Log Out") > 0 Then   ' for some reason this shows up now
            Debug.Print("Successfult Login do lookup")
            Loggedin = True
            ' Because Loggedin is already True, the DocumentCompleted that follows this navigation
            ' returns at once.
            WebBrowser1.Navigate("http://www.qrz.com/")
            Exit Sub
        End If

        If InStr(WebSource.Text, "Login") > 0 And InStr(WebSource.Text, "Please Sign In to QRZ.com") > 0 Then
            QRZHttpLogin()
            Exit Sub
        End If

    End Sub

    Public Sub QRZHttpLogin()
        '==========================================
        ' QRZHttpLogin
        '==========================================

        WebBrowser1.Document.GetElementById("username").SetAttribute("Value", QRZUsername)
        WebBrowser1.Document.GetElementById("password").SetAttribute("Value", QRZPassword)

        Dim element As HtmlElement
        ' Every button whose text is exactly Next is clicked; the Sign In button is clicked later
        ' by Timer1, after the page has updated.
        For Each element In WebBrowser1.Document.GetElementsByTagName("button")
            If (element.InnerText = "Next") Then
                element.InvokeMember("click")
            End If
        Next

        ' Sleeps 400 ms and pumps messages so the browser can keep loading on the UI thread; the
        ' body runs at least once, even if the browser is already idle.
        Do
            Thread.Sleep(400)
            Application.DoEvents()

        Loop While WebBrowser1.IsBusy ' Make sure browser is idle.
        ' Timer1 does the second click and turns itself off, so it fires once for each call to
        ' this method.
        Timer1.Enabled = True
        Exit Sub

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        FoundCallData = False
        FoundLoginPage = False

        Dim element As HtmlElement

        ' Only the first button whose text is Sign In is clicked, because Exit For leaves the
        ' loop.
        For Each element In WebBrowser1.Document.GetElementsByTagName("button")
            If (element.InnerText = "Sign In") Then
                Debug.Print("Sign In Found")
                element.InvokeMember("click")
                Exit For
            End If
        Next

        Timer1.Enabled = False

    End Sub

    Private Sub WebBrowser1_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated

        ' Keeps the address box in step with every navigation, including back, forward and
        ' automated ones.
        URL.Text = WebBrowser1.Url.ToString

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        getCallsign(TextBox1.Text)

    End Sub

    Private Sub QRZ_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The four buttons sit 60 pixels below the browser's bottom edge.
        Button4.Top = WebBrowser1.Top + WebBrowser1.Height + 60
        Button5.Top = WebBrowser1.Top + WebBrowser1.Height + 60
        Button6.Top = WebBrowser1.Top + WebBrowser1.Height + 60
        Button7.Top = WebBrowser1.Top + WebBrowser1.Height + 60

        ' The form width is split into sixths; for example, a width of 483 gives CInt(80.5) = 80
        ' (rounding to even), so the Left values are 80, 160, 240 and 320.
        Dim NewButtonPos As Integer = CInt(Me.Width / 6)
        Button4.Left = 0 + NewButtonPos
        Button5.Left = Button4.Left + NewButtonPos
        Button6.Left = Button5.Left + NewButtonPos
        Button7.Left = Button6.Left + NewButtonPos

    End Sub

    Public Sub RestoreWindowPosition()

        ' These defaults are used when no setting is stored; Val turns non-numeric text into 0.
        Top = Val(GetSettings("QRZTop", 195))
        Left = Val(GetSettings("QRZLeft", 105))
        Height = Val(GetSettings("QRZHeight", 496))
        Width = Val(GetSettings("QRZWidth", 483))

    End Sub

    Public Sub SaveWindowPosition()

        ' A hidden or minimized window is not saved, so its geometry cannot overwrite the stored
        ' values.
        If Visible = False Then Exit Sub
        If WindowState = FormWindowState.Minimized Then Exit Sub

        ' Top and Left are saved only when positive, so a window at or beyond the top or left edge
        ' keeps the previously stored value; size is always saved.
        If Top > 0 Then
            SaveSettings("QRZTop", CType(Top, String))
        End If

        If Left > 0 Then
            SaveSettings("QRZLeft", CType(Left, String))
        End If

        SaveSettings("QRZHeight", CType(Height, String))
        SaveSettings("QRZWidth", CType(Width, String))

    End Sub

    Private Sub QRZ_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveWindowPosition()
    End Sub

End Class
