' DXCC Challenge points by band, filled by Form1SummaryMAIN.Check_14.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form16
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents DataGridView1 As DataGridView

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.DataGridView1 = New DataGridView() With {.Name = "DataGridView1", .Location = New Point(0, 0), .Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False, .ColumnHeadersHeight = 22}
        Me.DataGridView1.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Point", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "160M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "80M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "40M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "30M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "20M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "17M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "15M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "12M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "10M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "6M", .Width = 56, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView1)
        Me.ClientSize = My.MySettings.Default.Size16
        Me.DataBindings.Add(New Binding("ClientSize", My.MySettings.Default, "Size16", True, DataSourceUpdateMode.OnPropertyChanged))
        Me.Location = My.MySettings.Default.Location16
        Me.StartPosition = FormStartPosition.Manual
        Me.DataBindings.Add(New Binding("Location", My.MySettings.Default, "Location16", True, DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New Font("Arial", 9.0!)
        Me.Name = "Form16"
        Me.Text = "DXCC Challenge point"
        Me.ResumeLayout(False)
    End Sub

End Class
