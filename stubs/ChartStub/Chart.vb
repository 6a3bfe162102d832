' Stand-in for System.Windows.Forms.DataVisualization.Charting (a chart renderer).
' Mono ships that assembly only as a placeholder whose members throw, so the chart windows of
' DraveNix could not even be created. This holds the series and points the code adds or binds
' (so windows open and tests can read what was computed) and draws them as plain GDI+ bars.
' Only the members DraveNix uses are here.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Bar = 7
        StackedBar = 8
        Column = 10
        StackedColumn = 11
    End Enum

    Public Enum ChartColorPalette
        Bright
        Grayscale
        Excel
        Light
        Pastel
        EarthTones
        SemiTransparent
        Berry
        Chocolate
        Fire
        SeaGreen
        BrightPastel
    End Enum

    Public Enum ChartElementType
        [Nothing]
        DataPoint
    End Enum

    <Flags>
    Public Enum LabelAutoFitStyles
        IncreaseFont = 1
        DecreaseFont = 2
    End Enum

    Public Enum LabelOutsidePlotAreaStyle
        Yes = 1
    End Enum

    Public Enum LegendItemOrder
        ReversedSeriesOrder
    End Enum

    ''' <summary>A list whose items can also be found by their Name.</summary>
    Public Class NamedCollection(Of T As NamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each x In Me
                    If x.Name = name Then Return x
                Next
                Throw New ArgumentException("A chart element with the name '" & name & "' could not be found.")
            End Get
        End Property

        Public Function FindByName(name As String) As T
            For Each x In Me
                If x.Name = name Then Return x
            Next
            Return Nothing
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            If FindByName(item.Name) IsNot Nothing Then Throw New ArgumentException("A chart element with the name '" & item.Name & "' already exists.")
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public MustInherit Class NamedElement
        Public Property Name As String = ""
    End Class

    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)

        Friend Owner As Control

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            item.Owner = Owner
        End Sub

        Public Overloads Function Add(name As String) As Series
            Dim s As New Series With {.Name = name}
            Add(s)
            Return s
        End Function
    End Class

    Public Class ChartAreaCollection
        Inherits NamedCollection(Of ChartArea)
    End Class

    Public Class LegendCollection
        Inherits NamedCollection(Of Legend)
    End Class

    Public Class TitleCollection
        Inherits NamedCollection(Of Title)
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double() = {0}
        Public Property AxisLabel As String = ""
        Public Property Label As String = ""
        Public Property Color As Color = Color.Empty
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Friend Shared Function ToDouble(v As Object) As Double
            Dim d As Double
            If v Is Nothing OrElse IsDBNull(v) Then Return 0
            If Double.TryParse(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then Return d
            Return 0
        End Function

    End Class

    Public Class SmartLabelStyle
        Public Property Enabled As Boolean = True
        Public Property AllowOutsidePlotArea As LabelOutsidePlotAreaStyle
    End Class

    Public Class Series
        Inherits NamedElement

        Private ReadOnly custom As New Dictionary(Of String, String)

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
        Friend Owner As Control
        Private labelText As String = ""

        ''' <summary>Point label such as "#VALY"; setting it redraws the chart.</summary>
        Public Property Label As String
            Get
                Return labelText
            End Get
            Set(value As String)
                labelText = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property
        Public Property LabelForeColor As Color = Color.Black
        Public Property LabelBackColor As Color = Color.Empty
        Public Property LabelToolTip As String = ""
        Public Property IsValueShownAsLabel As Boolean
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8)
        Public Property Color As Color = Color.Empty
        Public Property Enabled As Boolean = True
        Public Property SmartLabelStyle As New SmartLabelStyle
        Public ReadOnly Property Points As New DataPointCollection

        ''' <summary>Custom properties such as "DrawingStyle".</summary>
        Default Public Property Item(name As String) As String
            Get
                Dim v As String = Nothing
                custom.TryGetValue(name, v)
                Return v
            End Get
            Set(value As String)
                custom(name) = value
            End Set
        End Property
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class LabelStyle
        Public Property ForeColor As Color = Color.Black
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8)
        Public Property Angle As Integer
        Public Property Interval As Double
        Public Property Enabled As Boolean = True
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleForeColor As Color = Color.Black
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8)
        Public Property Interval As Double
        Public Property Maximum As Double = Double.NaN
        Public Property Minimum As Double = Double.NaN
        Public Property IsReversed As Boolean
        Public Property IsLabelAutoFit As Boolean = True
        Public Property LabelAutoFitStyle As LabelAutoFitStyles = LabelAutoFitStyles.IncreaseFont Or LabelAutoFitStyles.DecreaseFont
        Public Property LabelAutoFitMaxFontSize As Integer = 10
        Public Property LabelAutoFitMinFontSize As Integer = 6
        Public Property LabelStyle As New LabelStyle
        Public Property MajorGrid As New Grid
        Public Property MinorGrid As New Grid With {.Enabled = False}
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class ChartArea
        Inherits NamedElement

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property BackColor As Color = Color.Empty
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
        Public Property AxisY2 As New Axis
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Legend
        Inherits NamedElement

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property Enabled As Boolean = True
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8)
        Public Property IsTextAutoFit As Boolean = True
        Public Property LegendItemOrder As LegendItemOrder
        Public Property Position As New ElementPosition
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Black
    End Class

    Public Class Title
        Inherits NamedElement

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Public Property Text As String = ""
        Public Property Font As Font = New Font("Microsoft Sans Serif", 10)
        Public Property ForeColor As Color = Color.Black
    End Class

    Public Class HitTestResult
        Public Property ChartElementType As ChartElementType = ChartElementType.Nothing
        Public Property PointIndex As Integer = -1
        Public Property Series As Series
    End Class

    Public Class ToolTipEventArgs
        Inherits EventArgs

        Public Sub New(x As Integer, y As Integer, text As String, result As HitTestResult)
            Me.X = x
            Me.Y = y
            Me.Text = text
            Me.HitTestResult = result
        End Sub

        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public Property Text As String
        Public ReadOnly Property HitTestResult As HitTestResult
    End Class

    ''' <summary>A chart control that draws its series as bars (columns, stacked or not).</summary>
    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly tip As New ToolTip
        Private lastTip As String = ""
        ' Rectangles of the bars drawn last, for hit testing.
        Private ReadOnly hits As New List(Of Tuple(Of RectangleF, Series, Integer))

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            Series.Owner = Me
        End Sub

        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Legends As New LegendCollection
        Public ReadOnly Property Titles As New TitleCollection
        Public Property DataSource As Object
        Public Property Palette As ChartColorPalette = ChartColorPalette.BrightPastel

        Public Event GetToolTipText As EventHandler(Of ToolTipEventArgs)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Fills each series' points from DataSource: X from XValueMember, Y from YValueMembers.</summary>
        Public Sub DataBind()
            Dim table As DataTable = Nothing
            If TypeOf DataSource Is DataSet Then
                If CType(DataSource, DataSet).Tables.Count > 0 Then table = CType(DataSource, DataSet).Tables(0)
            ElseIf TypeOf DataSource Is DataTable Then
                table = CType(DataSource, DataTable)
            ElseIf TypeOf DataSource Is DataView Then
                table = CType(DataSource, DataView).ToTable()
            End If
            If table Is Nothing Then Return
            For Each s In Series
                If s.YValueMembers = "" Then Continue For
                s.Points.Clear()
                For Each row As DataRow In table.Rows
                    Dim p As New DataPoint
                    If s.XValueMember <> "" Then
                        Dim x = row(s.XValueMember)
                        p.AxisLabel = Convert.ToString(x)
                        p.XValue = DataPointCollection.ToDouble(x)
                    Else
                        p.XValue = s.Points.Count + 1
                    End If
                    Dim ys = s.YValueMembers.Split(","c)
                    Dim yv(ys.Length - 1) As Double
                    For i = 0 To ys.Length - 1
                        yv(i) = DataPointCollection.ToDouble(row(ys(i).Trim()))
                    Next
                    p.YValues = yv
                    s.Points.Add(p)
                Next
            Next
            Invalidate()
        End Sub

        ''' <summary>Gives every series without a colour the colour of the palette.</summary>
        Public Sub ApplyPaletteColors()
            For i = 0 To Series.Count - 1
                If Series(i).Color.IsEmpty Then Series(i).Color = PaletteColor(i)
            Next
        End Sub

        Public Function PaletteColor(index As Integer) As Color
            Dim colors As Color() = {Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10), Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105), Color.FromArgb(255, 227, 130), Color.FromArgb(18, 156, 221), Color.FromArgb(202, 107, 75), Color.FromArgb(0, 92, 219), Color.FromArgb(243, 210, 136), Color.FromArgb(80, 99, 129)}
            Return colors(index Mod colors.Length)
        End Function

        Private Function SeriesColor(i As Integer) As Color
            Return If(Series(i).Color.IsEmpty, PaletteColor(i), Series(i).Color)
        End Function

        Private Shared Function LabelOf(s As Series, p As DataPoint) As String
            Dim l = If(p.Label <> "", p.Label, s.Label)
            If l = "" AndAlso s.IsValueShownAsLabel Then l = "#VALY"
            Return l.Replace("#VALY", p.YValues(0).ToString()).Replace("#VALX", p.AxisLabel)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.None
            hits.Clear()
            Dim area = If(ChartAreas.Count > 0, ChartAreas(0), New ChartArea)
            Dim top As Single = 4
            For Each t In Titles
                g.DrawString(t.Text, t.Font, New SolidBrush(t.ForeColor), Width / 2.0F - g.MeasureString(t.Text, t.Font).Width / 2, top)
                top += t.Font.Height + 2
            Next
            ' Categories: the axis labels in the order they first appear.
            Dim cats As New List(Of String)
            For Each s In Series
                For Each p In s.Points
                    Dim k = If(p.AxisLabel <> "", p.AxisLabel, p.XValue.ToString())
                    If Not cats.Contains(k) Then cats.Add(k)
                Next
            Next
            Dim horizontal = Series.Count > 0 AndAlso (Series(0).ChartType = SeriesChartType.Bar OrElse Series(0).ChartType = SeriesChartType.StackedBar)
            Dim stacked = Series.Count > 0 AndAlso (Series(0).ChartType = SeriesChartType.StackedBar OrElse Series(0).ChartType = SeriesChartType.StackedColumn)
            Dim legendOn = Legends.Count > 0 AndAlso Legends(0).Enabled AndAlso Series.Count > 0
            Dim legendW As Single = If(legendOn, 90, 0)
            Dim plot As New RectangleF(40, top + 6, Math.Max(10, Width - 50 - legendW), Math.Max(10, Height - top - 36))
            If Not area.BackColor.IsEmpty Then g.FillRectangle(New SolidBrush(area.BackColor), plot)
            ' Largest value on the value axis.
            Dim maxV As Double = 0
            For c = 0 To cats.Count - 1
                Dim sum As Double = 0
                For Each s In Series
                    Dim v = ValueAt(s, cats(c))
                    If stacked Then sum += Math.Max(0, v) Else sum = Math.Max(sum, v)
                Next
                maxV = Math.Max(maxV, sum)
            Next
            If Not Double.IsNaN(area.AxisY.Maximum) Then maxV = area.AxisY.Maximum
            If maxV <= 0 Then maxV = 1
            Dim axisPen As New Pen(Color.Gray)
            g.DrawLine(axisPen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            g.DrawLine(axisPen, plot.Left, plot.Top, plot.Left, plot.Bottom)
            Dim lblFont = area.AxisX.LabelStyle.Font
            Dim xBrush As New SolidBrush(area.AxisX.LabelStyle.ForeColor)
            g.DrawString(maxV.ToString(), lblFont, New SolidBrush(area.AxisY.LabelStyle.ForeColor), If(horizontal, plot.Right - 20, 0), If(horizontal, plot.Bottom + 2, plot.Top))
            If area.AxisX.Title <> "" Then g.DrawString(area.AxisX.Title, area.AxisX.TitleFont, New SolidBrush(area.AxisX.TitleForeColor), plot.Left, Height - area.AxisX.TitleFont.Height - 2)
            If cats.Count > 0 Then
                Dim slot = If(horizontal, plot.Height, plot.Width) / cats.Count
                Dim groups = If(stacked, 1, Math.Max(1, Series.Count))
                For c = 0 To cats.Count - 1
                    Dim baseV As Double = 0
                    For si = 0 To Series.Count - 1
                        Dim s = Series(si)
                        Dim pi = IndexAt(s, cats(c))
                        If pi < 0 Then Continue For
                        Dim v = Math.Max(0, s.Points(pi).YValues(0))
                        Dim lenFrom = CSng(baseV / maxV), lenTo = CSng((baseV + v) / maxV)
                        Dim band = slot * 0.8F / groups, offs = slot * 0.1F + If(stacked, 0, si * band)
                        Dim r As RectangleF
                        If horizontal Then
                            r = New RectangleF(plot.Left + lenFrom * plot.Width, plot.Top + c * slot + offs, (lenTo - lenFrom) * plot.Width, band)
                        Else
                            r = New RectangleF(plot.Left + c * slot + offs, plot.Bottom - lenTo * plot.Height, band, (lenTo - lenFrom) * plot.Height)
                        End If
                        Dim col = If(s.Points(pi).Color.IsEmpty, SeriesColor(si), s.Points(pi).Color)
                        g.FillRectangle(New SolidBrush(col), r)
                        hits.Add(Tuple.Create(r, s, pi))
                        Dim lbl = LabelOf(s, s.Points(pi))
                        If lbl <> "" AndAlso v > 0 Then g.DrawString(lbl, s.Font, New SolidBrush(s.LabelForeColor), r.X, If(horizontal, r.Y, r.Y - s.Font.Height))
                        If stacked Then baseV += v
                    Next
                    If horizontal Then
                        g.DrawString(cats(c), lblFont, xBrush, 0, plot.Top + c * slot + slot / 2 - lblFont.Height / 2)
                    Else
                        g.DrawString(cats(c), lblFont, xBrush, plot.Left + c * slot, plot.Bottom + 2)
                    End If
                Next
            End If
            If legendOn Then
                Dim lg = Legends(0)
                If Not lg.BackColor.IsEmpty Then g.FillRectangle(New SolidBrush(lg.BackColor), Width - legendW, plot.Top, legendW, Series.Count * 16)
                For si = 0 To Series.Count - 1
                    g.FillRectangle(New SolidBrush(SeriesColor(si)), Width - legendW + 2, plot.Top + si * 16 + 3, 10, 10)
                    g.DrawString(Series(si).Name, lg.Font, New SolidBrush(lg.ForeColor), Width - legendW + 14, plot.Top + si * 16)
                Next
            End If
        End Sub

        Private Shared Function IndexAt(s As Series, cat As String) As Integer
            For i = 0 To s.Points.Count - 1
                If If(s.Points(i).AxisLabel <> "", s.Points(i).AxisLabel, s.Points(i).XValue.ToString()) = cat Then Return i
            Next
            Return -1
        End Function

        Private Shared Function ValueAt(s As Series, cat As String) As Double
            Dim i = IndexAt(s, cat)
            Return If(i < 0, 0, s.Points(i).YValues(0))
        End Function

        Public Function HitTest(x As Integer, y As Integer) As HitTestResult
            For Each h In hits
                If h.Item1.Contains(x, y) Then Return New HitTestResult With {.ChartElementType = ChartElementType.DataPoint, .Series = h.Item2, .PointIndex = h.Item3}
            Next
            Return New HitTestResult
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim args As New ToolTipEventArgs(e.X, e.Y, "", HitTest(e.X, e.Y))
            RaiseEvent GetToolTipText(Me, args)
            If args.Text <> lastTip Then
                lastTip = args.Text
                tip.SetToolTip(Me, args.Text)
            End If
        End Sub

    End Class

End Namespace
