''' <summary>
''' Shows the logged LotW location fields next to the contact's fields, colors each pair that
''' differs, and records whether the user accepts the contact's values. Load fills the boxes from
''' LoggedLOTWInfo and ContactLOTWInfo, titles the window with ContactLOTWInfo(9), and restores the
''' saved window bounds. It then resets the box colors before comparing the pairs. Accept or Ignore
''' sets AcceptLOTW and closes the form.
''' </summary>
Public Class LOTWImportDif
    Private Sub LOTWImportDif_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myControl As Control
        Dim mytextbox As TextBox
        Dim myposition As Int16

        ' Both arrays are shown at indexes 0, 1 and 3 to 8, so index 2 never appears in a box,
        ' though the debug loop below still logs it.
        txtLDXCC.Text = LoggedLOTWInfo(0)
        txtLPFX.Text = LoggedLOTWInfo(1)
        txtLCQZ.Text = LoggedLOTWInfo(3)
        txtLITUZ.Text = LoggedLOTWInfo(4)
        txtLIOTA.Text = LoggedLOTWInfo(5)
        txtLGrid.Text = LoggedLOTWInfo(6)
        txtLState.Text = LoggedLOTWInfo(7)
        txtLCNTY.Text = LoggedLOTWInfo(8)

        txtCDXCC.Text = ContactLOTWInfo(0)
        txtCPFX.Text = ContactLOTWInfo(1)
        txtCCQZ.Text = ContactLOTWInfo(3)
        txtCITUZ.Text = ContactLOTWInfo(4)
        txtCIOTA.Text = ContactLOTWInfo(5)
        txtCGrid.Text = ContactLOTWInfo(6)
        txtCState.Text = ContactLOTWInfo(7)
        txtCCNTY.Text = ContactLOTWInfo(8)

        Text = "LotW Sync Mismatch for " & ContactLOTWInfo(9)

        'WindowsStuff
        RestoreWindowPosition()

        ' Every text box is first reset to white, so only the pairs found unequal below end up
        ' coral. Only direct children of the form are visited, not boxes inside containers.
        For Each myControl In Controls
            If TypeOf myControl Is TextBox Then
                mytextbox = CType(myControl, TextBox)
                mytextbox.BackColor = Color.White
            End If
        Next

        ' The comparison uses the invariant culture and ignores case, so "fn31" and "FN31" match.
        ' Both boxes of a differing pair are colored.
        If Not String.Equals(txtLDXCC.Text, txtCDXCC.Text, StringComparison.InvariantCultureIgnoreCase) Then
            txtLDXCC.BackColor = Color.LightCoral
            txtCDXCC.BackColor = Color.LightCoral
        End If

        If Not String.Equals(txtLPFX.Text, txtCPFX.Text, StringComparison.InvariantCultureIgnoreCase) Then
            txtLPFX.BackColor = Color.LightCoral
            txtCPFX.BackColor = Color.LightCoral
        End If

        If Not String.Equals(txtLCQZ.Text, txtCCQZ.Text, StringComparison.InvariantCultureIgnoreCase) Then
            txtLCQZ.BackColor = Color.LightCoral
            txtCCQZ.BackColor = Color.LightCoral
        End If

        If Not String.Equals(txtLITUZ.Text, txtCITUZ.Text, StringComparison.InvariantCultureIgnoreCase) Then
            txtLITUZ.BackColor = Color.LightCoral
            txtCITUZ.BackColor = Color.LightCoral
        End If

        If Not String.Equals(txtLIOTA.Text, txtCIOTA.Text, StringComparison.InvariantCultureIgnoreCase) Then
            txtLIOTA.BackColor = Color.LightCoral
            txtCIOTA.BackColor = Color.LightCoral
        End If

        If Not String.Equals(txtLGrid.Text, txtCGrid.Text, StringComparison.InvariantCultureIgnoreCase) Then
            txtLGrid.BackColor = Color.LightCoral
            txtCGrid.BackColor = Color.LightCoral
        End If

        If Not String.Equals(txtLState.Text, txtCState.Text, StringComparison.InvariantCultureIgnoreCase) Then
            txtLState.BackColor = Color.LightCoral
            txtCState.BackColor = Color.LightCoral
        End If

        If Not String.Equals(txtLCNTY.Text, txtCCNTY.Text, StringComparison.InvariantCultureIgnoreCase) Then
            txtLCNTY.BackColor = Color.LightCoral
            txtCCNTY.BackColor = Color.LightCoral
        End If


        ' Logs indexes 0 through 8 side by side, including index 2.
        For myposition = 0 To 8
            If DebugEnabled Then DebugLog("After load of Window LoggedLOTWInfo(" & myposition & ") - ContactLOTWInfo(" & myposition & ")", (LoggedLOTWInfo(myposition) & " - " & ContactLOTWInfo(myposition)))
        Next
        If DebugEnabled Then DebugLog("After Contactcall", (ContactLOTWInfo(9)))


    End Sub

    Private Sub Accept_Click(sender As Object, e As EventArgs) Handles Accept.Click
        ' AcceptLOTW is set before Close, so the choice is already stored when the form shuts.
        AcceptLOTW = True
        Close()
    End Sub

    Private Sub Ignore_Click(sender As Object, e As EventArgs) Handles Ignore.Click
        AcceptLOTW = False
        Close()
    End Sub

#Region "WindowsStuff"
    Sub RestoreWindowPosition()
        ' Val turns the stored string into a number. The second argument is the default used when
        ' no setting exists, so a first run opens at top 195.
        Top = Val(GetSettings("LotwImportDifTop", "195"))
        Left = Val(GetSettings("LotwImportDifLeft", "105"))
        Height = Val(GetSettings("LotwImportDifHeight", "366"))
        Width = Val(GetSettings("LotwImportDifWidth", "288"))

    End Sub

    Sub SaveWindowPosition()
        ' Hidden or minimized windows return without saving. Top and Left are saved only when
        ' above zero, so a window at or past the screen's top or left edge keeps its previously
        ' stored value.
        If Visible = False Then Exit Sub
        If WindowState = FormWindowState.Minimized Then Exit Sub

        If Top > 0 Then SaveSettings("LotwImportDifTop", Top)
        If Left > 0 Then SaveSettings("LotwImportDifLeft", Left)
        SaveSettings("LotwImportDifHeight", (Height))
        SaveSettings("LotwImportDifWidth", (Width))

    End Sub
#End Region
End Class
