<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLatLon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLatLon))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblGrid = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.rbDMS = New System.Windows.Forms.RadioButton()
        Me.rbReal = New System.Windows.Forms.RadioButton()
        Me.cboLat = New System.Windows.Forms.ComboBox()
        Me.cboLon = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLatDeg = New System.Windows.Forms.Label()
        Me.lblLatMin = New System.Windows.Forms.Label()
        Me.lblLatSec = New System.Windows.Forms.Label()
        Me.lblLonDeg = New System.Windows.Forms.Label()
        Me.lblLonMin = New System.Windows.Forms.Label()
        Me.lblLonSec = New System.Windows.Forms.Label()
        Me.edLatDeg = New System.Windows.Forms.TextBox()
        Me.edLatMin = New System.Windows.Forms.TextBox()
        Me.edLatSec = New System.Windows.Forms.TextBox()
        Me.edLonMin = New System.Windows.Forms.TextBox()
        Me.edLonDeg = New System.Windows.Forms.TextBox()
        Me.edLonSec = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblGrid, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnok, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Button3, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.rbDMS, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rbReal, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboLat, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cboLon, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLatDeg, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLatMin, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLatSec, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLonDeg, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLonMin, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLonSec, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.edLatDeg, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.edLatMin, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.edLatSec, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.edLonMin, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.edLonDeg, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.edLonSec, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioButton1, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(358, 136)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lblGrid
        '
        Me.lblGrid.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblGrid.AutoSize = True
        Me.lblGrid.Location = New System.Drawing.Point(3, 115)
        Me.lblGrid.Name = "lblGrid"
        Me.lblGrid.Size = New System.Drawing.Size(0, 13)
        Me.lblGrid.TabIndex = 24
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button1.Location = New System.Drawing.Point(92, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Calc"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnok
        '
        Me.btnok.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnok.Enabled = False
        Me.btnok.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnok.Location = New System.Drawing.Point(181, 110)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(75, 23)
        Me.btnok.TabIndex = 11
        Me.btnok.Text = "OK"
        Me.btnok.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Button3.Location = New System.Drawing.Point(270, 110)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "Cancel"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'rbDMS
        '
        Me.rbDMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbDMS.AutoSize = True
        Me.rbDMS.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rbDMS.Checked = True
        Me.rbDMS.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rbDMS.Location = New System.Drawing.Point(3, 5)
        Me.rbDMS.Name = "rbDMS"
        Me.rbDMS.Size = New System.Drawing.Size(83, 17)
        Me.rbDMS.TabIndex = 0
        Me.rbDMS.TabStop = True
        Me.rbDMS.Text = "DMS"
        Me.rbDMS.UseVisualStyleBackColor = False
        '
        'rbReal
        '
        Me.rbReal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbReal.AutoSize = True
        Me.rbReal.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rbReal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rbReal.Location = New System.Drawing.Point(92, 5)
        Me.rbReal.Name = "rbReal"
        Me.rbReal.Size = New System.Drawing.Size(83, 17)
        Me.rbReal.TabIndex = 1
        Me.rbReal.Text = "DD.dddddd"
        Me.rbReal.UseVisualStyleBackColor = False
        '
        'cboLat
        '
        Me.cboLat.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLat.FormattingEnabled = True
        Me.cboLat.Items.AddRange(New Object() {"North", "South"})
        Me.cboLat.Location = New System.Drawing.Point(3, 43)
        Me.cboLat.Name = "cboLat"
        Me.cboLat.Size = New System.Drawing.Size(83, 21)
        Me.cboLat.TabIndex = 2
        '
        'cboLon
        '
        Me.cboLon.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLon.FormattingEnabled = True
        Me.cboLon.Items.AddRange(New Object() {"East", "West"})
        Me.cboLon.Location = New System.Drawing.Point(3, 83)
        Me.cboLon.Name = "cboLon"
        Me.cboLon.Size = New System.Drawing.Size(83, 21)
        Me.cboLon.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(18, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Latitude"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(13, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Longitude"
        '
        'lblLatDeg
        '
        Me.lblLatDeg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLatDeg.AutoSize = True
        Me.lblLatDeg.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblLatDeg.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblLatDeg.Location = New System.Drawing.Point(106, 27)
        Me.lblLatDeg.Name = "lblLatDeg"
        Me.lblLatDeg.Size = New System.Drawing.Size(54, 13)
        Me.lblLatDeg.TabIndex = 9
        Me.lblLatDeg.Text = "Degrees"
        '
        'lblLatMin
        '
        Me.lblLatMin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLatMin.AutoSize = True
        Me.lblLatMin.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblLatMin.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblLatMin.Location = New System.Drawing.Point(197, 27)
        Me.lblLatMin.Name = "lblLatMin"
        Me.lblLatMin.Size = New System.Drawing.Size(51, 13)
        Me.lblLatMin.TabIndex = 10
        Me.lblLatMin.Text = "Minutes"
        '
        'lblLatSec
        '
        Me.lblLatSec.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLatSec.AutoSize = True
        Me.lblLatSec.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblLatSec.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblLatSec.Location = New System.Drawing.Point(284, 27)
        Me.lblLatSec.Name = "lblLatSec"
        Me.lblLatSec.Size = New System.Drawing.Size(56, 13)
        Me.lblLatSec.TabIndex = 11
        Me.lblLatSec.Text = "Seconds"
        '
        'lblLonDeg
        '
        Me.lblLonDeg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLonDeg.AutoSize = True
        Me.lblLonDeg.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblLonDeg.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblLonDeg.Location = New System.Drawing.Point(106, 67)
        Me.lblLonDeg.Name = "lblLonDeg"
        Me.lblLonDeg.Size = New System.Drawing.Size(54, 13)
        Me.lblLonDeg.TabIndex = 12
        Me.lblLonDeg.Text = "Degrees"
        '
        'lblLonMin
        '
        Me.lblLonMin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLonMin.AutoSize = True
        Me.lblLonMin.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblLonMin.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblLonMin.Location = New System.Drawing.Point(197, 67)
        Me.lblLonMin.Name = "lblLonMin"
        Me.lblLonMin.Size = New System.Drawing.Size(51, 13)
        Me.lblLonMin.TabIndex = 13
        Me.lblLonMin.Text = "Minutes"
        '
        'lblLonSec
        '
        Me.lblLonSec.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLonSec.AutoSize = True
        Me.lblLonSec.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblLonSec.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblLonSec.Location = New System.Drawing.Point(284, 67)
        Me.lblLonSec.Name = "lblLonSec"
        Me.lblLonSec.Size = New System.Drawing.Size(56, 13)
        Me.lblLonSec.TabIndex = 14
        Me.lblLonSec.Text = "Seconds"
        '
        'edLatDeg
        '
        Me.edLatDeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edLatDeg.Location = New System.Drawing.Point(92, 43)
        Me.edLatDeg.Name = "edLatDeg"
        Me.edLatDeg.Size = New System.Drawing.Size(83, 20)
        Me.edLatDeg.TabIndex = 3
        '
        'edLatMin
        '
        Me.edLatMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edLatMin.Location = New System.Drawing.Point(181, 43)
        Me.edLatMin.Name = "edLatMin"
        Me.edLatMin.Size = New System.Drawing.Size(83, 20)
        Me.edLatMin.TabIndex = 4
        '
        'edLatSec
        '
        Me.edLatSec.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edLatSec.Location = New System.Drawing.Point(270, 43)
        Me.edLatSec.Name = "edLatSec"
        Me.edLatSec.Size = New System.Drawing.Size(85, 20)
        Me.edLatSec.TabIndex = 5
        '
        'edLonMin
        '
        Me.edLonMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edLonMin.Location = New System.Drawing.Point(181, 83)
        Me.edLonMin.Name = "edLonMin"
        Me.edLonMin.Size = New System.Drawing.Size(83, 20)
        Me.edLonMin.TabIndex = 8
        '
        'edLonDeg
        '
        Me.edLonDeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edLonDeg.Location = New System.Drawing.Point(92, 83)
        Me.edLonDeg.Name = "edLonDeg"
        Me.edLonDeg.Size = New System.Drawing.Size(83, 20)
        Me.edLonDeg.TabIndex = 7
        '
        'edLonSec
        '
        Me.edLonSec.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edLonSec.Location = New System.Drawing.Point(270, 83)
        Me.edLonSec.Name = "edLonSec"
        Me.edLonSec.Size = New System.Drawing.Size(85, 20)
        Me.edLonSec.TabIndex = 9
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TableLayoutPanel1.SetColumnSpan(Me.RadioButton1, 2)
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RadioButton1.Location = New System.Drawing.Point(181, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(116, 17)
        Me.RadioButton1.TabIndex = 23
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "DD MM.mmmmm"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'frmLatLon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.CancelButton = Me.Button3
        Me.ClientSize = New System.Drawing.Size(358, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLatLon"
        Me.Text = "Calculate Grid Locator"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents rbDMS As System.Windows.Forms.RadioButton
    Friend WithEvents rbReal As System.Windows.Forms.RadioButton
    Friend WithEvents cboLat As System.Windows.Forms.ComboBox
    Friend WithEvents cboLon As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLatDeg As System.Windows.Forms.Label
    Friend WithEvents lblLatMin As System.Windows.Forms.Label
    Friend WithEvents lblLatSec As System.Windows.Forms.Label
    Friend WithEvents lblLonDeg As System.Windows.Forms.Label
    Friend WithEvents lblLonMin As System.Windows.Forms.Label
    Friend WithEvents lblLonSec As System.Windows.Forms.Label
    Friend WithEvents edLatDeg As System.Windows.Forms.TextBox
    Friend WithEvents edLatMin As System.Windows.Forms.TextBox
    Friend WithEvents edLatSec As System.Windows.Forms.TextBox
    Friend WithEvents edLonMin As System.Windows.Forms.TextBox
    Friend WithEvents edLonDeg As System.Windows.Forms.TextBox
    Friend WithEvents edLonSec As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblGrid As System.Windows.Forms.Label
End Class
