' Records audio through the Windows MCI command-string interface and plays it back. Start opens a
' waveaudio device under the alias "capture", begins recording and starts a timer that shows the
' elapsed count. Stop halts the timer, asks for a folder, saves the capture there as a WAV file
' and closes the device. Play hands the saved path to SoundPlayer. The alias must be opened by
' Start before Stop's save and close commands can act on it.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Media
Public Class SoundRecorder

    ''' <summary>
    ''' Returns zero on success and a nonzero MCI error code otherwise; every call here passes no
    ''' reply buffer.
    ''' </summary>
    <DllImport("winmm.dll")> Private Shared Function mciSendString(ByVal command As String, ByVal buffer As StringBuilder, ByVal bufferSize As Integer, ByVal hwndCallback As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Set only after a save returns zero, so Play uses the most recently saved file.
    ''' </summary>
    Private FLocation As String
    ''' <summary>
    ''' Elapsed-time counters, reset by Start and advanced once per timer tick.
    ''' </summary>
    Private hh, mm, ss As Integer

    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStop.Click

        ' Save recorded sound capture
        Dim FileSave As New FolderBrowserDialog
        TimerSound.Stop()

        btnStop.Enabled = False  ' set stop button disable
        BtnStart.Enabled = True  ' set start button enable
        ProgressBar1.Visible = False
        Try
            If FileSave.ShowDialog() = DialogResult.OK Then
                ' The name is fixed, so every save targets ham.wav in whichever folder is chosen.
                Dim SavePath As String = FileSave.SelectedPath & "\ham.wav"
                ' Quotes around the path let MCI accept folder names that contain spaces.
                If mciSendString("save capture " & Chr(34) & SavePath & Chr(34), Nothing, 0, CType(0, IntPtr)) = 0 Then
                    FLocation = SavePath
                    MsgBox("Your audio has been recorded " & SavePath, MsgBoxStyle.Information, " Audio Recorder")
                Else
                    MsgBox("Unable to save sound file " & SavePath, MsgBoxStyle.Exclamation, "Audio Recorder")
                End If
            End If
            ' Runs whether the dialog was confirmed or cancelled, so a cancelled save ends the
            ' capture without keeping it.
            mciSendString("close capture", Nothing, 0, CType(0, IntPtr))

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    Private Sub BtnPlay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPlay.Click
        Dim myPlayer As New SoundPlayer
        Try
            myPlayer.SoundLocation = FLocation
            myPlayer.Play()
        Catch ex As Exception
            MsgBox("Unable to play sound file " & ex.Message, MsgBoxStyle.Exclamation, "Audio Recorder")
        End Try

    End Sub

    Private Sub SoundRecorder_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ProgressBar1.Visible = False
        btnStop.Enabled = False  ' set stop button disable at the start 
        BtnStart.Enabled = True
    End Sub

    Private Sub TimerSound_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSound.Tick
        ss += 1
        Dim strSS, strMM, strHH As String

        ' Carry example: at 00:00:59 the next tick makes ss 60, which rolls over to 00:01:00.
        If ss = 60 Then
            ss = 0
            mm += 1
            If mm >= 60 Then
                mm = 0
                hh += 1
            End If
        End If

        ' Pads each part to two digits, e.g. hh=3, mm=7, ss=12 displays 03:07:12.
        If hh < 10 Then
            strHH = "0" & hh
        Else
            strHH = CStr(hh)
        End If

        If mm < 10 Then
            strMM = "0" & mm
        Else
            strMM = CStr(mm)
        End If

        If ss < 10 Then
            strSS = "0" & ss
        Else
            strSS = CStr(ss)
        End If

        LblDuration.Text = strHH & ":" & strMM & ":" & strSS
    End Sub

    Private Sub BtnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStart.Click
        btnStop.Enabled = True ' we wanted to enable stop button.
        BtnStart.Enabled = False ' disable start button
        Try

            '' open  new windows audio
            Dim i As Integer = mciSendString("open new type waveaudio alias capture", Nothing, 0, CType(0, IntPtr))
            ' The return codes are only written to the console; the controls and timer still start
            ' even if open or record returns nonzero.
            Console.WriteLine(i)
            i = mciSendString("record capture", Nothing, 0, CType(0, IntPtr))
            Console.WriteLine(i)

            ProgressBar1.Visible = True
            LblDuration.Text = "00:00:00"
            hh = 0
            mm = 0
            ss = 0
            TimerSound.Start()
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub
End Class
