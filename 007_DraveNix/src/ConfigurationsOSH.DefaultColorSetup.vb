' Restores the program's default color scheme across several windows when a button on this
' configuration form is clicked. One handler reaches the other windows by name and gives many of
' their controls the theme's active caption color as background. It gives many others the theme's
' hot-track color as text color. It then stores both colors through SaveSettings as ARGB integers
' written as strings, under the keys "MainColor", "MainTextColor" and "DigitalContestMainColor".
' Nothing is read or returned; the only state touched is the controls themselves and whatever
' SaveSettings persists.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports System.Data.SQLite

Partial Public Class ConfigurationsOSH
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every color here is a SystemColors value, so it is resolved from the current Windows theme
    ''' at the moment of the click; the same click under another theme paints and saves different
    ''' numbers. The handler ignores sender and e, and repeating the click gives the same result.
    ''' </summary>
    Private Sub BtnDefaultColorSetup_Click(sender As Object, e As EventArgs) Handles BtnDefaultColorSetup.Click
        ' These three controls on this form get the same defaults that are saved below. MainColor
        ' takes the background later stored under "MainColor". MainText and TextDigitalcontest
        ' take the text color later stored under "MainTextColor" and "DigitalContestMainColor".
        ' This keeps the form's own color fields in step with what is persisted.
        MainColor.BackColor = SystemColors.ActiveCaption
        MainText.BackColor = SystemColors.HotTrack
        TextDigitalcontest.BackColor = SystemColors.HotTrack
        ' In Windows Forms, BackColor on a container is inherited by every child control that has
        ' no BackColor of its own. Setting it on NewLogSQLite therefore covers those children. The
        ' explicit assignments that follow replace colors on controls that carry their own value,
        ' which would otherwise keep an earlier scheme.
        NewLogSQLite.BackColor = SystemColors.ActiveCaption
        ' The panels are set one by one because a panel with its own color hides the form's color
        ' from everything inside it.
        NewLogSQLite.Rig1TopPanel.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Rig2TopPanel.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Panel1.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.mnuImportADIF.BackColor = SystemColors.ActiveCaption
        ' Both variants of each mode button, for example BtnUSB1 and BtnUSB, are reset so neither
        ' keeps an old color. Most of these buttons get the matching text color further down. The
        ' band buttons from btn160m to Btnuhf receive only this background and their text color is
        ' never assigned here.
        NewLogSQLite.BtnSETRig1.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.ButtonSETrig2.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.btnSave.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.btnRefresh.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.ButtonEXIT.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnRXRig1.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnRXrig2.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnUSB1.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnUSB.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnLSB1.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnLSB.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnRTTY1.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnRTTY.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnCW1.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnCW.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnAM1.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnAM.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnFM1.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.BtnFM.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.btn160m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Btn80m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.btn40m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Btn30m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.btn20m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Btn17m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Btn15m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Btn12m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Btn10m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Btn6m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Btn2m.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.Btnuhf.BackColor = SystemColors.ActiveCaption
        ' The entry fields receive only a background; their ForeColor is never assigned in this
        ' handler, so whatever text color they already have stays against the new background.
        NewLogSQLite.txtOPCALL.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTOPNAME.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTCQZONE.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTITUZONE.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTRSTSENT.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTRSTRCVD.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTMODE.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTSUBMODE.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTFreqID.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTBAND.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTNote.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TxtTimeON.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TxtTimeOFF.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.txtQSODATE.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TxtQSOdataOFF.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTMYCalsign.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTMYGRIDSQUARE.BackColor = SystemColors.ActiveCaption
        NewLogSQLite.TXTGRIDSQUARE.BackColor = SystemColors.ActiveCaption
        ' Download_NewLogOSH and EQSL are reset only at form level, so their children change only
        ' where they have no BackColor of their own. The EQSL labels get their text color further
        ' down.
        Download_NewLogOSH.BackColor = SystemColors.ActiveCaption
        EQSL.BackColor = SystemColors.ActiveCaption

        ' On LoggerOSH the form, GroupBox1 and a chosen set of labels get the background
        ' explicitly. Labels not listed keep their own background if one was set on them,
        ' otherwise they follow the form.
        LoggerOSH.BackColor = SystemColors.ActiveCaption
        LoggerOSH.GroupBox1.BackColor = SystemColors.ActiveCaption


        LoggerOSH.Label57.BackColor = SystemColors.ActiveCaption


        LoggerOSH.Label1.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label2.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label3.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label4.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label5.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label6.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label56.BackColor = SystemColors.ActiveCaption

        LoggerOSH.Label8.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label9.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label14.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label16.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label18.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label15.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label17.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label19.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label21.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label22.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label24.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label26.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label28.BackColor = SystemColors.ActiveCaption

        LoggerOSH.Label23.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label25.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label27.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label29.BackColor = SystemColors.ActiveCaption

        LoggerOSH.Label13.BackColor = SystemColors.ActiveCaption


        LoggerOSH.Label48.BackColor = SystemColors.ActiveCaption


        LoggerOSH.Label50.BackColor = SystemColors.ActiveCaption


        LoggerOSH.Label51.BackColor = SystemColors.ActiveCaption


        LoggerOSH.Label54.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label55.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label33.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label35.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label39.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label44.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label53.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label52.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label46.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label42.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label41.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label37.BackColor = SystemColors.ActiveCaption
        LoggerOSH.Label58.BackColor = SystemColors.ActiveCaption
        ' LotW and LOTWImportDif get only a form-level background; the LotW labels, check boxes
        ' and group boxes get their text color further down.
        LotW.BackColor = SystemColors.ActiveCaption

        LOTWImportDif.BackColor = SystemColors.ActiveCaption


        ' The stored value is Color.ToArgb written as a decimal string, a signed 32-bit integer
        ' with alpha in the top byte. Any opaque color has alpha 255, so the number is negative:
        ' opaque blue (R 0, G 0, B 255) is 0xFF0000FF, stored as -16776961. Rebuilding the color
        ' needs a signed Integer parse passed to Color.FromArgb. The result is a plain ARGB color,
        ' no longer a system color, so it does not follow later theme changes.
        SaveSettings("MainColor", SystemColors.ActiveCaption.ToArgb().ToString)


        ' Text colors start here. Labels are set individually because ForeColor, like BackColor,
        ' passes from a parent only to controls that have no value of their own.
        NewLogSQLite.Label2.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label3.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label4.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label5.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label6.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label7.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label8.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label9.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label10.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label11.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label12.ForeColor = SystemColors.HotTrack
        ' btnTimeOn receives only the text color; its background is never assigned in this
        ' handler.
        NewLogSQLite.btnTimeOn.ForeColor = SystemColors.HotTrack

        NewLogSQLite.Label16.ForeColor = SystemColors.HotTrack

        'qui gestisco il colore testo nella parte line dei Rag 1 e 2

        NewLogSQLite.Label1.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label18.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label15.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label14.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label13.ForeColor = SystemColors.HotTrack
        ' Setting ForeColor on DigitalContestMode itself reaches every child without its own
        ' ForeColor. BandRTX1, BANDRTX2 and the two radio buttons are then set directly so an
        ' explicit earlier color on them is replaced as well.
        DigitalContestMode.ForeColor = SystemColors.HotTrack
        DigitalContestMode.BandRTX1.ForeColor = SystemColors.HotTrack
        DigitalContestMode.BANDRTX2.ForeColor = SystemColors.HotTrack
        DigitalContestMode.RadioButton1.ForeColor = SystemColors.HotTrack
        DigitalContestMode.RadioButton2.ForeColor = SystemColors.HotTrack


        NewLogSQLite.LblModeRig1.ForeColor = SystemColors.HotTrack

        NewLogSQLite.Label35.ForeColor = SystemColors.HotTrack

        NewLogSQLite.LblMODErig2.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label36.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Lblgiorno.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Lbldata.ForeColor = SystemColors.HotTrack
        NewLogSQLite.LblMese.ForeColor = SystemColors.HotTrack
        NewLogSQLite.LblOra.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Lblzone.ForeColor = SystemColors.HotTrack

        NewLogSQLite.LBLaNTENNA.ForeColor = SystemColors.HotTrack
        NewLogSQLite.LblAntenna2.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label37.ForeColor = SystemColors.HotTrack
        NewLogSQLite.LblUTC.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label62.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label63.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label17.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Label60.ForeColor = SystemColors.HotTrack

        ' For a GroupBox, ForeColor colors the caption and passes on to contained controls that
        ' have not set their own. These assignments therefore reset the text of whole groups of
        ' inner controls in one step.
        NewLogSQLite.GroupBox3.ForeColor = SystemColors.HotTrack

        NewLogSQLite.GroupBox1.ForeColor = SystemColors.HotTrack
        NewLogSQLite.Band.ForeColor = SystemColors.HotTrack

        NewLogSQLite.GroupBox6.ForeColor = SystemColors.HotTrack
        NewLogSQLite.GroupBox5.ForeColor = SystemColors.HotTrack
        NewLogSQLite.GroupBox4.ForeColor = SystemColors.HotTrack
        NewLogSQLite.GroupBox8.ForeColor = SystemColors.HotTrack


        ' Buttons whose background was reset above get the matching text color here, so each ends
        ' with the default background and text pair. BtnCallLookup is the exception: it gets only
        ' the text color, and its background is never assigned here.
        NewLogSQLite.BtnCallLookup.ForeColor = SystemColors.HotTrack
        NewLogSQLite.btnSave.ForeColor = SystemColors.HotTrack
        NewLogSQLite.btnRefresh.ForeColor = SystemColors.HotTrack
        NewLogSQLite.ButtonEXIT.ForeColor = SystemColors.HotTrack

        NewLogSQLite.BtnRXRig1.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnRXrig2.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnUSB1.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnUSB.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnLSB1.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnLSB.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnRTTY1.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnRTTY.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnCW1.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnCW.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnAM1.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnAM.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnFM1.ForeColor = SystemColors.HotTrack
        NewLogSQLite.BtnFM.ForeColor = SystemColors.HotTrack
        NewLogSQLite.mnuImportADIF.ForeColor = SystemColors.HotTrack

        DigitalContestMode.BandRTX1.ForeColor = SystemColors.HotTrack
        DigitalContestMode.BANDRTX2.ForeColor = SystemColors.HotTrack
        DigitalContestMode.RadioButton1.ForeColor = SystemColors.HotTrack
        DigitalContestMode.RadioButton2.ForeColor = SystemColors.HotTrack


        ' The LoggerOSH labels given a background above now get the text color, in the same order.
        ' That keeps each of those labels on the default pair.
        LoggerOSH.Label57.ForeColor = SystemColors.HotTrack


        LoggerOSH.Label1.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label2.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label3.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label4.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label5.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label6.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label56.ForeColor = SystemColors.HotTrack

        LoggerOSH.Label8.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label9.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label14.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label16.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label18.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label15.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label17.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label19.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label21.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label22.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label24.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label26.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label28.ForeColor = SystemColors.HotTrack

        LoggerOSH.Label23.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label25.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label27.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label29.ForeColor = SystemColors.HotTrack

        LoggerOSH.Label13.ForeColor = SystemColors.HotTrack


        LoggerOSH.Label48.ForeColor = SystemColors.HotTrack


        LoggerOSH.Label50.ForeColor = SystemColors.HotTrack


        LoggerOSH.Label51.ForeColor = SystemColors.HotTrack


        LoggerOSH.Label54.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label55.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label33.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label35.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label39.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label44.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label53.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label52.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label46.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label42.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label41.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label37.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label58.ForeColor = SystemColors.HotTrack

        ' From here the LoggerOSH labels receive only a text color. Their background is never set
        ' by this handler, so they show the form's color only if they have none of their own.
        LoggerOSH.Label10.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label11.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label12.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label20.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label30.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label31.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label32.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label34.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label36.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label38.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label7.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label64.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label65.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label66.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label67.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label47.ForeColor = SystemColors.HotTrack
        LoggerOSH.Label45.ForeColor = SystemColors.HotTrack
        ' LotW labels and the import, duplicate-check and always-send check boxes get the text
        ' color. Their backgrounds are not assigned individually and follow the LotW form only
        ' where they carry no color of their own.
        LotW.Label8.ForeColor = SystemColors.HotTrack
        LotW.Label7.ForeColor = SystemColors.HotTrack
        LotW.Label5.ForeColor = SystemColors.HotTrack
        LotW.Label6.ForeColor = SystemColors.HotTrack
        LotW.chkLOTWManualImport.ForeColor = SystemColors.HotTrack
        LotW.chkLOTWAutoImport.ForeColor = SystemColors.HotTrack
        LotW.Label11.ForeColor = SystemColors.HotTrack
        LotW.Label12.ForeColor = SystemColors.HotTrack
        LotW.Label13.ForeColor = SystemColors.HotTrack
        LotW.chkTurnOffDupeChecking.ForeColor = SystemColors.HotTrack
        LotW.chkAlwaysSendtoLOTW.ForeColor = SystemColors.HotTrack


        LotW.Label15.ForeColor = SystemColors.HotTrack



        ' Both LotW group boxes pass this text color to any contained control without its own
        ' ForeColor, in addition to coloring their captions.
        LotW.GroupBox4.ForeColor = SystemColors.HotTrack
        LotW.GroupBox5.ForeColor = SystemColors.HotTrack

        ' The EQSL labels and its always-send check box get the text color; the EQSL form
        ' background was already reset above.
        EQSL.Label5.ForeColor = SystemColors.HotTrack
        EQSL.Label6.ForeColor = SystemColors.HotTrack
        EQSL.Label3.ForeColor = SystemColors.HotTrack
        EQSL.Label4.ForeColor = SystemColors.HotTrack
        EQSL.Label1.ForeColor = SystemColors.HotTrack
        EQSL.chkAlwaysSendtoeQSL.ForeColor = SystemColors.HotTrack
        EQSL.Label2.ForeColor = SystemColors.HotTrack

        ' Both keys receive the same HotTrack value, so after a reset the main text color and the
        ' digital-contest color are equal until one is changed again. The string format matches
        ' the "MainColor" entry, a signed ARGB integer.
        SaveSettings("MainTextColor", SystemColors.HotTrack.ToArgb().ToString)
        SaveSettings("DigitalContestMainColor", SystemColors.HotTrack.ToArgb().ToString)

    End Sub
End Class
