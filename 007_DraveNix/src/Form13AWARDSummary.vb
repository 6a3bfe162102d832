' Award summary window, filled by Form1SummaryMAIN.Check_14: DXCC all time / current (Mix, CW,
' Digital, Phone), DXCC by digital mode, WAZ, CQ fields, states and the DXCC challenge total.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Form13AWARDSummary
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DataGridView4 As DataGridView
    Friend WithEvents DataGridView6 As DataGridView
    Friend WithEvents DataGridView7 As DataGridView
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents DataGridView3 As DataGridView
    Friend WithEvents DataGridView5 As DataGridView
    Friend WithEvents DataGridView8 As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label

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
        Me.DataGridView1 = New DataGridView() With {.Name = "DataGridView1", .Location = New Point(8, 40), .Size = New Size(206, 100), .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False, .ColumnHeadersHeight = 22}
        Me.DataGridView1.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Award", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Worked", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Confirmed", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView1)
        Me.DataGridView4 = New DataGridView() With {.Name = "DataGridView4", .Location = New Point(220, 40), .Size = New Size(206, 100), .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False, .ColumnHeadersHeight = 22}
        Me.DataGridView4.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Award", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Worked", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Confirmed", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView4)
        Me.DataGridView6 = New DataGridView() With {.Name = "DataGridView6", .Location = New Point(8, 160), .Size = New Size(206, 119), .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False, .ColumnHeadersHeight = 22}
        Me.DataGridView6.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Award", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Worked", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Confirmed", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView6)
        Me.DataGridView7 = New DataGridView() With {.Name = "DataGridView7", .Location = New Point(220, 160), .Size = New Size(206, 119), .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False, .ColumnHeadersHeight = 22}
        Me.DataGridView7.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Award", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Worked", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Confirmed", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView7)
        Me.DataGridView2 = New DataGridView() With {.Name = "DataGridView2", .Location = New Point(8, 310), .Size = New Size(206, 43), .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False, .ColumnHeadersHeight = 22}
        Me.DataGridView2.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Award", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Worked", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Confirmed", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView2)
        Me.DataGridView3 = New DataGridView() With {.Name = "DataGridView3", .Location = New Point(220, 310), .Size = New Size(206, 43), .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False, .ColumnHeadersHeight = 22}
        Me.DataGridView3.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Award", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Worked", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Confirmed", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView3)
        Me.DataGridView5 = New DataGridView() With {.Name = "DataGridView5", .Location = New Point(8, 390), .Size = New Size(206, 43), .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False, .ColumnHeadersHeight = 22}
        Me.DataGridView5.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Award", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Worked", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Confirmed", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView5)
        Me.DataGridView8 = New DataGridView() With {.Name = "DataGridView8", .Location = New Point(220, 390), .Size = New Size(206, 43), .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False, .ColumnHeadersHeight = 22}
        Me.DataGridView8.Columns.AddRange(New DataGridViewColumn() {New DataGridViewTextBoxColumn() With {.HeaderText = "Award", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Worked", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}, New DataGridViewTextBoxColumn() With {.HeaderText = "Confirmed", .Width = 66, .SortMode = DataGridViewColumnSortMode.NotSortable}})
        Me.Controls.Add(Me.DataGridView8)
        Me.Label1 = New Label() With {.Name = "Label1", .Location = New Point(8, 4), .AutoSize = True, .ForeColor = Color.Red}
        Me.Controls.Add(Me.Label1)
        Me.Label2 = New Label() With {.Name = "Label2", .Location = New Point(8, 290), .AutoSize = True, .ForeColor = Color.Red}
        Me.Controls.Add(Me.Label2)
        Me.Label3 = New Label() With {.Name = "Label3", .Location = New Point(220, 290), .AutoSize = True, .ForeColor = Color.Red}
        Me.Controls.Add(Me.Label3)
        Me.Label4 = New Label() With {.Name = "Label4", .Location = New Point(8, 370), .AutoSize = True, .ForeColor = Color.Red}
        Me.Controls.Add(Me.Label4)
        Me.Label5 = New Label() With {.Name = "Label5", .Location = New Point(220, 370), .AutoSize = True, .ForeColor = Color.Red}
        Me.Controls.Add(Me.Label5)
        Me.ClientSize = New Size(436, 440)
        Me.Location = My.MySettings.Default.Location13
        Me.StartPosition = FormStartPosition.Manual
        Me.DataBindings.Add(New Binding("Location", My.MySettings.Default, "Location13", True, DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New Font("Arial", 9.0!)
        Me.Name = "Form13AWARDSummary"
        Me.Text = "Award summary"
        Me.ResumeLayout(False)
    End Sub

End Class
