' Stand-in for the MMVARI ActiveX display controls (AxXMMVView waterfall/spectrum, AxXMMVLvl level meter,
' AxXMMVBtn latching button). Plain controls: they hold what the program sets, paint a blank view, and
' turn mouse clicks into the controls' events (frequency = wBaseFreq + x * wWidthFreq / Width). A left
' click on the view tunes the RX carrier of the modem whose handle it was last given in Draw.
Namespace AxMMVARILib

    Public Class AxXMMVView
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Event OnLMouseMove(sender As Object, e As _DXMMVViewEvents_OnLMouseMoveEvent)
        Public Event OnLMouseUp(sender As Object, e As _DXMMVViewEvents_OnLMouseUpEvent)
        Public Event OnRMouseDown(sender As Object, e As _DXMMVViewEvents_OnRMouseDownEvent)
        Public Event OnWindowsLMouseDown(sender As Object, e As _DXMMVViewEvents_OnWindowsLMouseDownEvent)
        Public Event OnWindowsMouseMove(sender As Object, e As _DXMMVViewEvents_OnWindowsMouseMoveEvent)
        Public Event OnWindowsLMouseUp(sender As Object, e As _DXMMVViewEvents_OnWindowsLMouseUpEvent)

        Public Property OcxState As AxHost.State
        Public Property wType As Short
        Public Property wCursorFreq As Short
        Public Property wWidthFreq As Short = 3000
        Public Property wBaseFreq As Short
        Public Property wMouseNotch As Short
        Public Property dwFreqHz As Integer
        Public Property bLSB As Boolean
        Public Property bAttachMouse As Boolean
        Public Property bHighQuality As Boolean
        Public Property bShowSubChannelMarkers As Boolean
        Public Property bWindowsMouseEvent As Boolean
        Public ReadOnly ColorWater As New ChannelValues(Of Integer)
        Public ReadOnly ColorFFT As New ChannelValues(Of Integer)
        Public ReadOnly wWaterLevel As New ChannelValues(Of Short)

        Private modem As AxMMVARI

        Public Sub Draw(handle As Integer)
            modem = TryCast(FromHandle(New IntPtr(handle)), AxMMVARI)
            Invalidate()
        End Sub

        Public Sub DrawWave(handle As Integer)
            Invalidate()
        End Sub

        Public Sub ClearWater()
            Invalidate()
        End Sub

        Private Function FreqAt(x As Integer) As Short
            If Width <= 0 Then Return wBaseFreq
            Return CShort(wBaseFreq + CLng(x) * wWidthFreq \ Width)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim f = FreqAt(e.X)
            If e.Button = MouseButtons.Right Then
                RaiseEvent OnRMouseDown(Me, New _DXMMVViewEvents_OnRMouseDownEvent(f, CShort(e.X), CShort(e.Y)))
            ElseIf bWindowsMouseEvent Then
                RaiseEvent OnWindowsLMouseDown(Me, New _DXMMVViewEvents_OnWindowsLMouseDownEvent(f, CShort(e.X), CShort(e.Y)))
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim f = FreqAt(e.X)
            If e.Button = MouseButtons.Left Then RaiseEvent OnLMouseMove(Me, New _DXMMVViewEvents_OnLMouseMoveEvent(f, CShort(e.X), CShort(e.Y)))
            If bWindowsMouseEvent Then RaiseEvent OnWindowsMouseMove(Me, New _DXMMVViewEvents_OnWindowsMouseMoveEvent(f, CShort(e.X), CShort(e.Y)))
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim f = FreqAt(e.X)
            If modem IsNot Nothing Then modem.set_wRxCarrier(0, f)
            RaiseEvent OnLMouseUp(Me, New _DXMMVViewEvents_OnLMouseUpEvent(f, CShort(e.X), CShort(e.Y)))
            If bWindowsMouseEvent Then RaiseEvent OnWindowsLMouseUp(Me, New _DXMMVViewEvents_OnWindowsLMouseUpEvent(f, CShort(e.X), CShort(e.Y)))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(Color.Black)
            If wWidthFreq > 0 AndAlso Width > 0 Then
                Dim x = CInt(CLng(wCursorFreq - wBaseFreq) * Width \ wWidthFreq)
                e.Graphics.DrawLine(Pens.Yellow, x, 0, x, Height)
            End If
            MyBase.OnPaint(e)
        End Sub
    End Class

    Public Class AxXMMVLvl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property OcxState As AxHost.State

        Public Sub Draw(handle As Integer, channel As Integer)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(Color.Black)
            MyBase.OnPaint(e)
        End Sub
    End Class

    Public Class AxXMMVBtn
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Event OnLButtonClick(sender As Object, e As EventArgs)
        Public Event OnRButtonClick(sender As Object, e As EventArgs)

        Private _state As Boolean
        Private _caption As String = ""
        Private _textColor As Color = Color.Black

        Public Property OcxState As AxHost.State

        ''' <summary>Latched (pressed) state; a left click toggles it before OnLButtonClick.</summary>
        Public Property CtlState As Boolean
            Get
                Return _state
            End Get
            Set(value As Boolean)
                _state = value : Invalidate()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : Invalidate()
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return _textColor
            End Get
            Set(value As Color)
                _textColor = value : Invalidate()
            End Set
        End Property

        ''' <summary>A left click as the user makes it.</summary>
        Public Sub PerformClick()
            CtlState = Not CtlState
            RaiseEvent OnLButtonClick(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button = MouseButtons.Right Then
                RaiseEvent OnRButtonClick(Me, EventArgs.Empty)
            ElseIf e.Button = MouseButtons.Left Then
                PerformClick()
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(If(_state, SystemColors.ControlDark, SystemColors.Control))
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, If(_state, Border3DStyle.Sunken, Border3DStyle.Raised))
            ' Without a caption (the OCX kept it in its saved state) the control's name without "Btn" stands in.
            TextRenderer.DrawText(e.Graphics, If(_caption <> "", _caption, Name.Replace("Btn", "").Replace("btn", "")), Font, ClientRectangle, _textColor)
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
