' Keeps two remembered window geometries for the form: one for the "Bandmap1" tab and one shared
' by every other tab. Leaving a tab saves the window state, position and size under that tab's
' keys. Selecting a tab restores the matching set and shows the clear-grid menu item only on
' "Spots". Text received from TelnetOSH is passed to SetText.
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TabControl1_Deselecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Deselecting
        ' Nothing is saved while Loading is set, so geometry applied during startup is not written
        ' back.
        If Loading Then Exit Sub
        Select Case e.TabPage.Name
            Case "Bandmap1"
                SaveSettings2("BMWNDWindowState", CInt(Me.WindowState), False)
                ' The window state is stored even when minimized, but the minimized position and
                ' size are not, so the last normal geometry is kept.
                If Me.WindowState = FormWindowState.Minimized Then Exit Sub
                SaveSettings2("BMWNDTop", Me.Top, False)
                SaveSettings2("BMWNDLeft", Me.Left, False)
                SaveSettings2("BMWNDHeight", Me.Height, False)
                SaveSettings2("BMWNDWidth", Me.Width, False)
            Case Else
                SaveSettings2("WNDWindowState", CInt(Me.WindowState), False)
                If Me.WindowState = FormWindowState.Minimized Then Exit Sub
                SaveSettings2("WNDTop", Me.Top, False)
                SaveSettings2("WNDLeft", Me.Left, False)
                SaveSettings2("WNDHeight", Me.Height, False)
                SaveSettings2("WNDWidth", Me.Width, False)
        End Select
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The index is recorded before the Loading check, so it is tracked during startup too.
        ' Selecting "ClusterSetup" leaves TabPageCurrentIndex on the previously selected tab.
        If TabControl1.SelectedTab.Name <> "ClusterSetup" Then TabPageCurrentIndex = TabControl1.SelectedIndex
        If Loading Then Exit Sub
        Select Case TabControl1.SelectedTab.Name
            ' "Spots" uses the same keys as the other tabs and differs only in showing the
            ' clear-grid menu item.
            Case "Spots"
                ' Val converts each stored setting to a number before it is applied.
                Me.Top = Val(GetSettings2("WNDTop", 150))
                Me.Left = Val(GetSettings2("WNDLeft", 250))
                Me.Height = Val(GetSettings2("WNDHeight", 310))
                Me.Width = Val(GetSettings2("WNDWidth", 500))
                ClearGridToolStripMenuItem.Visible = True
            Case "Bandmap1"
                Me.Top = Val(GetSettings2("BMWNDTop", 150))
                Me.Left = Val(GetSettings2("BMWNDLeft", 250))
                Me.Height = Val(GetSettings2("BMWNDHeight", 310))
                Me.Width = Val(GetSettings2("BMWNDWidth", 500))
                ClearGridToolStripMenuItem.Visible = False
            Case Else
                Me.Top = Val(GetSettings2("WNDTop", 150))
                Me.Left = Val(GetSettings2("WNDLeft", 250))
                Me.Height = Val(GetSettings2("WNDHeight", 310))
                Me.Width = Val(GetSettings2("WNDWidth", 500))
                ClearGridToolStripMenuItem.Visible = False
        End Select
    End Sub

    Private Sub TelnetOSH_Receive(msg As String) Handles TelnetOSH.Receive
        SetText(msg)
    End Sub

End Class
