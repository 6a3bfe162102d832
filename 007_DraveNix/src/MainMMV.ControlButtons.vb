' Handles clicks on the form's modem control buttons and its receive-carrier combo box, passing
' each choice to the MMVARI control. Most choices are also stored through SaveSettings. The four
' bandpass buttons share one handler: it reads each button's index from its Tag and passes it to
' SetBPF. SetBPF keeps at most one of those buttons lit and builds a custom filter around the
' current receive center. The TX buttons either send the text in TXWindow and key up through
' SetTX, or go back to receive through SetRX.
Option Strict Off
Imports System.Threading
Imports System.Data.SQLite
Imports NDde.Client
Imports GMap.NET ' add reference "GMap.NET.Core.dll" and "GMap.NET.WindowsForms.dll" and sqlite

Partial Public Class MainMMV
    Inherits Form

    Private Sub BtnAFC_OnLButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAFC.OnLButtonClick
        ' AFC for channel 0 follows the button's toggle state, and red text shows it is on.
        MMVARI.set_bAFC(0, BtnAFC.CtlState)
        If (BtnAFC.CtlState = True) Then BtnAFC.TextColor = Color.Red
        If (BtnAFC.CtlState = False) Then BtnAFC.TextColor = Color.Black
        SaveSettings("MMVARIPSKAfcState", BtnAFC.CtlState)
    End Sub

    Private Sub BtnBPF_OnLButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBPF0.OnLButtonClick, BtnBPF1.OnLButtonClick, BtnBPF2.OnLButtonClick, BtnBPF3.OnLButtonClick
        'parse the tag property for the Index number since the 3rd bpf button crashes the designer.
        Dim BtnClicked As AxMMVARILib.AxXMMVBtn 'cast pointer for click event
        ' If sender is not an AxXMMVBtn, tagValue stays 0, so SetBPF(0) runs. With Option Strict
        ' Off, the Object Tag is converted implicitly to Integer.
        Dim tagValue As Integer
        Dim buttonValue As Short
        If TypeOf sender Is AxMMVARILib.AxXMMVBtn Then
            BtnClicked = DirectCast(sender, AxMMVARILib.AxXMMVBtn)
            tagValue = BtnClicked.Tag
        End If
        buttonValue = CShort(tagValue)
        SetBPF(buttonValue)
    End Sub

    ''' <summary>
    ''' Indexes 0 to 3 choose a filter width, and red text marks the selected button. Pressing a red
    ''' button again deletes the filter and saves &amp;HA. Index 10 turns every button off. Any
    ''' other index does nothing. Exceptions are caught and dropped, so the button changes already
    ''' made stay as they are.
    ''' </summary>
    Sub SetBPF(ByVal Index As Short)
        Try

            'get center of screen loction and set bPF by KW rather than freq.
            Select Case Index
                Case 0
                    ' Whether a button is selected is read from its text color, not from CtlState.
                    If BtnBPF0.TextColor = System.Drawing.Color.Black Then
                        BtnBPF1.TextColor = System.Drawing.Color.Black
                        BtnBPF1.CtlState = False
                        BtnBPF2.TextColor = System.Drawing.Color.Black
                        BtnBPF2.CtlState = False
                        BtnBPF3.TextColor = System.Drawing.Color.Black
                        BtnBPF3.CtlState = False
                        BtnBPF0.TextColor = System.Drawing.Color.Red
                        BtnBPF0.CtlState = True

                        ' The filter spans the receive center of channel 0 plus or minus a
                        ' half-width. For a center of 1500, index 0 (±500) gives 1000 to 2000.
                        ' Index 1 (±250) gives 1250 to 1750, index 2 (±125) gives 1375 to 1625,
                        ' and index 3 (±50) gives 1450 to 1550.
                        dblF1 = CInt(MMVARI.get_wRxCenter(CShort(0))) - 500
                        dblF2 = CInt(MMVARI.get_wRxCenter(CShort(0))) + 500
                        MMVARI.CreateCustomFilterByKW(2, 388, dblF1, dblF2, 80)
                        ' When a button is active, its Index is saved as a Short. The off paths
                        ' save the string form of &HA, which is 10.
                        SaveSettings("MMVARInBPF", Index)
                    Else
                        MMVARI.DeleteCustomFilter()
                        BtnBPF0.TextColor = System.Drawing.Color.Black
                        BtnBPF0.CtlState = False
                        ' &HA is 10, the same value that the Case 10 branch treats as "all off".
                        SaveSettings("MMVARInBPF", CStr(&HA))
                    End If
                Case 1
                    If BtnBPF1.TextColor = System.Drawing.Color.Black Then
                        BtnBPF1.TextColor = System.Drawing.Color.Red
                        BtnBPF1.CtlState = True
                        BtnBPF2.TextColor = System.Drawing.Color.Black
                        BtnBPF2.CtlState = False
                        BtnBPF3.TextColor = System.Drawing.Color.Black
                        BtnBPF3.CtlState = False
                        BtnBPF0.TextColor = System.Drawing.Color.Black
                        BtnBPF0.CtlState = False

                        dblF1 = CInt(MMVARI.get_wRxCenter(CShort(0))) - 250
                        dblF2 = CInt(MMVARI.get_wRxCenter(CShort(0))) + 250
                        MMVARI.CreateCustomFilterByKW(2, 388, dblF1, dblF2, 80)
                        SaveSettings("MMVARInBPF", Index)
                    Else
                        MMVARI.DeleteCustomFilter()
                        BandpassOnOff = False
                        BtnBPF1.TextColor = System.Drawing.Color.Black
                        BtnBPF1.CtlState = False
                        SaveSettings("MMVARInBPF", CStr(&HA))
                    End If
                Case 2
                    If BtnBPF2.TextColor = System.Drawing.Color.Black Then
                        BtnBPF1.TextColor = System.Drawing.Color.Black
                        BtnBPF1.CtlState = False
                        BtnBPF2.TextColor = System.Drawing.Color.Red
                        BtnBPF2.CtlState = True
                        BtnBPF3.TextColor = System.Drawing.Color.Black
                        BtnBPF3.CtlState = False
                        BtnBPF0.TextColor = System.Drawing.Color.Black
                        BtnBPF0.CtlState = False

                        dblF1 = CInt(MMVARI.get_wRxCenter(CShort(0))) - 125
                        dblF2 = CInt(MMVARI.get_wRxCenter(CShort(0))) + 125
                        MMVARI.CreateCustomFilterByKW(2, 388, dblF1, dblF2, 80)
                        SaveSettings("MMVARInBPF", Index)
                    Else
                        MMVARI.DeleteCustomFilter()
                        BtnBPF2.TextColor = System.Drawing.Color.Black
                        BtnBPF2.CtlState = False
                        SaveSettings("MMVARInBPF", CStr(&HA))
                    End If
                Case 3
                    If BtnBPF3.TextColor = System.Drawing.Color.Black Then
                        BtnBPF1.TextColor = System.Drawing.Color.Black
                        BtnBPF1.CtlState = False
                        BtnBPF2.TextColor = System.Drawing.Color.Black
                        BtnBPF2.CtlState = False
                        BtnBPF3.TextColor = System.Drawing.Color.Red
                        BtnBPF3.CtlState = True
                        BtnBPF0.TextColor = System.Drawing.Color.Black
                        BtnBPF0.CtlState = False

                        dblF1 = CInt(MMVARI.get_wRxCenter(CShort(0))) - 50
                        dblF2 = CInt(MMVARI.get_wRxCenter(CShort(0))) + 50
                        MMVARI.CreateCustomFilterByKW(2, 388, dblF1, dblF2, 80)
                        SaveSettings("MMVARInBPF", Index)
                    Else
                        MMVARI.DeleteCustomFilter()
                        BtnBPF3.TextColor = System.Drawing.Color.Black
                        BtnBPF3.CtlState = False
                        SaveSettings("MMVARInBPF", CStr(&HA))
                    End If
                ' Clears the filter and all four buttons regardless of which one is lit. This
                ' matches the value 10 that the off paths save.
                Case 10
                    MMVARI.DeleteCustomFilter()
                    BtnBPF1.TextColor = System.Drawing.Color.Black
                    BtnBPF1.CtlState = False
                    BtnBPF2.TextColor = System.Drawing.Color.Black
                    BtnBPF2.CtlState = False
                    BtnBPF3.TextColor = System.Drawing.Color.Black
                    BtnBPF3.CtlState = False
                    BtnBPF0.TextColor = System.Drawing.Color.Black
                    BtnBPF0.CtlState = False
                    SaveSettings("MMVARInBPF", CStr(&HA))

            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnNET_OnLButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNET.OnLButtonClick
        ' bNET follows the toggle, and green text shows it is on.
        MMVARI.bNET = BtnNET.CtlState
        If (BtnNET.CtlState = True) Then BtnNET.TextColor = Color.Green
        If (BtnNET.CtlState = False) Then BtnNET.TextColor = Color.Black
        SaveSettings("MMVARIPSKNetState", BtnNET.CtlState)
    End Sub

    Private Sub BtnTX_OnLButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTX.OnLButtonClick

        ' When the button reads as on, any text in TXWindow is queued and transmit starts.
        ' Otherwise the form returns to receive.
        If (BtnTX.CtlState = True) Then
            If TXWindow.Text <> "" Then
                ' Empty text is not sent, but SetTX still runs.
                MMVARI.SendText((TXWindow.Text))
            End If
            ' The transmit selection position is reset to 0 before SetTX is called.
            g_dwXmitSelPos = 0
            SetTX()
        Else
            SetRX()
        End If
    End Sub

    ''' <summary>
    ''' Clears bTX, the TX text and the buffer count without calling SetRX.
    ''' </summary>
    Private Sub AbortTX()
        'Don't go to receive mode.
        MMVARI.bTX = False
        TXWindow.Text = ""
        MMVARI.wBufferCount = CShort(0)
    End Sub

    Private Sub BtnTX_OnRButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTX.OnRButtonClick
        ' A right click calls SetTX(4) on the MMVARI control directly, bypassing the form's own
        ' SetTX.
        MMVARI.SetTX(CShort(4))
    End Sub

    Private Sub BtnTXOFF_OnLButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTXOFF.OnLButtonClick
        ' After SetRX, the buffer count is zeroed, and both TX buttons are set off with the
        ' caption restored to "TX".
        SetRX()
        MMVARI.wBufferCount = CShort(0)
        BtnTX.Caption = "TX"
        BtnTX.CtlState = False
        BtnTXOFF.CtlState = False
    End Sub

    Private Sub CBRX_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBRX.SelectedIndexChanged
        ' Val reads the leading number in the combo text, so text that does not start with a
        ' number gives 0. CShort throws for values outside the Short range.
        MMVARI.set_wRxCarrier(CShort(0), CShort(Val(CBRX.Text)))
    End Sub

End Class
