' List of the informational entries (calls holding "=") or of the QSOs with unknown DXCC, filled by
' Form1SummaryMAIN.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form18Informationalentries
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
        Me.DataGridView1.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Date", .Width = 74, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Call", .Width = 74, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Mode", .Width = 74, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Band", .Width = 74, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "DXCC", .Width = 74, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView1)
        Me.ClientSize = New Size(392, 300)
        Me.Location = My.MySettings.Default.Location18
        Me.StartPosition = FormStartPosition.Manual
        Me.DataBindings.Add(New Binding("Location", My.MySettings.Default, "Location18", True, DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New Font("Arial", 9.0!)
        Me.Name = "Form18Informationalentries"
        Me.Text = "Informational entries"
        Me.ResumeLayout(False)
    End Sub

End Class
