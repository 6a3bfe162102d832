' Stand-in for the MMVARI ActiveX controls: holder of the controls' indexed (per channel / per slot) properties.
' The OCX exposes them as parameterised properties (wRxCarrier(0) = ..., ColorWater(i) = ...); here they are
' fields of this type, so the set_/get_ methods of the wrappers can stand beside them.
Namespace AxMMVARILib
    Public Class ChannelValues(Of T)
        Private ReadOnly values As New Dictionary(Of Integer, T)
        Private ReadOnly changed As Action(Of Integer, T)

        Public Sub New(Optional onChange As Action(Of Integer, T) = Nothing)
            changed = onChange
        End Sub

        Default Public Property Item(index As Integer) As T
            Get
                Dim v As T = Nothing
                values.TryGetValue(index, v)
                Return v
            End Get
            Set(value As T)
                values(index) = value
                If changed IsNot Nothing Then changed(index, value)
            End Set
        End Property
    End Class
End Namespace
