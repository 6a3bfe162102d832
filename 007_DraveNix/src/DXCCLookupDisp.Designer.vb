<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DXCCLookupDisp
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DXCCLookupDisp))
        Me.LookupDisplay = New System.Windows.Forms.DataGridView()
        CType(Me.LookupDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LookupDisplay
        '
        Me.LookupDisplay.AllowUserToAddRows = False
        Me.LookupDisplay.AllowUserToDeleteRows = False
        Me.LookupDisplay.AllowUserToResizeColumns = False
        Me.LookupDisplay.AllowUserToResizeRows = False
        Me.LookupDisplay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LookupDisplay.DefaultCellStyle = DataGridViewCellStyle4
        Me.LookupDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LookupDisplay.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.LookupDisplay.Location = New System.Drawing.Point(0, 0)
        Me.LookupDisplay.Name = "LookupDisplay"
        Me.LookupDisplay.ReadOnly = True
        Me.LookupDisplay.RowHeadersVisible = False
        Me.LookupDisplay.ShowCellErrors = False
        Me.LookupDisplay.ShowCellToolTips = False
        Me.LookupDisplay.ShowEditingIcon = False
        Me.LookupDisplay.ShowRowErrors = False
        Me.LookupDisplay.Size = New System.Drawing.Size(457, 126)
        Me.LookupDisplay.TabIndex = 0
        '
        'DXCCLookupDisp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 126)
        Me.Controls.Add(Me.LookupDisplay)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DXCCLookupDisp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DXCCLookupDisp"
        Me.TopMost = True
        CType(Me.LookupDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LookupDisplay As System.Windows.Forms.DataGridView
End Class
