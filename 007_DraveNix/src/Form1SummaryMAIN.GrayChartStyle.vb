' Switches the charts on this summary form and on many other statistics forms between a dim-gray
' dark look and a white light look. A single method reads the Checked state of one menu item and
' writes a fixed list of colours onto each chart: its first chart area, first legend, axis labels,
' X-axis title, and in most cases its first series and, for a few charts, its first title. A small
' set of form backgrounds and labels is changed too. Both branches write the same properties on
' the same objects, so calling the method again after the item changes replaces every colour the
' other branch set. The method keeps no state of its own; the menu item is its only input.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms.DataVisualization.Charting.Chart ' Bring in the namespace which holds the Chart and its associated objects
Imports System.Windows.Forms.DataVisualization.Charting ' Bring in the namespace which holds the Chart and its associated objects
Imports System.Drawing.Color
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.String
Imports System.Data.SQLite
Imports ChilkatDotNet48
Imports CSAudioRecorder
Imports MMVARILib
Imports System.Runtime.InteropServices


Partial Public Class Form1SummaryMAIN
    Inherits System.Windows.Forms.Form

#Region "GRAY stile"
    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole result is the change to control colours.
    ''' The work runs in a fixed order: this form's seven charts, then the first chart of each other
    ''' form, then the extra charts and labels of the monthly-activity form, and last the series
    ''' label colours and Label2 of this form. Nothing here catches exceptions. If any indexed chart
    ''' element is missing, the exception ends the run part-way, leaving the charts before it
    ''' restyled and the ones after it with their previous colours.
    ''' </summary>
    Private Sub GrayBackcolor_Chart()

        ' The menu item's Checked value is only read, never changed, so whatever toggles the item
        ' must do so before this runs. Calling the method without changing the item just writes
        ' the same colours again. The gray branch pairs DimGray backgrounds with White text, and
        ' the Else branch pairs White backgrounds with mostly Black text.
        If (GrayBackcolorToolStripMenuItem.Checked = True) Then

            ' Every block indexes element 0 of ChartAreas and Legends, so each chart styled here
            ' must have at least one chart area and one legend; an empty collection makes the
            ' indexer throw. Only the first area and the first legend change, so any extra areas
            ' or legends keep their own colours in both themes.
            With Chart1
                ' The chart's own BackColor covers the whole control surface, and the next line
                ' colours the first plotting area inside it. Setting both gives the two the same
                ' shade; setting only one would leave the other at its designer colour.
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                ' The legend's background and text colour are always written as a pair. This way a
                ' legend never ends up with the text colour of one theme on the background of the
                ' other.
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                ' LabelStyle.ForeColor colours the tick labels along the axis, which is separate
                ' from the axis title colour set on the next line.
                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                ' Only the X axis gets a title colour. No branch ever writes AxisY.TitleForeColor,
                ' so Y-axis titles keep whatever colour they were given elsewhere in both themes.
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

            End With

            ' Chart2, Chart3 and Chart4 are the only charts in this method whose Titles(0) is
            ' written. Each of them therefore needs at least one title, while the other charts
            ' need none for this method to run.
            With Chart2
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White
                ' Series(0) reaches only the first series, so any further series in the chart keep
                ' their own label colours. For Chart2 this same White is written once more near
                ' the end of the branch.
                .Series(0).LabelForeColor = Color.White
                .Titles(0).ForeColor = Color.White
            End With

            ' Chart3 follows the pattern of Chart2 exactly, including the first title and the
            ' first-series label colour, so it carries the same need for one title and one series.
            With Chart3
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White
                .Series(0).LabelForeColor = Color.White
                .Titles(0).ForeColor = Color.White

            End With

            With Chart4
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White
                .Series(0).LabelForeColor = Color.White
                .Titles(0).ForeColor = Color.White
            End With

            ' Like Chart1, Chart5 gets no series or title colour inside its block. Its
            ' first-series label colour is written only in the closing lines of the branch, and
            ' that write still requires the chart to hold at least one series.
            With Chart5
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

            End With

            ' Chart6 sets its first-series label colour inside its block but has no title line, so
            ' unlike Chart2 to Chart4 it needs no Titles entry.
            With Chart6
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White
                .Series(0).LabelForeColor = Color.White

            End With

            ' Chart7 is styled like Chart6 except for the colour of its X-axis title on the next
            ' lines but one.
            With Chart7
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                ' Chart7 is the one chart whose X-axis title gets a highlight colour rather than
                ' the plain text colour: Yellow here against DimGray, and Red in the Else branch
                ' against White.
                .ChartAreas(0).AxisX.TitleForeColor = Color.Yellow
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            ' From here the method reaches into other forms through the form's name rather than a
            ' variable, which in Visual Basic resolves to that form's default instance. The
            ' colours therefore land on that instance only; a separate copy of the form created
            ' with New keeps its designer colours.
            With Form3QSObymodeyear.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White


            End With
            With Form4QSObybandyear.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White


            End With
            ' This block and the two before it write no series label colour in either branch.
            ' Those three charts keep their data-point label colour in both themes, and they need
            ' no series for this method to run.
            With Form5QSObycontinestyear.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White


            End With
            ' From this block on, every other-form chart again writes Series(0).LabelForeColor, so
            ' each of these charts must contain at least one series or the run stops here.
            With Form6DXCCbyyearallmix.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            ' The blocks for the other forms have no dependency on one another, since each writes
            ' only its own chart. Reordering them changes nothing except the point at which a
            ' missing element would stop the run.
            With Form7.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form8.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form9QSLRCVDSentALL.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form10CUMULATIVEQSO.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            ' The four Form11-named blocks that start here are identical in content and differ
            ' only in which form's Chart1 they reach.
            With Form11CUMULATIVEDxccALLBandMIX.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form11aCumulativeDXCCAllbandCW.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form11bCumulativeDXCCALLBandDIGI.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With


            With Form11cCUMULATIVEDXCCallBandPhone.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With
            With Form12CumulativeCQDXFIELDallBand.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form14QSObyModeAllTime.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form15QSobyBandAllTime.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With
            ' The monthly-activity form is the only other form with four charts styled here. It is
            ' also the only other form whose own background and labels change, a few lines below.
            With Form17ThisMonthactivity.Chart1
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form17ThisMonthactivity.Chart2
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form17ThisMonthactivity.Chart3
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            With Form17ThisMonthactivity.Chart4
                .BackColor = Color.DimGray
                .ChartAreas(0).BackColor = Color.DimGray
                .Legends(0).BackColor = Color.DimGray
                .Legends(0).ForeColor = Color.White

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.White
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.White

                .Series(0).LabelForeColor = Color.White
            End With

            ' Among the other forms, only this one has its BackColor changed; every other form
            ' keeps its own background while its chart turns gray. Neither branch sets this
            ' summary form's own BackColor.
            Form17ThisMonthactivity.BackColor = Color.DimGray
            ' The two labels of the monthly-activity form use Yellow in this branch and Blue in
            ' the Else branch, not the plain White and Black used for chart text.
            Form17ThisMonthactivity.Label1.ForeColor = Color.Yellow
            Form17ThisMonthactivity.Label2.ForeColor = Color.Yellow

            ' These five writes give Chart1 and Chart5 their only series label colour in this
            ' branch, and for Chart2 to Chart4 they repeat the White already set in their blocks.
            ' Chart6 and Chart7 are not in this list and keep the value written in their own
            ' blocks.
            Chart1.Series(0).LabelForeColor = Color.White
            Chart2.Series(0).LabelForeColor = Color.White
            Chart3.Series(0).LabelForeColor = Color.White
            Chart4.Series(0).LabelForeColor = Color.White
            Chart5.Series(0).LabelForeColor = Color.White
            ' This Label2 belongs to this form, not to the monthly-activity form whose labels were
            ' set just above. It is Yellow in this branch and Black in the Else branch.
            Label2.ForeColor = Color.Yellow

        Else
            ' Light theme. Each object listed in the gray branch is coloured again in the same
            ' order, so one call fully replaces the gray look with this one.
            With Chart1

                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.Black
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black

            End With

            ' In this branch Chart2 to Chart4 get Blue titles and Blue first-series labels inside
            ' their blocks. The closing lines of the branch then set those series labels to Black,
            ' so after the call their data-point labels are Black and only their titles stay Blue.
            With Chart2
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Blue
                .Titles(0).ForeColor = Color.Blue
            End With

            With Chart3
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Blue
                .Titles(0).ForeColor = Color.Blue
            End With

            With Chart4
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Blue
                .Titles(0).ForeColor = Color.Blue

            End With


            ' As in the gray branch, Chart5's block leaves the series label colour to the closing
            ' lines, where Black is written.
            With Chart5
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.Black
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black

            End With
            ' Chart6 writes Black for its first-series labels here, and it is not touched again in
            ' the closing lines, so Black is its final value.
            With Chart6
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.Black
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black

            End With

            ' Chart7's first-series labels are set to Black here and stay Black, because Chart7 is
            ' not in the closing list either.
            With Chart7
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.Red
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With

            ' The other forms are reached through the same default instances as in the gray
            ' branch. A form turned gray by an earlier call is therefore the same object set back
            ' to white here.
            With Form3QSObymodeyear.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black

            End With
            With Form4QSObybandyear.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black

            End With
            With Form5QSObycontinestyear.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black

            End With
            ' As in the gray branch, series label colouring resumes with this block; the three
            ' blocks above leave their series labels alone in both themes.
            With Form6DXCCbyyearallmix.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With

            With Form7.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With

            With Form8.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With

            With Form9QSLRCVDSentALL.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            ' Each remaining other-form block has the same shape: white backgrounds, black legend
            ' and axis label text, and Black first-series labels, so each still needs one chart
            ' area, one legend and one series.
            With Form10CUMULATIVEQSO.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            With Form11CUMULATIVEDxccALLBandMIX.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            With Form11aCumulativeDXCCAllbandCW.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            With Form11bCumulativeDXCCALLBandDIGI.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With


            With Form11cCUMULATIVEDXCCallBandPhone.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With

            With Form12CumulativeCQDXFIELDallBand.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With

            With Form14QSObyModeAllTime.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            With Form15QSobyBandAllTime.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.White
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            ' In this branch the monthly-activity charts use Black for their X-axis titles,
            ' matching the White they get in the gray branch.
            With Form17ThisMonthactivity.Chart1
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.Black
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            With Form17ThisMonthactivity.Chart2
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.Black
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            With Form17ThisMonthactivity.Chart3
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.Black
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            With Form17ThisMonthactivity.Chart4
                .BackColor = Color.White
                .ChartAreas(0).BackColor = Color.White
                .Legends(0).BackColor = Color.White
                .Legends(0).ForeColor = Color.Black

                .ChartAreas(0).AxisX.LabelStyle.ForeColor = Color.Black
                .ChartAreas(0).AxisX.TitleForeColor = Color.Black
                .ChartAreas(0).AxisY.LabelStyle.ForeColor = Color.Black
                .Series(0).LabelForeColor = Color.Black
            End With
            ' The monthly-activity form's background returns to White and its two labels to Blue,
            ' replacing the DimGray and Yellow of the gray branch.
            Form17ThisMonthactivity.BackColor = Color.White
            Form17ThisMonthactivity.Label1.ForeColor = Color.Blue
            Form17ThisMonthactivity.Label2.ForeColor = Color.Blue
            ' Because these lines run after the per-chart blocks, they set the final values.
            ' Chart2 to Chart4 end with Black series labels even though their blocks just wrote
            ' Blue, and Chart1 and Chart5 get their series colour only here. Moving these lines
            ' above the blocks would leave Chart2 to Chart4 with Blue labels.
            Chart1.Series(0).LabelForeColor = Color.Black
            Chart2.Series(0).LabelForeColor = Color.Black
            Chart3.Series(0).LabelForeColor = Color.Black
            Chart4.Series(0).LabelForeColor = Color.Black
            Chart5.Series(0).LabelForeColor = Color.Black
            ' This form's Label2 turns Black, the light-theme counterpart of the Yellow it gets in
            ' the gray branch.
            Label2.ForeColor = Color.Black

        End If
    End Sub
#End Region


End Class
