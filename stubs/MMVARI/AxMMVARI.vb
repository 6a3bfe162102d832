' Stand-in for the MMVARI ActiveX modem control (AxMMVARILib.AxMMVARI of MMVARI.ocx, a sound-card modem).
' A device, so a plain stand-in: it holds the settings the program sets, returns its mode list,
' turns text it is told to send into OnTxState/OnPTT events (the sent text collects in SentText, "the air",
' and is appended to MMVARI.sent.txt beside the program), and turns text fed to it with FeedRx (what a sound
' card would have decoded) into OnRxChar events. Once active it reports its carriers, raises OnDrawFFT and
' receives on channel 0 the text of MMVARI.rx.txt beside the program (the file is read, then deleted).
Namespace AxMMVARILib

    Public Class AxMMVARI
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private Shared ReadOnly Modes As String() = {"GMSK", "FSK", "FSK-W", "BPSK", "bpsk", "rtty-L", "rtty-U", "mfsk-L", "mfsk-U", "qpsk-L", "qpsk-U"}
        Private ReadOnly txBuffer As New System.Text.StringBuilder
        Private WithEvents txTimer As New Timer With {.Interval = 50}
        Private WithEvents rxTimer As New Timer With {.Interval = 200}
        Private Shared ReadOnly RxFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MMVARI.rx.txt")
        Private Shared ReadOnly SentFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MMVARI.sent.txt")
        Private _bTX As Boolean
        Private _bNET As Boolean
        Private _wTxCarrier As Short = 1500
        Private ReadOnly modeOf As New Dictionary(Of Integer, String)

        Public Event OnDrawFFT(sender As Object, e As _DMMVARIEvents_OnDrawFFTEvent)
        Public Event OnDrawWave(sender As Object, e As _DMMVARIEvents_OnDrawWaveEvent)
        Public Event OnMode(sender As Object, e As _DMMVARIEvents_OnModeEvent)
        Public Event OnNET(sender As Object, e As _DMMVARIEvents_OnNETEvent)
        Public Event OnRxChar(sender As Object, e As _DMMVARIEvents_OnRxCharEvent)
        Public Event OnSpeed(sender As Object, e As _DMMVARIEvents_OnSpeedEvent)
        Public Event OnTxCarrier(sender As Object, e As _DMMVARIEvents_OnTxCarrierEvent)
        Public Event OnRxCarrier(sender As Object, e As _DMMVARIEvents_OnRxCarrierEvent)
        Public Event OnTiming(sender As Object, e As _DMMVARIEvents_OnTimingEvent)
        Public Event OnTxState(sender As Object, e As _DMMVARIEvents_OnTxStateEvent)
        Public Event OnPTT(sender As Object, e As _DMMVARIEvents_OnPTTEvent)

        ''' <summary>Everything transmitted so far (the stand-in's "air").</summary>
        Public SentText As String = ""

        Public Property OcxState As AxHost.State
        Public Property strVersion As String = "stand-in 1.0"
        ''' <summary>True starts the modem: it reports its carriers, then draws and receives on its timer.</summary>
        Public Property bActive As Boolean
            Get
                Return rxTimer.Enabled
            End Get
            Set(value As Boolean)
                rxTimer.Enabled = value
                If Not value Then Return
                RaiseEvent OnRxCarrier(Me, New _DMMVARIEvents_OnRxCarrierEvent(0, wRxCarrier(0)))
                RaiseEvent OnTxCarrier(Me, New _DMMVARIEvents_OnTxCarrierEvent(_wTxCarrier))
            End Set
        End Property
        Public bAFC As Boolean ' a field: the wrapper also has set_bAFC(channel, value)
        Public Property bReqRX As Boolean
        Public Property bCOMFSK As Boolean
        Public Property strPTTPort As String = "None"
        Public Property strSoundID As String = "-1,-1"
        Public Property wSoundCH As Short
        Public Property wCollectType As Short
        Public Property wFFTType As Short
        Public Property dblTxShift As Double = 170
        Public ReadOnly bPTTLines As New ChannelValues(Of Integer)
        Public ReadOnly wRxCarrier As ChannelValues(Of Short)
        Private ReadOnly afcOf As New ChannelValues(Of Boolean)
        Private ReadOnly uosOf As New ChannelValues(Of Integer)
        Private ReadOnly rxShiftOf As New ChannelValues(Of Double)

        Public Sub New()
            wRxCarrier = New ChannelValues(Of Short)(Sub(i, v) RaiseEvent OnRxCarrier(Me, New _DMMVARIEvents_OnRxCarrierEvent(CShort(i), v)))
            wRxCarrier(0) = 1500
        End Sub

        Public ReadOnly Property dwHandle As Integer
            Get
                Return Handle.ToInt32()
            End Get
        End Property

        Public ReadOnly Property wModeMax As Short
            Get
                Return CShort(Modes.Length)
            End Get
        End Property

        Public Property bNET As Boolean
            Get
                Return _bNET
            End Get
            Set(value As Boolean)
                _bNET = value
                RaiseEvent OnNET(Me, New _DMMVARIEvents_OnNETEvent(If(value, 1, 0)))
            End Set
        End Property

        Public Property wTxCarrier As Short
            Get
                Return _wTxCarrier
            End Get
            Set(value As Short)
                _wTxCarrier = value
                RaiseEvent OnTxCarrier(Me, New _DMMVARIEvents_OnTxCarrierEvent(value))
            End Set
        End Property

        ''' <summary>Characters waiting to be sent; setting 0 drops them.</summary>
        Public Property wBufferCount As Short
            Get
                Return CShort(txBuffer.Length)
            End Get
            Set(value As Short)
                If value = 0 Then txBuffer.Clear()
            End Set
        End Property

        ''' <summary>True keys the transmitter (PTT on, state TX); False returns to receive at once.</summary>
        Public Property bTX As Boolean
            Get
                Return _bTX
            End Get
            Set(value As Boolean)
                If value = _bTX Then Return
                _bTX = value
                If value Then
                    RaiseEvent OnPTT(Me, New _DMMVARIEvents_OnPTTEvent(1))
                    RaiseEvent OnTxState(Me, New _DMMVARIEvents_OnTxStateEvent(1))
                    txTimer.Start()
                Else
                    txTimer.Stop()
                    bReqRX = False
                    RaiseEvent OnTxState(Me, New _DMMVARIEvents_OnTxStateEvent(0))
                    RaiseEvent OnPTT(Me, New _DMMVARIEvents_OnPTTEvent(0))
                End If
            End Set
        End Property

        Public Function get_strModeList(index As Short) As String
            If index < 0 OrElse index >= Modes.Length Then Return ""
            Return Modes(index)
        End Function

        Public Function get_strMode(channel As Short) As String
            Dim m As String = Nothing
            If Not modeOf.TryGetValue(channel, m) Then m = "BPSK"
            Return m
        End Function

        Public Sub set_strMode(channel As Short, mode As String)
            Dim index = Array.IndexOf(Modes, mode)
            If index < 0 Then Return
            modeOf(channel) = mode
            RaiseEvent OnMode(Me, New _DMMVARIEvents_OnModeEvent(channel, CShort(index)))
        End Sub

        Public Sub set_dblSpeed(channel As Short, speed As Double)
            RaiseEvent OnSpeed(Me, New _DMMVARIEvents_OnSpeedEvent(channel, speed))
        End Sub

        Public Sub set_wRxCarrier(channel As Short, freq As Short)
            wRxCarrier(channel) = freq
        End Sub

        Public Sub set_bAFC(channel As Short, value As Boolean)
            afcOf(channel) = value
            If channel = 0 Then bAFC = value
        End Sub

        Public Sub set_bUOS(channel As Short, value As Integer)
            uosOf(channel) = value
        End Sub

        Public Sub set_dblRxShift(channel As Short, shift As Double)
            rxShiftOf(channel) = shift
        End Sub

        Public Function get_wRxCenter(channel As Short) As Short
            Return wRxCarrier(channel)
        End Function

        ''' <summary>Signal to noise in dB; no sound card here, so no signal.</summary>
        Public Function get_wSN(channel As Short) As Short
            Return 0
        End Function

        Public Sub SendText(text As String)
            For Each ch In text
                SendChar(AscW(ch))
            Next
        End Sub

        Public Sub SendChar(code As Integer)
            If code = 8 Then
                If txBuffer.Length > 0 Then txBuffer.Length -= 1 Else If SentText.Length > 0 Then SentText = SentText.Substring(0, SentText.Length - 1)
            Else
                txBuffer.Append(ChrW(code))
            End If
        End Sub

        ''' <summary>4 = send a tone (state 4).</summary>
        Public Sub SetTX(mode As Short)
            _bTX = True
            RaiseEvent OnPTT(Me, New _DMMVARIEvents_OnPTTEvent(1))
            RaiseEvent OnTxState(Me, New _DMMVARIEvents_OnTxStateEvent(mode))
        End Sub

        Public Property CustomFilter As Double()

        Public Sub CreateCustomFilterByKW(type As Integer, tap As Integer, f1 As Double, f2 As Double, att As Double)
            CustomFilter = New Double() {f1, f2}
        End Sub

        Public Sub DeleteCustomFilter()
            CustomFilter = Nothing
        End Sub

        Public Sub DeleteNotch(index As Short)
        End Sub

        ''' <summary>Sends what is buffered; with bReqRX set, returns to receive once the buffer is empty.</summary>
        Public Sub Pump()
            If Not _bTX Then Return
            If txBuffer.Length > 0 Then
                SentText &= txBuffer.ToString()
                IO.File.AppendAllText(SentFile, txBuffer.ToString())
                txBuffer.Clear()
            ElseIf bReqRX Then
                bTX = False
            End If
        End Sub

        Private Sub txTimer_Tick(sender As Object, e As EventArgs) Handles txTimer.Tick
            Pump()
        End Sub

        Private Sub rxTimer_Tick(sender As Object, e As EventArgs) Handles rxTimer.Tick
            RaiseEvent OnDrawFFT(Me, New _DMMVARIEvents_OnDrawFFTEvent())
            If Not IO.File.Exists(RxFile) Then Return
            Dim text = IO.File.ReadAllText(RxFile)
            IO.File.Delete(RxFile)
            FeedRx(text)
        End Sub

        ''' <summary>What the sound card would have decoded on channel 0: raised as OnRxChar, one character each.</summary>
        Public Sub FeedRx(text As String)
            For Each ch In text
                RaiseEvent OnRxChar(Me, New _DMMVARIEvents_OnRxCharEvent(0, ch.ToString()))
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(Color.DimGray)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then txTimer.Dispose() : rxTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
