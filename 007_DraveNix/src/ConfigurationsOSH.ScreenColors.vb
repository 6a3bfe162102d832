' Three click handlers let the user pick theme colors from color swatches on this settings form.
' Each handler opens the form's single shared ColorDialog, seeded with the swatch's current
' BackColor. If the user accepts, it paints the swatch, copies the color onto a fixed list of
' controls on other forms, and stores the color through SaveSettings under its own key. Cancelling
' changes nothing and saves nothing. Any exception is caught and sent to DebugLog, so the user
' never sees an error from these handlers.
Imports Telerik.WinControls.UI
Imports System.Data.SQLite

Partial Public Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the background color of the logging form's entry fields and its mode and band buttons.
    ''' The swatch's own BackColor is both the preview and the seed for the next dialog, so
    ''' reopening the dialog starts from the last accepted color.
    ''' </summary>
    Private Sub mainTextBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mainTextBox.Click
        ' If an assignment throws partway through, the controls painted before it keep the new
        ' color and the rest keep the old one. SaveSettings is never reached in that case, so the
        ' stored value also stays the old one.
        Try
            ' Seeding the dialog means that pressing OK without changing anything simply reapplies
            ' the color already shown.
            ColorDialog.Color = mainTextBox.BackColor
            ' Only DialogResult.OK applies the color. Cancel or closing the dialog returns another
            ' result and skips both the painting and the save.
            If (ColorDialog.ShowDialog() = DialogResult.OK) Then
                Me.mainTextBox.BackColor = ColorDialog.Color
                NewLogSQLite.txtOPCALL.BackColor = ColorDialog.Color
                NewLogSQLite.TXTOPNAME.BackColor = ColorDialog.Color
                NewLogSQLite.TXTCQZONE.BackColor = ColorDialog.Color
                NewLogSQLite.TXTITUZONE.BackColor = ColorDialog.Color
                NewLogSQLite.TXTRSTSENT.BackColor = ColorDialog.Color
                NewLogSQLite.TXTRSTRCVD.BackColor = ColorDialog.Color
                NewLogSQLite.TXTMODE.BackColor = ColorDialog.Color
                NewLogSQLite.TXTSUBMODE.BackColor = ColorDialog.Color
                NewLogSQLite.TXTFreqID.BackColor = ColorDialog.Color
                NewLogSQLite.TXTBAND.BackColor = ColorDialog.Color
                NewLogSQLite.TXTNote.BackColor = ColorDialog.Color
                NewLogSQLite.TxtTimeON.BackColor = ColorDialog.Color
                NewLogSQLite.TxtTimeOFF.BackColor = ColorDialog.Color
                NewLogSQLite.txtQSODATE.BackColor = ColorDialog.Color
                NewLogSQLite.TxtQSOdataOFF.BackColor = ColorDialog.Color
                NewLogSQLite.TXTMYCalsign.BackColor = ColorDialog.Color
                NewLogSQLite.TXTMYGRIDSQUARE.BackColor = ColorDialog.Color
                NewLogSQLite.TXTGRIDSQUARE.BackColor = ColorDialog.Color
                ' The mode buttons take their background from this swatch, while MainText_Click
                ' sets their text color. Together the two swatches decide how readable these
                ' buttons are.
                NewLogSQLite.BtnUSB1.BackColor = ColorDialog.Color
                NewLogSQLite.BtnUSB.BackColor = ColorDialog.Color
                NewLogSQLite.BtnLSB1.BackColor = ColorDialog.Color
                NewLogSQLite.BtnLSB.BackColor = ColorDialog.Color
                NewLogSQLite.BtnRTTY1.BackColor = ColorDialog.Color
                NewLogSQLite.BtnRTTY.BackColor = ColorDialog.Color
                NewLogSQLite.BtnCW1.BackColor = ColorDialog.Color
                NewLogSQLite.BtnCW.BackColor = ColorDialog.Color
                NewLogSQLite.BtnAM1.BackColor = ColorDialog.Color
                NewLogSQLite.BtnAM.BackColor = ColorDialog.Color
                NewLogSQLite.BtnFM1.BackColor = ColorDialog.Color
                NewLogSQLite.BtnFM.BackColor = ColorDialog.Color
                ' The band buttons get only a background here. MainText_Click does not set their
                ' foreground, so their text color is whatever the designer gave them.
                NewLogSQLite.btn160m.BackColor = ColorDialog.Color
                NewLogSQLite.Btn80m.BackColor = ColorDialog.Color
                NewLogSQLite.btn40m.BackColor = ColorDialog.Color
                NewLogSQLite.Btn30m.BackColor = ColorDialog.Color
                NewLogSQLite.btn20m.BackColor = ColorDialog.Color
                NewLogSQLite.Btn17m.BackColor = ColorDialog.Color
                NewLogSQLite.Btn15m.BackColor = ColorDialog.Color
                NewLogSQLite.Btn12m.BackColor = ColorDialog.Color
                NewLogSQLite.Btn10m.BackColor = ColorDialog.Color
                NewLogSQLite.Btn6m.BackColor = ColorDialog.Color
                NewLogSQLite.Btn2m.BackColor = ColorDialog.Color
                NewLogSQLite.Btnuhf.BackColor = ColorDialog.Color

                ' The save runs after every control has been painted, so a stored value always
                ' matches a color that was fully applied. ToArgb packs alpha, red, green and blue
                ' into one signed 32-bit Integer, and any opaque color therefore gives a negative
                ' number. For example, opaque white becomes &HFFFFFFFF and is saved as "-1", and
                ' opaque pure red (FF,FF,00,00) is saved as "-65536".
                SaveSettings("MainTextBox", ColorDialog.Color.ToArgb().ToString)
            End If
        Catch ex As Exception
            ' The message and stack trace are joined with " - " into one log entry. The exception
            ' is not rethrown, so the click just ends quietly.
            DebugLog("MainTextBox_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Here the swatch's BackColor only previews the chosen color. The color itself is applied as
    ''' ForeColor, that is text color, to labels, group boxes, buttons, check boxes and a menu item
    ''' across five other forms.
    ''' </summary>
    Private Sub MainText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainText.Click
        Try
            ' This uses the same ColorDialog instance as the other two handlers, so it must be
            ' reseeded here. Otherwise the dialog would open on whatever color another swatch last
            ' chose.
            ColorDialog.Color = MainText.BackColor
            If (ColorDialog.ShowDialog() = DialogResult.OK) Then
                MainText.BackColor = ColorDialog.Color
                ' Text color for the captions of the logging form.
                NewLogSQLite.Label2.ForeColor = ColorDialog.Color
                NewLogSQLite.Label3.ForeColor = ColorDialog.Color
                NewLogSQLite.Label4.ForeColor = ColorDialog.Color
                NewLogSQLite.Label5.ForeColor = ColorDialog.Color
                NewLogSQLite.Label6.ForeColor = ColorDialog.Color
                NewLogSQLite.Label7.ForeColor = ColorDialog.Color
                NewLogSQLite.Label8.ForeColor = ColorDialog.Color
                NewLogSQLite.Label9.ForeColor = ColorDialog.Color
                NewLogSQLite.Label10.ForeColor = ColorDialog.Color
                NewLogSQLite.Label11.ForeColor = ColorDialog.Color
                NewLogSQLite.Label12.ForeColor = ColorDialog.Color
                ' btnTimeOn is listed among the labels and gets the same text color, even though
                ' it is not named as a label.
                NewLogSQLite.btnTimeOn.ForeColor = ColorDialog.Color
                NewLogSQLite.Label16.ForeColor = ColorDialog.Color

                NewLogSQLite.Label1.ForeColor = ColorDialog.Color
                NewLogSQLite.Label18.ForeColor = ColorDialog.Color
                NewLogSQLite.Label15.ForeColor = ColorDialog.Color
                NewLogSQLite.Label14.ForeColor = ColorDialog.Color
                NewLogSQLite.Label13.ForeColor = ColorDialog.Color
                NewLogSQLite.LblModeRig1.ForeColor = ColorDialog.Color

                NewLogSQLite.Label35.ForeColor = ColorDialog.Color
                NewLogSQLite.LblMODErig2.ForeColor = ColorDialog.Color
                NewLogSQLite.Label36.ForeColor = ColorDialog.Color
                NewLogSQLite.Lblgiorno.ForeColor = ColorDialog.Color

                NewLogSQLite.Lbldata.ForeColor = ColorDialog.Color
                NewLogSQLite.LblMese.ForeColor = ColorDialog.Color
                NewLogSQLite.LblOra.ForeColor = ColorDialog.Color
                NewLogSQLite.Lblzone.ForeColor = ColorDialog.Color
                NewLogSQLite.LBLaNTENNA.ForeColor = ColorDialog.Color
                NewLogSQLite.LblAntenna2.ForeColor = ColorDialog.Color
                NewLogSQLite.Label37.ForeColor = ColorDialog.Color

                NewLogSQLite.LblUTC.ForeColor = ColorDialog.Color
                NewLogSQLite.Label63.ForeColor = ColorDialog.Color
                NewLogSQLite.Label62.ForeColor = ColorDialog.Color
                NewLogSQLite.Label17.ForeColor = ColorDialog.Color
                NewLogSQLite.Label60.ForeColor = ColorDialog.Color
                ' On a GroupBox, ForeColor changes the caption text. Because ForeColor is an
                ' ambient property in Windows Forms, it also reaches any child control that has no
                ' ForeColor of its own.
                NewLogSQLite.GroupBox3.ForeColor = ColorDialog.Color
                NewLogSQLite.GroupBox1.ForeColor = ColorDialog.Color
                NewLogSQLite.Band.ForeColor = ColorDialog.Color
                NewLogSQLite.GroupBox6.ForeColor = ColorDialog.Color
                NewLogSQLite.GroupBox8.ForeColor = ColorDialog.Color
                NewLogSQLite.GroupBox4.ForeColor = ColorDialog.Color
                NewLogSQLite.GroupBox5.ForeColor = ColorDialog.Color

                ' These are the same mode buttons that mainTextBox_Click paints as background, so
                ' here they get the matching text color.
                NewLogSQLite.BtnUSB1.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnUSB.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnLSB1.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnLSB.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnRTTY1.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnRTTY.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnCW1.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnCW.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnAM1.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnAM.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnFM1.ForeColor = ColorDialog.Color
                NewLogSQLite.BtnFM.ForeColor = ColorDialog.Color
                ' The ADIF import menu item is recolored along with the labels so that it follows
                ' the same theme.
                NewLogSQLite.mnuImportADIF.ForeColor = ColorDialog.Color

                'DigitalContestMode
                DigitalContestMode.BandRTX1.ForeColor = ColorDialog.Color
                ' These four controls get their background from TextDigitalcontest_Click. This
                ' handler and that one together set their text and background pair.
                DigitalContestMode.BANDRTX2.ForeColor = ColorDialog.Color
                DigitalContestMode.RadioButton1.ForeColor = ColorDialog.Color
                DigitalContestMode.RadioButton2.ForeColor = ColorDialog.Color

                ' The LoggerOSH label list is written out by hand. A label added to that form
                ' keeps its designer color unless a line for it is added here.
                LoggerOSH.Label57.ForeColor = ColorDialog.Color
                LoggerOSH.Label1.ForeColor = ColorDialog.Color
                LoggerOSH.Label2.ForeColor = ColorDialog.Color
                LoggerOSH.Label3.ForeColor = ColorDialog.Color
                LoggerOSH.Label4.ForeColor = ColorDialog.Color
                LoggerOSH.Label5.ForeColor = ColorDialog.Color
                LoggerOSH.Label6.ForeColor = ColorDialog.Color
                LoggerOSH.Label56.ForeColor = ColorDialog.Color
                LoggerOSH.Label8.ForeColor = ColorDialog.Color
                LoggerOSH.Label9.ForeColor = ColorDialog.Color
                LoggerOSH.Label14.ForeColor = ColorDialog.Color
                LoggerOSH.Label16.ForeColor = ColorDialog.Color
                LoggerOSH.Label18.ForeColor = ColorDialog.Color
                LoggerOSH.Label15.ForeColor = ColorDialog.Color
                LoggerOSH.Label17.ForeColor = ColorDialog.Color
                LoggerOSH.Label19.ForeColor = ColorDialog.Color
                LoggerOSH.Label21.ForeColor = ColorDialog.Color
                LoggerOSH.Label22.ForeColor = ColorDialog.Color
                LoggerOSH.Label24.ForeColor = ColorDialog.Color
                LoggerOSH.Label26.ForeColor = ColorDialog.Color
                LoggerOSH.Label28.ForeColor = ColorDialog.Color
                LoggerOSH.Label23.ForeColor = ColorDialog.Color
                LoggerOSH.Label25.ForeColor = ColorDialog.Color
                LoggerOSH.Label27.ForeColor = ColorDialog.Color
                LoggerOSH.Label29.ForeColor = ColorDialog.Color
                LoggerOSH.Label13.ForeColor = ColorDialog.Color
                LoggerOSH.Label48.ForeColor = ColorDialog.Color
                LoggerOSH.Label50.ForeColor = ColorDialog.Color
                LoggerOSH.Label51.ForeColor = ColorDialog.Color
                LoggerOSH.Label54.ForeColor = ColorDialog.Color
                LoggerOSH.Label55.ForeColor = ColorDialog.Color
                LoggerOSH.Label33.ForeColor = ColorDialog.Color
                LoggerOSH.Label35.ForeColor = ColorDialog.Color
                LoggerOSH.Label39.ForeColor = ColorDialog.Color
                LoggerOSH.Label44.ForeColor = ColorDialog.Color
                LoggerOSH.Label53.ForeColor = ColorDialog.Color
                LoggerOSH.Label52.ForeColor = ColorDialog.Color
                LoggerOSH.Label46.ForeColor = ColorDialog.Color

                ' Like every other group here, these assignments are unconditional. A label whose
                ' designer color should survive must not appear in this list.
                LoggerOSH.Label42.ForeColor = ColorDialog.Color
                LoggerOSH.Label41.ForeColor = ColorDialog.Color
                LoggerOSH.Label37.ForeColor = ColorDialog.Color
                LoggerOSH.Label58.ForeColor = ColorDialog.Color

                LoggerOSH.Label10.ForeColor = ColorDialog.Color
                LoggerOSH.Label11.ForeColor = ColorDialog.Color
                LoggerOSH.Label12.ForeColor = ColorDialog.Color
                LoggerOSH.Label20.ForeColor = ColorDialog.Color
                LoggerOSH.Label30.ForeColor = ColorDialog.Color
                LoggerOSH.Label31.ForeColor = ColorDialog.Color
                LoggerOSH.Label32.ForeColor = ColorDialog.Color
                LoggerOSH.Label34.ForeColor = ColorDialog.Color
                LoggerOSH.Label36.ForeColor = ColorDialog.Color
                LoggerOSH.Label38.ForeColor = ColorDialog.Color
                LoggerOSH.Label7.ForeColor = ColorDialog.Color

                LoggerOSH.Label64.ForeColor = ColorDialog.Color
                LoggerOSH.Label65.ForeColor = ColorDialog.Color
                LoggerOSH.Label66.ForeColor = ColorDialog.Color
                LoggerOSH.Label67.ForeColor = ColorDialog.Color
                LoggerOSH.Label47.ForeColor = ColorDialog.Color
                LoggerOSH.Label45.ForeColor = ColorDialog.Color

                'LOTW
                LotW.Label8.ForeColor = ColorDialog.Color
                ' LotW gets the color on its labels, check boxes and two group boxes. The group
                ' boxes pass it down to children that have no ForeColor of their own.
                LotW.Label7.ForeColor = ColorDialog.Color
                LotW.Label5.ForeColor = ColorDialog.Color
                LotW.Label6.ForeColor = ColorDialog.Color
                LotW.chkLOTWManualImport.ForeColor = ColorDialog.Color
                LotW.chkLOTWAutoImport.ForeColor = ColorDialog.Color
                LotW.Label11.ForeColor = ColorDialog.Color
                LotW.Label12.ForeColor = ColorDialog.Color
                LotW.Label13.ForeColor = ColorDialog.Color
                LotW.chkTurnOffDupeChecking.ForeColor = ColorDialog.Color
                LotW.chkAlwaysSendtoLOTW.ForeColor = ColorDialog.Color
                LotW.Label15.ForeColor = ColorDialog.Color
                LotW.GroupBox4.ForeColor = ColorDialog.Color
                LotW.GroupBox5.ForeColor = ColorDialog.Color

                'EQSL
                EQSL.Label5.ForeColor = ColorDialog.Color
                ' The EQSL labels and its send check box are included so that this form matches
                ' the others.
                EQSL.Label6.ForeColor = ColorDialog.Color
                EQSL.Label3.ForeColor = ColorDialog.Color
                EQSL.Label4.ForeColor = ColorDialog.Color
                EQSL.Label1.ForeColor = ColorDialog.Color
                EQSL.chkAlwaysSendtoeQSL.ForeColor = ColorDialog.Color
                EQSL.Label2.ForeColor = ColorDialog.Color

                ' This key is "MainTextColor", not the swatch's name, unlike the key "MainTextBox"
                ' used by the first handler. Anything that reads the setting back must use this
                ' exact key.
                SaveSettings("MainTextColor", ColorDialog.Color.ToArgb().ToString)
            End If
        Catch ex As Exception
            DebugLog("MainText_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' This handler covers only the digital contest form. It sets the background of the two radio
    ''' buttons and the two band controls whose text color MainText_Click sets.
    ''' </summary>
    Private Sub TextDigitalcontest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextDigitalcontest.Click
        Try
            ' Reseeding from this swatch keeps the dialog from opening on a color picked by
            ' another handler.
            ColorDialog.Color = TextDigitalcontest.BackColor
            If (ColorDialog.ShowDialog() = DialogResult.OK) Then
                TextDigitalcontest.BackColor = ColorDialog.Color
                DigitalContestMode.RadioButton1.BackColor = ColorDialog.Color
                DigitalContestMode.RadioButton2.BackColor = ColorDialog.Color
                DigitalContestMode.BandRTX1.BackColor = ColorDialog.Color
                DigitalContestMode.BANDRTX2.BackColor = ColorDialog.Color
                ' The color is stored as its ARGB Integer in decimal text under
                ' "DigitalContestMainColor", in the same format as the other two keys.
                SaveSettings("DigitalContestMainColor", ColorDialog.Color.ToArgb().ToString)
            End If
        Catch ex As Exception
            ' The log entry is labelled with this handler's name, so the three handlers' failures
            ' can be told apart in the log.
            DebugLog("TextDigitalcontest_Click - Error", ex.Message & " - " & ex.StackTrace)
        End Try
    End Sub

End Class
