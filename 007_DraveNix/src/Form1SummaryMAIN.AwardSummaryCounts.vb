' Builds award summary tables by scanning every row of the DT table once and counting distinct
' values: entity codes in column 3 for DXCC overall, by mode group, by digital submode and by
' band, and also the values in columns 16, 9 and 18. Each count has a worked form and a confirmed
' form. A row is confirmed when one of the flag columns 10, 11 or 12 holds "Y"; which columns are
' tested depends on the category. DXCC counts also have a current form, limited to rows whose
' column 17 is "N", and the band counts always apply that filter. Check_14 first labels the rows
' of the grids on Form13AWARDSummary. It then scans DT and writes worked counts to column 1 and
' confirmed counts to column 2. Finally it fills Form16.DataGridView1 with one column per band and
' calls AwardSummaryBackcolor.
Imports System.Data.SQLite
Imports System.Security.Cryptography
Imports System.Windows
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Logging
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Keys = System.Windows.Forms.Keys
Imports Chilkat
Imports System.Security.Permissions
Imports CSAudioRecorder.Dialogs
Imports GMap.NET.WindowsForms.Markers
Imports Telerik.WinControls.Primitives

Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

    ' ******************** CHECKTAB

    'CHECK 14- CHECK awards QSO
    Private Sub Check_14()

        'These are for DXCC
        Dim DxccTOTAL As Integer = 0
        ' Distinct-entity counts per mode group. DxccTOTAL, declared just above, covers every
        ' mode. The CW, SSB and DIGITAL counters only grow for rows whose mode in column 4 falls
        ' into that group.
        Dim DxccTOTALCW As Integer = 0
        Dim DxccTOTALSSB As Integer = 0
        Dim DxccTOTALDIGITAL As Integer = 0

        ' Confirmed counterparts. An entity is counted here as soon as any of its rows has "Y" in
        ' column 10 or column 11, whichever row first introduced the code.
        Dim DxccTOTALCONF As Integer = 0
        Dim DxccTOTALCWCONF As Integer = 0
        Dim DxccTOTALSSBCONF As Integer = 0
        Dim DxccTOTALDIGITALCONF As Integer = 0

        ' Current counterparts. They only take rows whose column 17 is exactly "N"; any other
        ' value, including an empty one, keeps the row out of these counts.
        Dim DxccCURRENTTOTAL As Integer = 0
        Dim DxccCURRENTTOTALCW As Integer = 0
        Dim DxccCURRENTTOTALSSB As Integer = 0
        Dim DxccCURRENTTOTALDIGITAL As Integer = 0

        ' Current and confirmed together. Both the column 10/11 test and the column 17 test must
        ' hold on the same row.
        Dim DxccCURRENTTOTALCONF As Integer = 0
        Dim DxccCURRENTTOTALCWCONF As Integer = 0
        Dim DxccCURRENTTOTALSSBCONF As Integer = 0
        Dim DxccCURRENTTOTALDIGITALCONF As Integer = 0


        ' Each counter is paired with a seen-list string that holds codes joined by vbNewLine. A
        ' code is appended at the same moment its counter is incremented, so each counter equals
        ' the number of entries in its own list.
        Dim DxccTOTALMIX As String
        Dim DxccTOTALCWMIX As String
        Dim DxccTOTALSSBMIX As String
        Dim DxccTOTALDIGITALMIX As String

        ' Seen-lists for the confirmed DXCC counters. They are kept apart from the worked lists so
        ' that confirmation is tracked per entity on its own.
        Dim DxccTOTALMIXCONF As String
        Dim DxccTOTALCWMIXCONF As String
        Dim DxccTOTALSSBMIXCONF As String
        Dim DxccTOTALDIGITALMIXCONF As String

        ' Seen-lists for the current counters, worked and then confirmed.
        Dim DxccTOTALCURRENTMIX As String
        Dim DxccTOTALCWCURRENTMIX As String
        Dim DxccTOTALSSBCURRENTMIX As String
        Dim DxccTOTALDIGITALCURRENTMIX As String

        Dim DxccTOTALCURRENTMIXCONF As String
        Dim DxccTOTALCWCURRENTMIXCONF As String
        Dim DxccTOTALSSBCURRENTMIXCONF As String
        Dim DxccTOTALDIGITALCURRENTMIXCONF As String

        'These are for WAZ
        Dim WazTOTAL As Integer = 0
        ' Zone counts use column 16. Unlike the DXCC counts, they have no current form and no
        ' exclusion of code "000".
        Dim WazTOTALCONF As Integer = 0
        Dim WazMIX As String
        Dim WazMIXCONF As String

        'These are for POTA
        Dim PotaTOTAL As Integer = 0
        ' Counts of distinct column 9 values, worked and confirmed, using the same whole-entry
        ' string technique as the zone counts.
        Dim PotaTOTALCONF As Integer = 0
        Dim PotaMIX As String
        Dim PotaMIXCONF As String
        Dim PotaCURRENTMIX As String
        Dim PotaCURRENTMIXCONF As String

        ' Distinct column 18 values. The seen sets for these two counters are the ListBox1 and
        ' ListBox2 item collections, not strings.
        Dim UsaTOTAL As Integer = 0
        Dim UsaTOTALCONF As Integer = 0

        'These are for FT8
        Dim DxccTOTALFT4 As Integer = 0
        ' Per-submode DXCC counts, shown in DataGridView6 (all time) and DataGridView7 (current).
        ' The FT4FT8 counters treat FT4 and FT8 as one pool, so an entity worked on both modes
        ' adds 1 there, not 2.
        Dim DxccTOTALFT8 As Integer = 0
        Dim DxccTOTALFT4FT8 As Integer = 0
        Dim DxccTOTALPSK As Integer = 0
        Dim DxccTOTALRTTY As Integer = 0

        Dim DxccTOTALFT4CONF As Integer = 0
        Dim DxccTOTALFT8CONF As Integer = 0
        Dim DxccTOTALFT4FT8CONF As Integer = 0
        Dim DxccTOTALPSKCONF As Integer = 0
        Dim DxccTOTALRTTYCONF As Integer = 0

        ' The same submode counts limited to rows with column 17 = "N". Like the other current
        ' counts, they only change on the row that first adds a code to the matching all-time
        ' list.
        Dim DxccCURRENTTOTALFT4 As Integer = 0
        Dim DxccCURRENTTOTALFT8 As Integer = 0
        Dim DxccCURRENTTOTALFT4FT8 As Integer = 0
        Dim DxccCURRENTTOTALPSK As Integer = 0
        Dim DxccCURRENTTOTALRTTY As Integer = 0

        Dim DxccCURRENTTOTALFT4CONF As Integer = 0
        Dim DxccCURRENTTOTALFT8CONF As Integer = 0
        Dim DxccCURRENTTOTALFT4FT8CONF As Integer = 0
        Dim DxccCURRENTTOTALPSKCONF As Integer = 0
        Dim DxccCURRENTTOTALRTTYCONF As Integer = 0

        ' Seen-lists for the submode counters, one per counter, so each submode deduplicates on
        ' its own.
        Dim DxccTOTALMIXFT4 As String
        Dim DxccTOTALMIXFT8 As String
        Dim DxccTOTALMIXFT4FT8 As String
        Dim DxccTOTALMIXPSK As String
        Dim DxccTOTALMIXRTTY As String

        Dim DxccTOTALMIXFT4CONF As String
        Dim DxccTOTALMIXFT8CONF As String
        Dim DxccTOTALMIXFT4FT8CONF As String
        Dim DxccTOTALMIXPSKCONF As String
        Dim DxccTOTALMIXRTTYCONF As String

        Dim DxccCURRENTTOTALMIXFT4 As String
        Dim DxccCURRENTTOTALMIXFT8 As String
        Dim DxccCURRENTTOTALMIXFT4FT8 As String
        Dim DxccCURRENTTOTALMIXPSK As String
        Dim DxccCURRENTTOTALMIXRTTY As String

        Dim DxccCURRENTTOTALMIXFT4CONF As String
        Dim DxccCURRENTTOTALMIXFT8CONF As String
        Dim DxccCURRENTTOTALMIXFT4FT8CONF As String
        Dim DxccCURRENTTOTALMIXPSKCONF As String
        Dim DxccCURRENTTOTALMIXRTTYCONF As String

        'These are for band points
        Dim Band160M As Integer = 0
        ' Per-band counts of distinct entities. They come only from rows with a code other than
        ' "000" and column 17 = "N". Their sums become the challenge totals, and each band fills
        ' one column of Form16.DataGridView1.
        Dim Band160MCONF As Integer = 0
        Dim Band160MMIX As String
        Dim Band160MMIXCONF As String

        Dim Band80M As Integer = 0
        Dim Band80MCONF As Integer = 0
        Dim Band80MMIX As String
        Dim Band80MMIXCONF As String

        Dim Band40M As Integer = 0
        Dim Band40MCONF As Integer = 0
        Dim Band40MMIX As String
        Dim Band40MMIXCONF As String

        Dim Band30M As Integer = 0
        Dim Band30MCONF As Integer = 0
        Dim Band30MMIX As String
        Dim Band30MMIXCONF As String

        Dim Band20M As Integer = 0
        Dim Band20MCONF As Integer = 0
        Dim Band20MMIX As String
        Dim Band20MMIXCONF As String

        Dim Band17M As Integer = 0
        Dim Band17MCONF As Integer = 0
        Dim Band17MMIX As String
        Dim Band17MMIXCONF As String

        Dim Band15M As Integer = 0
        Dim Band15MCONF As Integer = 0
        Dim Band15MMIX As String
        Dim Band15MMIXCONF As String

        Dim Band12M As Integer = 0
        Dim Band12MCONF As Integer = 0
        Dim Band12MMIX As String
        Dim Band12MMIXCONF As String

        Dim Band10M As Integer = 0
        Dim Band10MCONF As Integer = 0
        Dim Band10MMIX As String
        Dim Band10MMIXCONF As String

        Dim Band6M As Integer = 0
        Dim Band6MCONF As Integer = 0
        Dim Band6MMIX As String
        Dim Band6MMIXCONF As String


        ' DataGridView1 gets four labelled rows for the all-time DXCC summary. The row order (Mix,
        ' CW, Digital, Phone) must match the fixed row indices used when the counts are written
        ' back after the scan.
        With Form13AWARDSummary.DataGridView1
            ' Setting RowCount, rather than adding rows, keeps the grid at a fixed size across
            ' repeated calls.
            .RowCount = 4
            'Column settings
            Dim r As Integer
            ' Every row gets the same fixed height of 19.
            For r = 0 To 3
                .Rows(r).Height = 19
            Next r

            .Rows(0).Cells(0).Value = "DXCC_Mix"
            .Rows(1).Cells(0).Value = "DXCC_CW"
            .Rows(2).Cells(0).Value = "DXCC_Digital"
            .Rows(3).Cells(0).Value = "DXCC_Phone"

            .Columns(0).HeaderText = "DXCC all time"

            ' Clearing the selection and the current cell leaves no cell highlighted after
            ' relabelling.
            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' DataGridView4 mirrors DataGridView1 row for row but receives the current counts.
        With Form13AWARDSummary.DataGridView4
            .RowCount = 4
            'Column settings
            Dim r As Integer
            For r = 0 To 3
                .Rows(r).Height = 19
            Next r

            .Rows(0).Cells(0).Value = "DXCC_Mix"
            .Rows(1).Cells(0).Value = "DXCC_CW"
            .Rows(2).Cells(0).Value = "DXCC_Digital"
            .Rows(3).Cells(0).Value = "DXCC_Phone"

            .Columns(0).HeaderText = "DXCC current"

            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' DataGridView6 gets five rows in the order FT4, FT8, FT4 & FT8, PSK, RTTY. The write-back
        ' block for the submode counters uses the same row indices.
        With Form13AWARDSummary.DataGridView6
            .RowCount = 5
            'Column settings
            Dim r As Integer
            For r = 0 To 4
                .Rows(r).Height = 19
            Next r

            .Rows(0).Cells(0).Value = "FT4"
            .Rows(1).Cells(0).Value = "FT8"
            .Rows(2).Cells(0).Value = "FT4 & FT8"
            .Rows(3).Cells(0).Value = "PSK"
            .Rows(4).Cells(0).Value = "RTTY"

            .Columns(0).HeaderText = "DXCC all time"

            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' DataGridView7 repeats that five-row layout for the current submode counts.
        With Form13AWARDSummary.DataGridView7
            .RowCount = 5
            'Column settings
            Dim r As Integer
            For r = 0 To 4
                .Rows(r).Height = 19
            Next r

            .Rows(0).Cells(0).Value = "FT4"
            .Rows(1).Cells(0).Value = "FT8"
            .Rows(2).Cells(0).Value = "FT4 & FT8"
            .Rows(3).Cells(0).Value = "PSK"
            .Rows(4).Cells(0).Value = "RTTY"

            .Columns(0).HeaderText = "DXCC current"

            .ClearSelection()
            .CurrentCell = Nothing
        End With


        ' Single-row grids: DataGridView2 later receives the zone counts, DataGridView3 the column
        ' 9 counts and DataGridView5 the column 18 counts. Their selection is cleared only after
        ' the values are written.
        With Form13AWARDSummary.DataGridView2
            .RowCount = 1
            .Rows(0).Height = 19
            .Rows(0).Cells(0).Value = "Mix"
        End With

        With Form13AWARDSummary.DataGridView3
            .RowCount = 1
            .Rows(0).Height = 19
            .Rows(0).Cells(0).Value = "Mix"
        End With

        With Form13AWARDSummary.DataGridView5
            .RowCount = 1
            .Rows(0).Height = 19
            .Rows(0).Cells(0).Value = "Mix"
        End With

        ' DataGridView8 holds the band-point total, which is the sum of the ten per-band counts
        ' computed after the scan.
        With Form13AWARDSummary.DataGridView8
            .RowCount = 1
            .Rows(0).Height = 19
            .Rows(0).Cells(0).Value = "Total"
            .Columns(0).HeaderText = "DXCC challenge"
        End With

        ' Every seen-list starts empty on each call, so no code counted in an earlier run is
        ' treated as already seen.
        DxccTOTALCWMIX = ""
        DxccTOTALCWMIXCONF = ""
        DxccTOTALDIGITALMIX = ""
        DxccTOTALDIGITALMIXCONF = ""
        DxccTOTALSSBMIX = ""
        DxccTOTALSSBMIXCONF = ""
        DxccTOTALMIX = ""
        DxccTOTALMIXCONF = ""

        DxccTOTALCWCURRENTMIX = ""
        DxccTOTALCWCURRENTMIXCONF = ""
        DxccTOTALDIGITALCURRENTMIX = ""
        DxccTOTALDIGITALCURRENTMIXCONF = ""
        DxccTOTALSSBCURRENTMIX = ""
        DxccTOTALSSBCURRENTMIXCONF = ""
        DxccTOTALCURRENTMIX = ""
        DxccTOTALCURRENTMIXCONF = ""

        WazMIX = ""
        WazMIXCONF = ""
        PotaMIX = ""
        PotaMIXCONF = ""
        PotaCURRENTMIX = ""
        PotaCURRENTMIXCONF = ""

        DxccTOTALMIXFT4 = ""
        DxccTOTALMIXFT4CONF = ""
        DxccTOTALMIXFT8 = ""
        DxccTOTALMIXFT8CONF = ""
        DxccTOTALMIXFT4FT8 = ""
        DxccTOTALMIXFT4FT8CONF = ""
        DxccTOTALMIXPSK = ""
        DxccTOTALMIXPSKCONF = ""
        DxccTOTALMIXRTTY = ""
        DxccTOTALMIXRTTYCONF = ""

        DxccCURRENTTOTALMIXFT4 = ""
        DxccCURRENTTOTALMIXFT4CONF = ""
        DxccCURRENTTOTALMIXFT8 = ""
        DxccCURRENTTOTALMIXFT8CONF = ""
        DxccCURRENTTOTALMIXFT4FT8 = ""
        DxccCURRENTTOTALMIXFT4FT8CONF = ""
        DxccCURRENTTOTALMIXPSK = ""
        DxccCURRENTTOTALMIXPSKCONF = ""
        DxccCURRENTTOTALMIXRTTY = ""
        DxccCURRENTTOTALMIXRTTYCONF = ""

        Band160MMIX = ""
        Band160MMIXCONF = ""
        Band80MMIX = ""
        Band80MMIXCONF = ""
        Band40MMIX = ""
        Band40MMIXCONF = ""
        Band30MMIX = ""
        Band30MMIXCONF = ""
        Band20MMIX = ""
        Band20MMIXCONF = ""
        Band17MMIX = ""
        Band17MMIXCONF = ""
        Band15MMIX = ""
        Band15MMIXCONF = ""
        Band12MMIX = ""
        Band12MMIXCONF = ""
        Band10MMIX = ""
        Band10MMIXCONF = ""
        Band6MMIX = ""
        Band6MMIXCONF = ""


        ' ListBox1 and ListBox2 act as the seen sets for distinct column 18 values. They are
        ' cleared here so those counts start from zero, and their contents stay in the list boxes
        ' after the method returns.
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        'start summing files
        For v = 0 To DT.Rows.Count - 1
            '' DXCC TOTAL CONTACTED
            ''TOTAL SUMMARY
            If DT.Rows(v).Item(3) <> "000" Then
                ' InStr returns 0 when the code text does not occur in the seen-list, so the
                ' entity is new: it is appended with a trailing vbNewLine and counted. Example:
                ' with DxccTOTALMIX = "100" & vbNewLine, a row with code "205" makes DxccTOTAL go
                ' from 1 to 2. A further row with code "100" changes neither.
                If InStr(DxccTOTALMIX, DT.Rows(v).Item(3)) = 0 Then
                    DxccTOTALMIX = DxccTOTALMIX + DT.Rows(v).Item(3) + vbNewLine
                    DxccTOTAL = DxccTOTAL + 1
                    ' The current list is only updated inside the new-entity branch. So only the
                    ' row that first adds a code to the all-time list can add it to the current
                    ' list. A later row with the same code and column 17 = "N" leaves the current
                    ' count unchanged.
                    If DT.Rows(v).Item(17) = "N" Then
                        If InStr(DxccTOTALCURRENTMIX, DT.Rows(v).Item(3)) = 0 Then
                            DxccTOTALCURRENTMIX = DxccTOTALCURRENTMIX + DT.Rows(v).Item(3) + vbNewLine
                            DxccCURRENTTOTAL = DxccCURRENTTOTAL + 1
                        End If
                    End If
                End If
                ' Confirmation is tested on every row, not just the first row of an entity. An
                ' entity first logged unconfirmed is still counted as confirmed when a later row
                ' carries "Y" in column 10 or 11.
                If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                    If InStr(DxccTOTALMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                        DxccTOTALMIXCONF = DxccTOTALMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                        DxccTOTALCONF = DxccTOTALCONF + 1
                        ' This confirmed-current test accepts only "N" in item 17, like the
                        ' worked-current test above and the per-mode tests below.
                        If DT.Rows(v).Item(17) = "N" Then
                            ' As with the worked counts, the current confirmed list only changes
                            ' on the row that first adds the code to the confirmed list.
                            If InStr(DxccTOTALCURRENTMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                DxccTOTALCURRENTMIXCONF = DxccTOTALCURRENTMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                                DxccCURRENTTOTALCONF = DxccCURRENTTOTALCONF + 1
                            End If
                        End If
                    End If
                End If
                ''CW SUMMARY
                Select Case DT.Rows(v).Item(4)
                    Case "CW"
                        ' Each mode group repeats the pattern of the overall block, worked then
                        ' confirmed, with its own four seen-lists. The same entity can therefore
                        ' be counted once in each group it appears in.
                        If InStr(DxccTOTALCWMIX, DT.Rows(v).Item(3)) = 0 Then
                            DxccTOTALCWMIX = DxccTOTALCWMIX + DT.Rows(v).Item(3) + vbNewLine
                            DxccTOTALCW = DxccTOTALCW + 1
                            If DT.Rows(v).Item(17) = "N" Then
                                If InStr(DxccTOTALCWCURRENTMIX, DT.Rows(v).Item(3)) = 0 Then
                                    DxccTOTALCWCURRENTMIX = DxccTOTALCWCURRENTMIX + DT.Rows(v).Item(3) + vbNewLine
                                    DxccCURRENTTOTALCW = DxccCURRENTTOTALCW + 1
                                End If
                            End If
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            ' A CW entity counts as confirmed only if a CW row itself is
                            ' confirmed. A confirmation on a phone row does not carry over.
                            If InStr(DxccTOTALCWMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                DxccTOTALCWMIXCONF = DxccTOTALCWMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                                DxccTOTALCWCONF = DxccTOTALCWCONF + 1
                                If DT.Rows(v).Item(17) = "N" Then
                                    If InStr(DxccTOTALCWCURRENTMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                        DxccTOTALCWCURRENTMIXCONF = DxccTOTALCWCURRENTMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                                        DxccCURRENTTOTALCWCONF = DxccCURRENTTOTALCWCONF + 1
                                    End If
                                End If
                            End If
                        End If
                    ' Seven digital mode names share one digital count, so an entity worked on FT8
                    ' and on RTTY adds 1 to DxccTOTALDIGITAL. Only FT4, FT8, PSK and RTTY also
                    ' have their own rows below, so JT9, JT65 and T10 rows count only in the
                    ' digital group.
                    Case "FT4", "FT8", "PSK", "RTTY", "JT9", "JT65", "T10"
                        ' A mode in column 4 that matches no Case here still counts toward the
                        ' overall DXCC totals above, but toward no mode group.
                        If InStr(DxccTOTALDIGITALMIX, DT.Rows(v).Item(3)) = 0 Then
                            DxccTOTALDIGITALMIX = DxccTOTALDIGITALMIX + DT.Rows(v).Item(3) + vbNewLine
                            DxccTOTALDIGITAL = DxccTOTALDIGITAL + 1
                            If DT.Rows(v).Item(17) = "N" Then
                                If InStr(DxccTOTALDIGITALCURRENTMIX, DT.Rows(v).Item(3)) = 0 Then
                                    DxccTOTALDIGITALCURRENTMIX = DxccTOTALDIGITALCURRENTMIX + DT.Rows(v).Item(3) + vbNewLine
                                    DxccCURRENTTOTALDIGITAL = DxccCURRENTTOTALDIGITAL + 1
                                End If
                            End If
                        End If
                        ' The digital confirmed count uses the same column 10 or 11 test and its
                        ' own seen-list.
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(DxccTOTALDIGITALMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                DxccTOTALDIGITALMIXCONF = DxccTOTALDIGITALMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                                DxccTOTALDIGITALCONF = DxccTOTALDIGITALCONF + 1
                                If DT.Rows(v).Item(17) = "N" Then
                                    If InStr(DxccTOTALDIGITALCURRENTMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                        DxccTOTALDIGITALCURRENTMIXCONF = DxccTOTALDIGITALCURRENTMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                                        DxccCURRENTTOTALDIGITALCONF = DxccCURRENTTOTALDIGITALCONF + 1
                                    End If
                                End If
                            End If
                        End If

                        ' Inside the digital case the submode blocks run one after another. An FT4
                        ' row updates both the FT4 block and the combined FT4/FT8 block, each
                        ' against its own seen-list.
                        If DT.Rows(v).Item(4) = "FT4" Then
                            If InStr(DxccTOTALMIXFT4, DT.Rows(v).Item(3)) = 0 Then
                                DxccTOTALMIXFT4 = DxccTOTALMIXFT4 + DT.Rows(v).Item(3) + vbNewLine
                                DxccTOTALFT4 = DxccTOTALFT4 + 1
                                If DT.Rows(v).Item(17) = "N" Then
                                    If InStr(DxccCURRENTTOTALMIXFT4, DT.Rows(v).Item(3)) = 0 Then
                                        DxccCURRENTTOTALMIXFT4 = DxccCURRENTTOTALMIXFT4 + DT.Rows(v).Item(3) + vbNewLine
                                        DxccCURRENTTOTALFT4 = DxccCURRENTTOTALFT4 + 1
                                    End If
                                End If
                            End If
                            ' Confirmed FT4 counts use the same column 10 or 11 test as the other
                            ' DXCC counts.
                            If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                                If InStr(DxccTOTALMIXFT4CONF, DT.Rows(v).Item(3)) = 0 Then
                                    DxccTOTALMIXFT4CONF = DxccTOTALMIXFT4CONF + DT.Rows(v).Item(3) + vbNewLine
                                    DxccTOTALFT4CONF = DxccTOTALFT4CONF + 1
                                    If DT.Rows(v).Item(17) = "N" Then
                                        If InStr(DxccCURRENTTOTALMIXFT4CONF, DT.Rows(v).Item(3)) = 0 Then
                                            DxccCURRENTTOTALMIXFT4CONF = DxccCURRENTTOTALMIXFT4CONF + DT.Rows(v).Item(3) + vbNewLine
                                            DxccCURRENTTOTALFT4CONF = DxccCURRENTTOTALFT4CONF + 1
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' The FT8 block is identical in shape to the FT4 block, with separate
                        ' counters and lists.
                        If DT.Rows(v).Item(4) = "FT8" Then
                            If InStr(DxccTOTALMIXFT8, DT.Rows(v).Item(3)) = 0 Then
                                DxccTOTALMIXFT8 = DxccTOTALMIXFT8 + DT.Rows(v).Item(3) + vbNewLine
                                DxccTOTALFT8 = DxccTOTALFT8 + 1
                                If DT.Rows(v).Item(17) = "N" Then
                                    If InStr(DxccCURRENTTOTALMIXFT8, DT.Rows(v).Item(3)) = 0 Then
                                        DxccCURRENTTOTALMIXFT8 = DxccCURRENTTOTALMIXFT8 + DT.Rows(v).Item(3) + vbNewLine
                                        DxccCURRENTTOTALFT8 = DxccCURRENTTOTALFT8 + 1
                                    End If
                                End If
                            End If
                            If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                                If InStr(DxccTOTALMIXFT8CONF, DT.Rows(v).Item(3)) = 0 Then
                                    DxccTOTALMIXFT8CONF = DxccTOTALMIXFT8CONF + DT.Rows(v).Item(3) + vbNewLine
                                    DxccTOTALFT8CONF = DxccTOTALFT8CONF + 1
                                    If DT.Rows(v).Item(17) = "N" Then
                                        If InStr(DxccCURRENTTOTALMIXFT8CONF, DT.Rows(v).Item(3)) = 0 Then
                                            DxccCURRENTTOTALMIXFT8CONF = DxccCURRENTTOTALMIXFT8CONF + DT.Rows(v).Item(3) + vbNewLine
                                            DxccCURRENTTOTALFT8CONF = DxccCURRENTTOTALFT8CONF + 1
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' The combined block keeps its own seen-list, so its count is the number
                        ' of distinct entities over FT4 and FT8 together. Example: entity X on FT4
                        ' only and entity Y on both FT4 and FT8 give FT4 = 2, FT8 = 1 and FT4 &
                        ' FT8 = 2.
                        If DT.Rows(v).Item(4) = "FT4" Or DT.Rows(v).Item(4) = "FT8" Then
                            If InStr(DxccTOTALMIXFT4FT8, DT.Rows(v).Item(3)) = 0 Then
                                DxccTOTALMIXFT4FT8 = DxccTOTALMIXFT4FT8 + DT.Rows(v).Item(3) + vbNewLine
                                DxccTOTALFT4FT8 = DxccTOTALFT4FT8 + 1
                                If DT.Rows(v).Item(17) = "N" Then
                                    If InStr(DxccCURRENTTOTALMIXFT4FT8, DT.Rows(v).Item(3)) = 0 Then
                                        DxccCURRENTTOTALMIXFT4FT8 = DxccCURRENTTOTALMIXFT4FT8 + DT.Rows(v).Item(3) + vbNewLine
                                        DxccCURRENTTOTALFT4FT8 = DxccCURRENTTOTALFT4FT8 + 1
                                    End If
                                End If
                            End If
                            If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                                If InStr(DxccTOTALMIXFT4FT8CONF, DT.Rows(v).Item(3)) = 0 Then
                                    DxccTOTALMIXFT4FT8CONF = DxccTOTALMIXFT4FT8CONF + DT.Rows(v).Item(3) + vbNewLine
                                    DxccTOTALFT4FT8CONF = DxccTOTALFT4FT8CONF + 1
                                    If DT.Rows(v).Item(17) = "N" Then
                                        If InStr(DxccCURRENTTOTALMIXFT4FT8CONF, DT.Rows(v).Item(3)) = 0 Then
                                            DxccCURRENTTOTALMIXFT4FT8CONF = DxccCURRENTTOTALMIXFT4FT8CONF + DT.Rows(v).Item(3) + vbNewLine
                                            DxccCURRENTTOTALFT4FT8CONF = DxccCURRENTTOTALFT4FT8CONF + 1
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' PSK and RTTY follow the same pattern. Their counts reach DataGridView6
                        ' and DataGridView7 in rows 3 and 4.
                        If DT.Rows(v).Item(4) = "PSK" Then
                            If InStr(DxccTOTALMIXPSK, DT.Rows(v).Item(3)) = 0 Then
                                DxccTOTALMIXPSK = DxccTOTALMIXPSK + DT.Rows(v).Item(3) + vbNewLine
                                DxccTOTALPSK = DxccTOTALPSK + 1
                                If DT.Rows(v).Item(17) = "N" Then
                                    If InStr(DxccCURRENTTOTALMIXPSK, DT.Rows(v).Item(3)) = 0 Then
                                        DxccCURRENTTOTALMIXPSK = DxccCURRENTTOTALMIXPSK + DT.Rows(v).Item(3) + vbNewLine
                                        DxccCURRENTTOTALPSK = DxccCURRENTTOTALPSK + 1
                                    End If
                                End If
                            End If
                            If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                                If InStr(DxccTOTALMIXPSKCONF, DT.Rows(v).Item(3)) = 0 Then
                                    DxccTOTALMIXPSKCONF = DxccTOTALMIXPSKCONF + DT.Rows(v).Item(3) + vbNewLine
                                    DxccTOTALPSKCONF = DxccTOTALPSKCONF + 1
                                    If DT.Rows(v).Item(17) = "N" Then
                                        If InStr(DxccCURRENTTOTALMIXPSKCONF, DT.Rows(v).Item(3)) = 0 Then
                                            DxccCURRENTTOTALMIXPSKCONF = DxccCURRENTTOTALMIXPSKCONF + DT.Rows(v).Item(3) + vbNewLine
                                            DxccCURRENTTOTALPSKCONF = DxccCURRENTTOTALPSKCONF + 1
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' RTTY rows are counted here and also, through the case above, in the
                        ' shared digital group.
                        If DT.Rows(v).Item(4) = "RTTY" Then
                            If InStr(DxccTOTALMIXRTTY, DT.Rows(v).Item(3)) = 0 Then
                                DxccTOTALMIXRTTY = DxccTOTALMIXRTTY + DT.Rows(v).Item(3) + vbNewLine
                                DxccTOTALRTTY = DxccTOTALRTTY + 1
                                If DT.Rows(v).Item(17) = "N" Then
                                    If InStr(DxccCURRENTTOTALMIXRTTY, DT.Rows(v).Item(3)) = 0 Then
                                        DxccCURRENTTOTALMIXRTTY = DxccCURRENTTOTALMIXRTTY + DT.Rows(v).Item(3) + vbNewLine
                                        DxccCURRENTTOTALRTTY = DxccCURRENTTOTALRTTY + 1
                                    End If
                                End If
                            End If
                            If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                                If InStr(DxccTOTALMIXRTTYCONF, DT.Rows(v).Item(3)) = 0 Then
                                    DxccTOTALMIXRTTYCONF = DxccTOTALMIXRTTYCONF + DT.Rows(v).Item(3) + vbNewLine
                                    DxccTOTALRTTYCONF = DxccTOTALRTTYCONF + 1
                                    If DT.Rows(v).Item(17) = "N" Then
                                        If InStr(DxccCURRENTTOTALMIXRTTYCONF, DT.Rows(v).Item(3)) = 0 Then
                                            DxccCURRENTTOTALMIXRTTYCONF = DxccCURRENTTOTALMIXRTTYCONF + DT.Rows(v).Item(3) + vbNewLine
                                            DxccCURRENTTOTALRTTYCONF = DxccCURRENTTOTALRTTYCONF + 1
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    ' Phone group: AM, FM and SSB share one seen-list, and the totals land in the
                    ' row labelled DXCC_Phone.
                    Case "AM", "FM", "SSB"
                        If InStr(DxccTOTALSSBMIX, DT.Rows(v).Item(3)) = 0 Then
                            DxccTOTALSSBMIX = DxccTOTALSSBMIX + DT.Rows(v).Item(3) + vbNewLine
                            DxccTOTALSSB = DxccTOTALSSB + 1
                            If DT.Rows(v).Item(17) = "N" Then
                                If InStr(DxccTOTALSSBCURRENTMIX, DT.Rows(v).Item(3)) = 0 Then
                                    DxccTOTALSSBCURRENTMIX = DxccTOTALSSBCURRENTMIX + DT.Rows(v).Item(3) + vbNewLine
                                    DxccCURRENTTOTALSSB = DxccCURRENTTOTALSSB + 1
                                End If
                            End If
                        End If
                        ' A phone entity is confirmed only through a phone row that has "Y" in
                        ' column 10 or 11.
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(DxccTOTALSSBMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                DxccTOTALSSBMIXCONF = DxccTOTALSSBMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                                DxccTOTALSSBCONF = DxccTOTALSSBCONF + 1
                                If DT.Rows(v).Item(17) = "N" Then
                                    If InStr(DxccTOTALSSBCURRENTMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                        DxccTOTALSSBCURRENTMIXCONF = DxccTOTALSSBCURRENTMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                                        DxccCURRENTTOTALSSBCONF = DxccCURRENTTOTALSSBCONF + 1
                                    End If
                                End If
                            End If
                        End If
                End Select
            End If


            '' DXCC WAZ
            '' these are for DXCC WAZ check
            If Not DT.Rows(v).Item(16) = "" Then
                ' A vbNewLine is appended to the zone value and written back into the DT row
                ' itself, so the stored cell keeps the trailing vbNewLine after this method
                ' returns.
                DT.Rows(v).Item(16) = DT.Rows(v).Item(16) + vbNewLine
                ' Prefixing both the seen-list and the search value with vbNewLine, together with
                ' the trailing vbNewLine added above, makes the search match only a whole entry.
                ' Example: with WazMIX = "5" & vbNewLine & "14" & vbNewLine, searching for
                ' vbNewLine & "4" & vbNewLine finds nothing, so zone 4 is counted even though "14"
                ' contains "4".
                If InStr(vbNewLine & WazMIX, vbNewLine & DT.Rows(v).Item(16)) = 0 Then
                    WazTOTAL = WazTOTAL + 1
                    WazMIX = WazMIX + DT.Rows(v).Item(16)
                End If
                ' Here the seen test runs before the confirmation test. Zone confirmation accepts
                ' "Y" in column 10 or 12, a different pair from the column 10 or 11 used for DXCC.
                If InStr(vbNewLine & WazMIXCONF, vbNewLine & DT.Rows(v).Item(16)) = 0 Then
                    If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(12) = "Y" Then
                        WazTOTALCONF = WazTOTALCONF + 1
                        WazMIXCONF = WazMIXCONF + DT.Rows(v).Item(16)
                    End If
                End If
            End If

            ''''end dxcc waz count

            '' DXCC POTA
            '' these are for DXCC POTA check
            If Not DT.Rows(v).Item(9) = "" Then
                ' Same whole-entry technique as the zone block. The trailing vbNewLine is written
                ' back into column 9 of the DT row, and rows with an empty column 9 are skipped
                ' entirely.
                DT.Rows(v).Item(9) = DT.Rows(v).Item(9) + vbNewLine
                If InStr(vbNewLine & PotaMIX, vbNewLine & DT.Rows(v).Item(9)) = 0 Then
                    PotaTOTAL = PotaTOTAL + 1
                    PotaMIX = PotaMIX + DT.Rows(v).Item(9)
                End If
                ' Confirmation for these values also uses column 10 or 12.
                If InStr(vbNewLine & PotaMIXCONF, vbNewLine & DT.Rows(v).Item(9)) = 0 Then
                    If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(12) = "Y" Then
                        PotaTOTALCONF = PotaTOTALCONF + 1
                        PotaMIXCONF = PotaMIXCONF + DT.Rows(v).Item(9)
                    End If
                End If
            End If

            ''''end dxcc pota count

            If Not DT.Rows(v).Item(18) = "" Then
                ' Contains on the item collection is the membership test. The empty Then branch
                ' skips a value that is already listed; otherwise the value is counted and added,
                ' so later rows see it.
                If ListBox1.Items.Contains(DT.Rows(v).Item(18)) Then
                Else
                    UsaTOTAL = UsaTOTAL + 1
                    ListBox1.Items.Add(DT.Rows(v).Item(18))
                End If
                ' Confirmation for column 18 values accepts "Y" in any of columns 10, 11 or 12,
                ' the widest test in this method.
                If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(12) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                    If ListBox2.Items.Contains(DT.Rows(v).Item(18)) Then
                    Else
                        UsaTOTALCONF = UsaTOTALCONF + 1
                        ListBox2.Items.Add(DT.Rows(v).Item(18))
                    End If
                End If
            End If

            'BAND POINTS
            If DT.Rows(v).Item(3) <> "000" And DT.Rows(v).Item(17) = "N" Then
                ' Each band keeps its own seen-list, so the same entity scores once per band it
                ' appears on. The band in column 5 must match one of the literal names; a row on
                ' any band not listed earns no point.
                Select Case DT.Rows(v).Item(5)
                    Case "160M"
                        If InStr(Band160MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band160M = Band160M + 1
                            Band160MMIX = Band160MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        ' Worked and confirmed tests are independent here. A confirmed row is
                        ' checked against the confirmed list even when its code is already in the
                        ' worked list for that band.
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band160MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band160MCONF = Band160MCONF + 1
                                Band160MMIXCONF = Band160MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                    Case "80M"
                        If InStr(Band80MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band80M = Band80M + 1
                            Band80MMIX = Band80MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band80MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band80MCONF = Band80MCONF + 1
                                Band80MMIXCONF = Band80MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                    Case "40M"
                        If InStr(Band40MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band40M = Band40M + 1
                            Band40MMIX = Band40MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band40MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band40MCONF = Band40MCONF + 1
                                Band40MMIXCONF = Band40MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                    Case "30M"
                        If InStr(Band30MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band30M = Band30M + 1
                            Band30MMIX = Band30MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band30MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band30MCONF = Band30MCONF + 1
                                Band30MMIXCONF = Band30MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                    Case "20M"
                        If InStr(Band20MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band20M = Band20M + 1
                            Band20MMIX = Band20MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band20MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band20MCONF = Band20MCONF + 1
                                Band20MMIXCONF = Band20MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                    Case "17M"
                        If InStr(Band17MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band17M = Band17M + 1
                            Band17MMIX = Band17MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band17MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band17MCONF = Band17MCONF + 1
                                Band17MMIXCONF = Band17MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                    Case "15M"
                        If InStr(Band15MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band15M = Band15M + 1
                            Band15MMIX = Band15MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band15MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band15MCONF = Band15MCONF + 1
                                Band15MMIXCONF = Band15MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                    Case "12M"
                        If InStr(Band12MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band12M = Band12M + 1
                            Band12MMIX = Band12MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band12MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band12MCONF = Band12MCONF + 1
                                Band12MMIXCONF = Band12MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                    Case "10M"
                        If InStr(Band10MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band10M = Band10M + 1
                            Band10MMIX = Band10MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band10MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band10MCONF = Band10MCONF + 1
                                Band10MMIXCONF = Band10MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                    Case "6M"
                        If InStr(Band6MMIX, DT.Rows(v).Item(3)) = 0 Then
                            Band6M = Band6M + 1
                            Band6MMIX = Band6MMIX + DT.Rows(v).Item(3) + vbNewLine
                        End If
                        If DT.Rows(v).Item(10) = "Y" Or DT.Rows(v).Item(11) = "Y" Then
                            If InStr(Band6MMIXCONF, DT.Rows(v).Item(3)) = 0 Then
                                Band6MCONF = Band6MCONF + 1
                                Band6MMIXCONF = Band6MMIXCONF + DT.Rows(v).Item(3) + vbNewLine
                            End If
                        End If
                End Select
            End If
            ' q is a form-level counter and is not reset here. It rises by one per row and goes to
            ' ProgressBar1.Value, which throws ArgumentOutOfRangeException if q leaves the bar's
            ' Minimum to Maximum range. The bar must therefore be sized for every row scanned,
            ' starting from q's current value.
            q = q + 1
            ProgressBar1.Value = q
        Next

        'end summing files

        Dim FT8POINT As Integer
        Dim FT8POINTCONF As Integer

        ' The band-point total is the sum of distinct entities per band. Example: entity X worked
        ' on 20M and 40M and entity Y on 20M give Band20M = 2 and Band40M = 1, so FT8POINT = 3. If
        ' only X's 20M row is confirmed, FT8POINTCONF = 1.
        FT8POINT = Band160M + Band80M + Band40M + Band30M + Band20M + Band17M + Band15M + Band12M + Band10M + Band6M
        FT8POINTCONF = Band160MCONF + Band80MCONF + Band40MCONF + Band30MCONF + Band20MCONF + Band17MCONF + Band15MCONF + Band12MCONF + Band10MCONF + Band6MCONF

        ' Column 1 receives worked counts and column 2 confirmed counts. The row indices must stay
        ' aligned with the labels set before the scan.
        With Form13AWARDSummary.DataGridView1
            'Column settings
            .Rows(0).Cells(1).Value = DxccTOTAL
            .Rows(1).Cells(1).Value = DxccTOTALCW
            .Rows(2).Cells(1).Value = DxccTOTALDIGITAL
            .Rows(3).Cells(1).Value = DxccTOTALSSB


            .Rows(0).Cells(2).Value = DxccTOTALCONF
            .Rows(1).Cells(2).Value = DxccTOTALCWCONF
            .Rows(2).Cells(2).Value = DxccTOTALDIGITALCONF
            .Rows(3).Cells(2).Value = DxccTOTALSSBCONF

            ' Selection is cleared again because writing values can leave a current cell set.
            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' The current counts go to DataGridView4 in the same row order.
        With Form13AWARDSummary.DataGridView4
            'Column settings
            .Rows(0).Cells(1).Value = DxccCURRENTTOTAL
            .Rows(1).Cells(1).Value = DxccCURRENTTOTALCW
            .Rows(2).Cells(1).Value = DxccCURRENTTOTALDIGITAL
            .Rows(3).Cells(1).Value = DxccCURRENTTOTALSSB


            .Rows(0).Cells(2).Value = DxccCURRENTTOTALCONF
            .Rows(1).Cells(2).Value = DxccCURRENTTOTALCWCONF
            .Rows(2).Cells(2).Value = DxccCURRENTTOTALDIGITALCONF
            .Rows(3).Cells(2).Value = DxccCURRENTTOTALSSBCONF

            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' Submode counts fill DataGridView6 in the order FT4, FT8, FT4 & FT8, PSK, RTTY.
        With Form13AWARDSummary.DataGridView6
            'Column settings
            .Rows(0).Cells(1).Value = DxccTOTALFT4
            .Rows(1).Cells(1).Value = DxccTOTALFT8
            .Rows(2).Cells(1).Value = DxccTOTALFT4FT8
            .Rows(3).Cells(1).Value = DxccTOTALPSK
            .Rows(4).Cells(1).Value = DxccTOTALRTTY


            .Rows(0).Cells(2).Value = DxccTOTALFT4CONF
            .Rows(1).Cells(2).Value = DxccTOTALFT8CONF
            .Rows(2).Cells(2).Value = DxccTOTALFT4FT8CONF
            .Rows(3).Cells(2).Value = DxccTOTALPSKCONF
            .Rows(4).Cells(2).Value = DxccTOTALRTTYCONF

            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' Current submode counts fill DataGridView7 in the same five-row order.
        With Form13AWARDSummary.DataGridView7
            'Column settings
            .Rows(0).Cells(1).Value = DxccCURRENTTOTALFT4
            .Rows(1).Cells(1).Value = DxccCURRENTTOTALFT8
            .Rows(2).Cells(1).Value = DxccCURRENTTOTALFT4FT8
            .Rows(3).Cells(1).Value = DxccCURRENTTOTALPSK
            .Rows(4).Cells(1).Value = DxccCURRENTTOTALRTTY


            .Rows(0).Cells(2).Value = DxccCURRENTTOTALFT4CONF
            .Rows(1).Cells(2).Value = DxccCURRENTTOTALFT8CONF
            .Rows(2).Cells(2).Value = DxccCURRENTTOTALFT4FT8CONF
            .Rows(3).Cells(2).Value = DxccCURRENTTOTALPSKCONF
            .Rows(4).Cells(2).Value = DxccCURRENTTOTALRTTYCONF

            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' The single-row grids take the zone, column 9 and column 18 counts in the same
        ' worked/confirmed column layout.
        With Form13AWARDSummary.DataGridView2
            .Rows(0).Cells(1).Value = WazTOTAL
            .Rows(0).Cells(2).Value = WazTOTALCONF

            .ClearSelection()
            .CurrentCell = Nothing
        End With

        With Form13AWARDSummary.DataGridView3
            .Rows(0).Cells(1).Value = PotaTOTAL
            .Rows(0).Cells(2).Value = PotaTOTALCONF

            .ClearSelection()
            .CurrentCell = Nothing
        End With

        With Form13AWARDSummary.DataGridView5
            ' These two values are the final item counts of ListBox1 and ListBox2, since each
            ' increment went with one Add.
            .Rows(0).Cells(1).Value = UsaTOTAL
            .Rows(0).Cells(2).Value = UsaTOTALCONF

            .ClearSelection()
            .CurrentCell = Nothing
        End With

        ' The challenge grid shows the summed band points, worked and confirmed.
        With Form13AWARDSummary.DataGridView8
            .Rows(0).Cells(1).Value = FT8POINT
            .Rows(0).Cells(2).Value = FT8POINTCONF

            .ClearSelection()
            .CurrentCell = Nothing
        End With

        '' POINT HERE
        With Form16.DataGridView1
            ' Form16.DataGridView1 gets two rows, worked and confirmed. The ten band counts go
            ' into columns 1 through 10, from 160M down to 6M, so the grid must already have at
            ' least eleven columns.
            .RowCount = 2
            'Column settings
            Dim r As Integer
            For r = 0 To 1
                .Rows(r).Height = 19
            Next r

            .Rows(0).Cells(0).Value = "Worked"
            .Rows(1).Cells(0).Value = "Confirmed"

            .Columns(0).HeaderText = "Point"

            .ClearSelection()
            .CurrentCell = Nothing

            ' Row 0 takes the worked band counts in the same band order as the column indices.
            .Rows(0).Cells(1).Value = Band160M
            .Rows(0).Cells(2).Value = Band80M
            .Rows(0).Cells(3).Value = Band40M
            .Rows(0).Cells(4).Value = Band30M
            .Rows(0).Cells(5).Value = Band20M
            .Rows(0).Cells(6).Value = Band17M
            .Rows(0).Cells(7).Value = Band15M
            .Rows(0).Cells(8).Value = Band12M
            .Rows(0).Cells(9).Value = Band10M
            .Rows(0).Cells(10).Value = Band6M

            ' Confirmed band counts go in row 1. After this block the method calls
            ' AwardSummaryBackcolor, so that call sees every summary grid fully filled.
            .Rows(1).Cells(1).Value = Band160MCONF
            .Rows(1).Cells(2).Value = Band80MCONF
            .Rows(1).Cells(3).Value = Band40MCONF
            .Rows(1).Cells(4).Value = Band30MCONF
            .Rows(1).Cells(5).Value = Band20MCONF
            .Rows(1).Cells(6).Value = Band17MCONF
            .Rows(1).Cells(7).Value = Band15MCONF
            .Rows(1).Cells(8).Value = Band12MCONF
            .Rows(1).Cells(9).Value = Band10MCONF
            .Rows(1).Cells(10).Value = Band6MCONF

        End With
        'end CHECK 14
        Call AwardSummaryBackcolor()
    End Sub
End Class
