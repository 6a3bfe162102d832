<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4QSoyear
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4QSoyear))
        Me.ChartQSOyear = New System.Windows.Forms.DataVisualization.Charting.Chart()
        CType(Me.ChartQSOyear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartQSOyear
        '
        ChartArea1.Name = "ChartArea1"
        Me.ChartQSOyear.ChartAreas.Add(ChartArea1)
        Me.ChartQSOyear.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.LegendItemOrder = System.Windows.Forms.DataVisualization.Charting.LegendItemOrder.ReversedSeriesOrder
        Legend1.Name = "Legend1"
        Legend1.Position.Auto = False
        Legend1.Position.Height = 5.345212!
        Legend1.Position.Width = 90.0!
        Legend1.Position.X = 1.0!
        Legend1.Position.Y = 1.0!
        Me.ChartQSOyear.Legends.Add(Legend1)
        Me.ChartQSOyear.Location = New System.Drawing.Point(0, 0)
        Me.ChartQSOyear.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ChartQSOyear.Name = "ChartQSOyear"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.ChartQSOyear.Series.Add(Series1)
        Me.ChartQSOyear.Size = New System.Drawing.Size(541, 178)
        Me.ChartQSOyear.TabIndex = 0
        Me.ChartQSOyear.Text = "Chart1"
        '
        'Form4QSoyear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(541, 178)
        Me.Controls.Add(Me.ChartQSOyear)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form4QSoyear"
        Me.Text = "NewLogOSH QSOs Year"
        CType(Me.ChartQSOyear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChartQSOyear As System.Windows.Forms.DataVisualization.Charting.Chart
End Class
