Imports System.ComponentModel
Imports System.Net
''' <summary>
''' Downloads an installer package from the download service into the application folder, either the
''' current build or a newer update. BtnDownload and BtnDownloadUpdate each start their own
''' WebClient async download. Both downloads report progress through ShowDownloadProgress, then
''' finish in OnDownloadCompleteCurrent or OnDownloadComplete respectively, and only the update path
''' can launch NewLogUpdater.exe. On load the form compares version strings to enable the update
''' button, restores its saved geometry and starts a timer that scrolls a banner. On closing it
''' stores its geometry again.
''' </summary>
Public Class Download_NewLogOSH
    ''' <summary>
    ''' The 60 leading spaces make the text appear to scroll in from the right, because
    ''' TimerMessage_Tick shows ever shorter suffixes of it.
    ''' </summary>
    Dim myText As String = Space(60) & "NewLogOSH update process"
    Private Sub BtnDownload_Click(sender As Object, e As EventArgs) Handles BtnDownload.Click

        ' An old copy is deleted first. If the file is locked, the IOException is taken to mean an
        ' earlier download is still writing it, so the click does nothing more.
        If System.IO.File.Exists(Application.StartupPath & "\NewLogOSHCurrent1.msi") Then   ' file exists
            Try
                System.IO.File.Delete(Application.StartupPath & "\NewLogOSHCurrent1.msi") 'delete file
            Catch ex As System.IO.IOException
                MessageBox.Show("A download is already in progress, please wait until it completes.")
                Exit Sub
            End Try

        End If
        ' A new client is made on each click and is disposed by the completion handler, so no
        ' field keeps it.
        Dim DownloadFile As WebClient = New WebClient()
        AddHandler DownloadFile.DownloadProgressChanged, AddressOf ShowDownloadProgress

        AddHandler DownloadFile.DownloadFileCompleted, AddressOf OnDownloadCompleteCurrent

        ' The base URL comes from ServiceBaseURL, with the given address passed as its default.
        ' The file lands next to the executable, which is the folder the completion message names.
        DownloadFile.DownloadFileAsync(New Uri(ServiceBaseURL("Download", "https://downloads.example") & "/Download/NewLogOSHCurrent1.msi"), Application.StartupPath & "\NewLogOSHCurrent1.msi")

    End Sub
    ''' <summary>
    ''' WebClient raises its async events on the synchronization context captured when the download
    ''' started from the button click. That is why the controls are updated directly here.
    ''' </summary>
    Private Sub ShowDownloadProgress(sender As Object,
                                       e As DownloadProgressChangedEventArgs)
        'Update the progressbar with new value
        ProgressBar1.Value = e.ProgressPercentage
        Label1.Show()

        Label1.Text = "Download in progress..." & e.ProgressPercentage & "%"

    End Sub

    ''' <summary>
    ''' Completion for the update package; the sender is the client created in
    ''' BtnDownloadUpdate_Click.
    ''' </summary>
    Private Sub OnDownloadComplete(sender As Object,
                                    e As AsyncCompletedEventArgs)
        DirectCast(sender, WebClient).Dispose()
        If (Not e.Cancelled AndAlso e.Error Is Nothing) Then
            ProgressBar1.Value = 0
            Label1.Hide()
            ProgressBar1.Maximum = 100
            If ProgressBar1.Maximum = 100 Then
                Dim msg As Int16
                msg = MsgBox("Download completed!" & vbCrLf &
                             " Would you like to install the update now??", MsgBoxStyle.YesNo)
                If msg = vbYes Then
                    ' If the user answers Yes, the updater is started and End then stops this
                    ' application at once.
                    LoadUpdater()
                    End
                Else
                    Exit Sub
                End If

            End If

        Else
            ' A failure is both shown to the user and written to the debug log with the full
            ' exception text.
            MessageBox.Show("Update Download failed" & vbCrLf & vbCrLf & e.Error.ToString)
            DebugLog("Update Download Failed -->", e.Error.ToString)
        End If
    End Sub
    Private Sub OnDownloadCompleteCurrent(sender As Object,
                                    e As AsyncCompletedEventArgs)
        DirectCast(sender, WebClient).Dispose()
        If (Not e.Cancelled AndAlso e.Error Is Nothing) Then
            ProgressBar1.Value = 0
            Label1.Hide()
            ProgressBar1.Maximum = 100
            If ProgressBar1.Maximum = 100 Then
                MsgBox("Download completed!" & vbCrLf & " The file is located in " & Application.StartupPath & vbCrLf & "run this file to reinstall the current version.")
            End If

        Else
            MessageBox.Show("Update Download failed" & vbCrLf & vbCrLf & e.Error.ToString)
            DebugLog("Update Download Failed -->", e.Error.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Starts the updater from the application folder, with that folder as its working directory.
    ''' Its window title is logged only when debugging is on.
    ''' </summary>
    Private Sub LoadUpdater()
        'Load Updater again, but this time, as an updater
        Dim startUpdater As Process
        Dim updaterstartinfo As New ProcessStartInfo

        updaterstartinfo.WorkingDirectory = Application.StartupPath
        updaterstartinfo.FileName = Application.StartupPath & "\NewLogUpdater.exe"
        startUpdater = Process.Start(updaterstartinfo)
        If DebugEnabled = True Then
            DebugLog("LoadUpdater - Loading NewLogUpdater.exe", startUpdater.MainWindowTitle.ToString)

        End If

    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub Download_NewLogOSH_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckforUpdate()
        RestoreWindowPosition()
        TimerMessage.Interval = 120
        TimerMessage.Start()

    End Sub
    ''' <summary>
    ''' Each saved value is stored as text and turned into a number by Val, which yields 0 for
    ''' non-numeric text. The number assigned before each call (195, 105, 253, 608) is passed to
    ''' GetSettings as the fallback.
    ''' </summary>
    Public Sub RestoreWindowPosition()
        '******************************** Window size-position save rounity
        Dim Topz As String = "DownloadTop"
        Dim defString As String

        defString = 195

        Me.Top = Val(GetSettings(Topz, defString))
        Topz = "DownloadLeft"
        defString = 105
        Me.Left = Val(GetSettings(Topz, defString))
        Topz = "DownloadHeight"
        defString = 253
        Me.Height = Val(GetSettings(Topz, defString))
        Topz = "DownloadWidth"
        defString = 608
        Me.Width = Val(GetSettings(Topz, defString))
        '******************************** Window size-position save rounity

    End Sub
    Public Sub SaveWindowPosition()

        '******************************** Window size-position save rounity
        Dim Topz As String
        Dim Topzz As String
        ' Nothing is stored while the form is hidden or minimized, so those states never overwrite
        ' the last normal geometry.
        If Me.Visible = False Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' Top and Left are stored only when positive; a window dragged to Left = -8 keeps the
        ' previously saved left.
        If Me.Top > 0 Then
            Topz = "DownloadTop"
            Topzz = Me.Top
            SaveSettings(Topz, Topzz)
        End If

        If Me.Left > 0 Then
            Topz = "DownloadLeft"
            Topzz = Me.Left
            SaveSettings(Topz, Topzz)
        End If

        Topz = "DownloadHeight"
        Topzz = Me.Height
        SaveSettings(Topz, Topzz)
        Topz = "DownloadWidth"
        Topzz = Me.Width
        SaveSettings(Topz, Topzz)
        '******************************** Window size-position save rounity

    End Sub

    Private Sub BtnDownloadUpdate_Click(sender As Object, e As EventArgs) Handles BtnDownloadUpdate.Click
        If System.IO.File.Exists(Application.StartupPath & "\NewLogOSHUpdate2.msi") Then   ' file exists
            Try
                System.IO.File.Delete(Application.StartupPath & "\NewLogOSHUpdate2.msi") 'delete file
            Catch ex As System.IO.IOException
                MessageBox.Show("A download is already in progress, please wait until it completes.")
                Exit Sub
            End Try

        End If
        Dim DownloadFile As WebClient = New WebClient()
        AddHandler DownloadFile.DownloadProgressChanged, AddressOf ShowDownloadProgress

        AddHandler DownloadFile.DownloadFileCompleted, AddressOf OnDownloadComplete

        DownloadFile.DownloadFileAsync(New Uri(ServiceBaseURL("Download", "https://downloads.example") & "/Download/NewLogOSHUpdate2.msi"), Application.StartupPath & "\NewLogOSHUpdate2.msi")

    End Sub


    Private Sub CheckforUpdate()
        Dim NewVer As Version = Nothing
        Dim CurVer As Version = Nothing
        ' Both strings must parse, and Version compares their parts numerically, so "1.2.10"
        ' counts as newer than "1.2.9". If either parse fails, the update button stays disabled.
        If Version.TryParse(UpdateVersion, NewVer) AndAlso Version.TryParse(CurrentVersion, CurVer) AndAlso NewVer > CurVer Then
            Label2.Text = "New Updates available."
            BtnDownloadUpdate.Enabled = True
        Else
            Label2.Text = "No New Updates available."
            BtnDownloadUpdate.Enabled = False
        End If
        lblServerVer.Text = UpdateVersion
        lblVer.Text = CurrentVersion

    End Sub

    Private Sub Download_NewLogOSH_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        SaveWindowPosition()
    End Sub

    Private Sub TimerMessage_Tick(sender As Object, e As EventArgs) Handles TimerMessage.Tick
        ' The Static value persists across ticks, and each tick (every 120 ms) drops one more
        ' leading character. The banner is 84 characters long, so pos 84 shows an empty string. At
        ' 85 the counter resets, and display restarts at Substring(1).
        Static pos As Integer = 1

        If pos > Me.myText.Length Then
            pos = 0
        Else
            Me.Txtmessage.Text = Me.myText.Substring(pos)
        End If

        pos = pos + 1
    End Sub
End Class
