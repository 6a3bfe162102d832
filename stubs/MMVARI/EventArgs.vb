' Stand-in for the MMVARI ActiveX controls: the event argument types of the AxMMVARI and AxXMMVView wrappers.
Namespace AxMMVARILib

    Public Class _DMMVARIEvents_OnDrawFFTEvent
        Inherits EventArgs
    End Class

    Public Class _DMMVARIEvents_OnDrawWaveEvent
        Inherits EventArgs
    End Class

    Public Class _DMMVARIEvents_OnModeEvent
        Public nIndex As Short
        Public mIndex As Short
        Public Sub New(nIndex As Short, mIndex As Short)
            Me.nIndex = nIndex : Me.mIndex = mIndex
        End Sub
    End Class

    Public Class _DMMVARIEvents_OnNETEvent
        Public bNET As Integer
        Public Sub New(bNET As Integer)
            Me.bNET = bNET
        End Sub
    End Class

    Public Class _DMMVARIEvents_OnRxCharEvent
        Public nIndex As Short
        Public strChar As String
        Public Sub New(nIndex As Short, strChar As String)
            Me.nIndex = nIndex : Me.strChar = strChar
        End Sub
    End Class

    Public Class _DMMVARIEvents_OnSpeedEvent
        Public nIndex As Short
        Public dblSpeed As Double
        Public Sub New(nIndex As Short, dblSpeed As Double)
            Me.nIndex = nIndex : Me.dblSpeed = dblSpeed
        End Sub
    End Class

    Public Class _DMMVARIEvents_OnTxCarrierEvent
        Public wFreq As Short
        Public Sub New(wFreq As Short)
            Me.wFreq = wFreq
        End Sub
    End Class

    Public Class _DMMVARIEvents_OnRxCarrierEvent
        Public nIndex As Short
        Public wFreq As Short
        Public Sub New(nIndex As Short, wFreq As Short)
            Me.nIndex = nIndex : Me.wFreq = wFreq
        End Sub
    End Class

    Public Class _DMMVARIEvents_OnTimingEvent
        Public nIndex As Short
        Public wUnit As Short
        Public dwTiming As Integer
        Public Sub New(nIndex As Short, wUnit As Short, dwTiming As Integer)
            Me.nIndex = nIndex : Me.wUnit = wUnit : Me.dwTiming = dwTiming
        End Sub
    End Class

    Public Class _DMMVARIEvents_OnTxStateEvent
        Public wState As Short
        Public Sub New(wState As Short)
            Me.wState = wState
        End Sub
    End Class

    Public Class _DMMVARIEvents_OnPTTEvent
        Public wTX As Short
        Public Sub New(wTX As Short)
            Me.wTX = wTX
        End Sub
    End Class

    ''' <summary>Mouse events of the waterfall/spectrum view: frequency under the mouse (Hz) and the window position.</summary>
    Public Class XMMVViewMouseEvent
        Public wFreq As Short
        Public wX As Short
        Public wY As Short
        Public Sub New(wFreq As Short, wX As Short, wY As Short)
            Me.wFreq = wFreq : Me.wX = wX : Me.wY = wY
        End Sub
    End Class

    Public Class _DXMMVViewEvents_OnLMouseMoveEvent
        Inherits XMMVViewMouseEvent
        Public Sub New(f As Short, x As Short, y As Short)
            MyBase.New(f, x, y)
        End Sub
    End Class

    Public Class _DXMMVViewEvents_OnLMouseUpEvent
        Inherits XMMVViewMouseEvent
        Public Sub New(f As Short, x As Short, y As Short)
            MyBase.New(f, x, y)
        End Sub
    End Class

    Public Class _DXMMVViewEvents_OnRMouseDownEvent
        Inherits XMMVViewMouseEvent
        Public Sub New(f As Short, x As Short, y As Short)
            MyBase.New(f, x, y)
        End Sub
    End Class

    Public Class _DXMMVViewEvents_OnWindowsLMouseDownEvent
        Inherits XMMVViewMouseEvent
        Public Sub New(f As Short, x As Short, y As Short)
            MyBase.New(f, x, y)
        End Sub
    End Class

    Public Class _DXMMVViewEvents_OnWindowsMouseMoveEvent
        Inherits XMMVViewMouseEvent
        Public Sub New(f As Short, x As Short, y As Short)
            MyBase.New(f, x, y)
        End Sub
    End Class

    Public Class _DXMMVViewEvents_OnWindowsLMouseUpEvent
        Inherits XMMVViewMouseEvent
        Public Sub New(f As Short, x As Short, y As Short)
            MyBase.New(f, x, y)
        End Sub
    End Class

End Namespace
