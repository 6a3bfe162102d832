Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Threading
Partial Public Class ComPortCWw
    Inherits System.Windows.Forms.Form

    '***********************************************************************************
    '***********************************************************************************
    'SendCW
    'invia  i caratteri su buffer e li converte in segnale CW usando il modulo MMVari
    '***********************************************************************************
    '***********************************************************************************

    Private Sub SendCW(ByVal achar As Integer)
        Dim n As Short
        Dim ret As Integer
        ' The clipboard is also where WndProc reads decoder field data, so this empties it before
        ' each symbol is queued.
        Clipboard.Clear()
        ret = DxsoftPutSymToTxBuffer(Chr(achar))
        ' DoEvents lets pending window messages, decoder TX_ON/TX_OFF among them, run between
        ' typed characters.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    '****************************************************************
    'Questo gestore di eventi intercetta i caratteri digitati.
    'Il carattere digitato viene passato tramite il parametro e.KeyChar.
    'Con l'interfaccia Winkey il carattere viene inviato alla seriale,
    'con CWType viene inviato tramite SendCW.
    '****************************************************************
    Private Sub TXWindow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXWindow.KeyPress
        Dim appstring As String = ""

        ' ESC is 27 and Backspace is 8 in the checks below.
        Dim MyAsciiChar As Short = Asc(e.KeyChar)
        Select Case CWInterface

            Case "Winkey"
                If MyAsciiChar = 27 Then AbortCW()  'controlla se hai premuto il tasto ESC
                If MyAsciiChar = 8 Then 'ricevuto Backspace 
                    If Len(TXWindow.Text) > 0 And Sending = False Then
                        TXWindow.Text = TXWindow.Text & e.KeyChar
                    End If
                End If
                ' On the Winkey path a character reaches the serial port only while the decoder
                ' has signalled TX_ON. Carriage returns are written too, even when the box is
                ' empty.
                If Sending = True Then
                    If Len(TXWindow.Text) > 0 Then
                        SerialPort1.Write(e.KeyChar)  'invia i caratteri
                    Else
                        SerialPort1.Write(e.KeyChar) 'trasmetti sempre anche i carriage return per avere qualcosa nella variabile sPrinted nella msg HOSTING del main form
                    End If
                End If
                'Puri da passare a Winkey

            Case "CWType"
                ' On the CWType path Enter returns the keyer to receive and ESC aborts. Any other
                ' key is keyed only while Sending is True.
                If e.KeyChar = ControlChars.Cr And Sending = True Then
                    CWRx()  'su return MMVari switches from TX to RX
                ElseIf e.KeyChar = Chr(27) And Sending = True Then
                    AbortCW()
                ElseIf Sending = True Then
                    SendCW(AscW(e.KeyChar))
                End If
        End Select
    End Sub

    '*******************************************************************************************
    '*******************************************************************************************
    'SENDCWBYTES
    'Sub necessaria solo per le prove con l'interfaccia USB su MSC con Arduino Nano 
    'Invia alla seriale l'equivalente carattere ASCII 
    'in formato carattere utilizzando il formato byte 
    '*******************************************************************************************
    '*******************************************************************************************
    Public Sub Send_Bytes(ByVal message As String)

        ' Send the ASCII byte to the serial port
        If Not IsNumeric(Me.TXWindow.Text) Then
            MsgBox("Attention: you cannot enter chars, but only numbers less than 256", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Info")
            Me.TXWindow.Text = String.Empty
            Me.TXWindow.Focus()
            Exit Sub
        End If

        ' Val("300") is 300, so anything above one byte is rejected before it is written.
        If IsNumeric(Me.TXWindow.Text) And Val(message) > 255 Then
            ' what we got?
            MsgBox("Attention: the number you entered is more than 255", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Info")
            Me.TXWindow.Text = String.Empty
            Me.TXWindow.Focus()
        Else
            ' The array holds indexes 0 and 1. Only index 1 is filled and written, with offset 1
            ' and count 1, so exactly one byte goes out. For example, "65" sends &H41.
            Dim txBuffer(1) As Byte
            Try
                txBuffer(1) = Val(message)
                SerialPort1.Write(txBuffer, 1, 1)
                With Me.RXWindow
                    .SelectionColor = Color.Black
                    .AppendText(Me.TXWindow.Text & vbNewLine)
                    .ScrollToCaret()
                End With
                Me.TXWindow.Text = String.Empty
                Me.TXWindow.Focus()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Info")
            End Try
        End If
    End Sub
    '*******************************************************************************************
    '*******************************************************************************************
    'PARTE NON USATA DEL PROGRAMMA MA MEMORIZZATA PER EVENTUALI SPUNTI FUTURI:
    'CONVERTINTTOCHAR E CONVERTCHARTOINT 
    'Conversione da carattere a byte su finestra di ricezione 
    'Conversione da byte a carattere su finestra di invio
    'e invio in formato carattere utilizzando il formato byte 
    '*******************************************************************************************
    '*******************************************************************************************
    Private Sub Convert_Char_to_Int()
        Try
            ' And is evaluated before Or, so text that sorts above "~" is rejected whatever
            ' IsNumeric returns. The comparisons here are between strings.
            If IsNumeric(Me.TXWindow.Text) And Me.TXWindow.Text < "!" Or Me.TXWindow.Text > "~" Then
                MsgBox("Attention: you can enter only chars under the UTF8 encoding", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Info")
                Me.TXWindow.Text = String.Empty
                Me.TXWindow.Focus()
            Else
                SerialPort1.Write(Me.TXWindow.Text)
                With Me.RXWindow
                    .SelectionColor = Color.Black
                    .AppendText(Me.TXWindow.Text & vbNewLine)
                    .ScrollToCaret()
                End With

                Me.TXWindow.Text = String.Empty
                Me.TXWindow.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Info")
        End Try
    End Sub

    Public Sub Convert_Int_to_Char(ByVal message As String)
        Try
            If Not IsNumeric(Me.TXWindow.Text) Then
                Me.TXWindow.Text = String.Empty
                Me.TXWindow.Focus()
            End If
            ' With Option Strict Off the text is converted to a number for these comparisons. Text
            ' that cannot convert throws and ends in the Catch with the "only integers" message.
            ' The accepted range is 33 to 126, e.g. "65" sends &H41.
            If IsNumeric(Me.TXWindow.Text) And Me.TXWindow.Text < 33 Or Me.TXWindow.Text > 126 Or Me.TXWindow.Text > 256 Then
                MsgBox("Attention: you can only enter integers between 33 and 126", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Info")
                Me.TXWindow.Text = String.Empty
                Me.TXWindow.Focus()
            Else
                ' Send the ASCII byte to the serial port
                Dim txBuffer(1) As Byte
                txBuffer(1) = Val(message)
                SerialPort1.Write(txBuffer, 1, 1)
                With Me.RXWindow
                    .SelectionColor = Color.Black
                    .AppendText(Me.TXWindow.Text & vbNewLine)
                    .ScrollToCaret()
                End With
                Me.TXWindow.Text = String.Empty
                Me.TXWindow.Focus()
            End If
        Catch ex As Exception
            MsgBox("Attention: you cannot enter chars, but only integers", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Info")
        End Try
    End Sub

    '****************************************************************************************
    '****************************************************************************************
    'LETTURA E VISUALIZZAZIONE SULLO SCHERMO DEL DATO RICEVUTO DALLA PORTA SERIALE
    'Riceve un input dalla seriale (un byte alla volta) e lo inserisce in RTB
    'Il gestore di eventi associato a SerialPort.DataReceived avviene su un thread separato.
    'Il gestore di eventi ora chiama la Sub updateRTB
    '****************************************************************************************
    '****************************************************************************************
    Private Delegate Sub myDelegate()

    Private Sub DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' DataReceived runs on a worker thread of the serial port, so the read and the RichTextBox
        ' update are marshalled to the UI thread; Invoke blocks that worker until updateRTB
        ' returns.
        RXWindow.Invoke(New myDelegate(AddressOf updateRTB))
    End Sub

    'aggiunge il testo ricevuto alla ctrRichTextBox
    Public Sub updateRTB()
        Try
            With Me.RXWindow

                ' Display modes: 1 is the received text in red, 2 is each byte value followed by a
                ' carriage return in green, 3 is one byte value per line in blue, and 4 is each received chunk
                ' followed by a carriage return in maroon.
                If Me.RadioButton1.Checked Then
                    'Reads string from input buffer (seriale)
                    .SelectionColor = Color.Red
                    .AppendText(Me.SerialPort1.ReadExisting())
                    .ScrollToCaret()
                ElseIf Me.RadioButton2.Checked Then
                    .SelectionColor = Color.Green
                    ' Reads byte of character from buffer as an integer
                    Do While Me.SerialPort1.BytesToRead > 0
                        .AppendText(Me.SerialPort1.ReadByte)
                        .AppendText(vbCr)
                    Loop
                    Me.TXWindow.Text = String.Empty
                    Me.TXWindow.Focus()
                    .ScrollToCaret()
                ElseIf Me.RadioButton3.Checked Then
                    .SelectionColor = Color.Blue
                    ' Reads byte of character from buffer as an integer and displays it on its own line
                    Do While Me.SerialPort1.BytesToRead > 0
                        .AppendText(Me.SerialPort1.ReadByte & vbNewLine)
                    Loop
                    Me.TXWindow.Text = String.Empty
                    Me.TXWindow.Focus()
                    .ScrollToCaret()
                ElseIf Me.RadioButton4.Checked Then
                    .SelectionColor = Color.Maroon
                    .AppendText(Me.SerialPort1.ReadExisting())
                    .AppendText(vbCr)
                    Me.TXWindow.Text = String.Empty
                    Me.TXWindow.Focus()
                    .ScrollToCaret()
                End If
            End With
        Catch ex As Exception
            MsgBox("Data reading error", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            ' Unread input is dropped after a failed read, so the next event starts from fresh
            ' data.
            SerialPort1.DiscardInBuffer()
        End Try
    End Sub

    Private Sub chkMMVARIKeyingLineRTS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' RTS and DTR keying are exclusive: checking one clears the other.
        If ConfigurationsOSH.chkMMVARIKeyingLineRTS.Checked = True Then
            ConfigurationsOSH.chkMMVARIKeyingLineDTR.Checked = False
        End If
    End Sub

    Private Sub chkMMVARIKeyingLineDTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ConfigurationsOSH.chkMMVARIKeyingLineDTR.Checked = True Then
            ConfigurationsOSH.chkMMVARIKeyingLineRTS.Checked = False
        End If
    End Sub


    Private Sub TimeGetTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeGetTime.Tick
        ' The status label mirrors the rig selected in the configuration form on every tick.
        ToolStripStatusLabel1.Text = ConfigurationsOSH.ComboRTX.Text
        ' Mono never raises DataReceived, so what the open port has received is read here too.
        If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then updateRTB()
    End Sub

    Public Function ValidateComPort(ByVal port As String) As Boolean

        If Me.SerialPort1 Is Nothing Then Return False
        Dim lstByteResponse As List(Of Byte)
        lstByteResponse = FillBuffer()
        ' Reads frames until one carries &HE0, &H94, &H3 at indexes 2 to 4. Every frame read here
        ' must therefore hold at least five bytes, including the &HFD terminator.
        Do Until lstByteResponse(2) = &HE0 And
        lstByteResponse(3) = &H94 And
        lstByteResponse(4) = &H3
            lstByteResponse = FillBuffer()
        Loop
        Dim bAnswer As List(Of Byte)
        bAnswer = lstByteResponse
        Return True
    End Function

    Private Function FillBuffer() As List(Of Byte)
        Dim bCommmand As New List(Of Byte)
        ' The mask with 255 keeps the value in 0–255 before CByte. ReadByte blocks until a byte
        ' arrives or the port's ReadTimeout throws.
        Dim btemp As Byte = CByte(Me.SerialPort1.ReadByte() And 255)
        Do Until btemp = &HFD
            bCommmand.Add(btemp)
            btemp = CByte(Me.SerialPort1.ReadByte() And 255)
        Loop
        ' The &HFD terminator is kept as the last element, so a frame such as FE FE E0 94 03 FD
        ' comes back with all six bytes.
        bCommmand.Add(btemp)
        Return bCommmand
    End Function


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.RXWindow.Clear()     ' clear rxtextbox
        Me.TXWindow.Clear()
        Me.RXWindow.Refresh()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        'this subroutine is called when this form receives a Windows message.  
        Select Case m.Msg
            '@@@@@@@@@@@@@@@@@@@
            'cwGet messages
            '@@@@@@@@@@@@@@@@@@@
            'cwGet uses the COPYDATASTRUCT message to send data.
            '@@@@@@@@@@@@@@@@@@@
            Case ModuleCW.cwGmsg    'if this is the cwGet message

                ' For messages with the cwGmsg ID, LParam gives the kind of message. Only LParam 0
                ' carries a control command, and it comes in WParam.
                Select Case m.LParam    'figure out which subtype of message it is from lParam


                    Case 0  'if lParam = 0 then this is cw control message
                        'from the MSDN help file... The wParam value contains the control command.  
                        'It can be one of these      
                        '==========================================================
                        ' TX_OFF     110
                        ' TX_ON      111
                        ' PAUSE_ON         101
                        ' PAUSE_OFF         100
                        '==========================================================
                        Select Case m.WParam    'figure out which command it is, for interests sake.

                            Case 110    'TX_OFF
                                ' Sending is shared through ModuleCW, and TXWindow_KeyPress keys
                                ' nothing while it is False. Only TX_ON and TX_OFF from the
                                ' decoder change it here.
                                ModuleCW.Sending = False  'tell all threads not to send (since the control buttons will be disabled)
                                Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "TX_OFF message.  wParam is: " & m.WParam.ToString & _
                                    "  lParam is: " & m.LParam.ToString & vbCrLf
                                ' Putting SelectionStart at the end keeps the newest log entry at
                                ' the caret.
                                Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)

                                ' The acknowledgement echoes the same WParam with 1 back to the
                                ' decoder window cwGhw. Every recognised kind below does the same.
                                SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.

                            Case 111    'TX_ON
                                ModuleCW.Sending = True  'tell all threads to go ahead and send
                                Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "TX_ON message.  wParam is: " & m.WParam.ToString & _
                                    "  lParam is: " & m.LParam.ToString & vbCrLf
                                Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                                SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.

                            Case 100    'PAUSE_OFF
                                Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "PAUSE_OFF message.  wParam is: " & m.WParam.ToString & _
                                    "  lParam is: " & m.LParam.ToString & vbCrLf
                                Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                                SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.

                            Case 101    'PAUSE_ON
                                Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "PAUSE_ON message.  wParam is: " & m.WParam.ToString & _
                                    "  lParam is: " & m.LParam.ToString & vbCrLf
                                Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                                SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                        End Select
                    ' LParam values 12 and 4 are both logged as CALL.
                    Case 12, 4   'if lParam = 12 then this is a CALL message
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "CALL message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 128    'NAME
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "NAME message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 1048576    'NUMBER
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "NUMBER message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 64    'RST
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "RST message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 256    'QTH
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "QTH message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 4096    'STATE
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "STATE message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 2048    'GRID
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "GRID message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 8192 'IOTA
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "IOTA message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 512    'QSLVia
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "QSLVia message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 1024    'NOTES
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "NOTES message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 8    'MODE
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "MODE message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 129    'right now cwGet only sends a burst of these when it "updates" to cwTypeForm.  "N" commmand
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "N message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 0  'if LParam = 0 then the message is in response to a FIELDS CLEAR message from cwGet.
                        'put the info into the txtMessages box.
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "SAVE message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    Case 164
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "CLEAR FIELDS message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString & " ... " & Clipboard.GetText 'get some info from cwGet
                        Me.txtMessages.SelectionStart = Len(Me.txtMessages.Text)
                        SendMessage(ModuleCW.cwGhw, ModuleCW.SendMsgToCwget, m.WParam, 1) 'echo the message back to tell cwGet you got it.
                    ' Unrecognised kinds are logged only and get no acknowledgement.
                    Case Else
                        Me.txtMessages.Text = Me.txtMessages.Text & vbCrLf & "Undefined message.  wParam is: " & m.WParam.ToString & _
                            "  lParam is: " & m.LParam.ToString 'get some info from cwGet
                End Select
        End Select

        ' The base WndProc must run for every message, decoder ones included, or painting, closing
        ' and the rest of the form's normal handling stop.
        MyBase.WndProc(m)       'be sure and call the original WndProc
    End Sub


    Private Sub CWGetTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CWGetTimer.Tick
        'checks for incoming characters from the CW decoder and does stuff with them.
        Dim asyc As Integer = ModuleCW.DxsoftGetSymFromRxBuffer(1)
        ' -1 means no decoded symbol is waiting. Each tick appends at most one symbol, so the
        ' timer interval limits how fast decoded text appears.
        If asyc <> -1 Then
            Debug.Print(Chr(asyc))

            Me.Cursor = Cursors.Arrow 'reset hourglass cursor set when decoding complete from top of routine

            Me.RXWindow.ScrollBars = RichTextBoxScrollBars.Both
            Me.RXWindow.WordWrap = True

            Me.RXWindow.SelectionColor = RXTextcolor
            ' The caret is moved to the end with RXTextcolor set before the append, so each
            ' decoded character gets that colour and is shown in upper case.
            Me.RXWindow.SelectionLength = 1
            Me.RXWindow.HideSelection = False
            Me.RXWindow.SelectionStart = Me.RXWindow.Text.Length
            Me.RXWindow.AppendText(UCase(Chr(asyc)))

        End If

        ' IsWindow returns 0 once the decoder's window handle is gone. The timer is stopped before
        ' Close so the tick does not run again on a closing form.
        If ModuleCW.IsWindow(ModuleCW.cwGhw) = 0 Then
            Me.CWGetTimer.Enabled = False
            Me.Close()
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' PostMessage does not wait, so both decoder-side windows are
        ' asked to close as this form goes away.
        PostMessage(ModuleCW.cwGhw, WM_CLOSE, 0, 0)
        PostMessage(ModuleCW.cwThw, WM_CLOSE, 0, 0)
    End Sub
End Class
