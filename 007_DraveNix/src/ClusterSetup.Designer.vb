<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClusterSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClusterSetup))
        Me.rbBottomOfGrid = New System.Windows.Forms.RadioButton()
        Me.rbTopofGrid = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.TelnetOSHWindowClr = New System.Windows.Forms.Label()
        Me.GridColor2 = New System.Windows.Forms.Label()
        Me.GridColor1 = New System.Windows.Forms.Label()
        Me.cmbSaveSetting = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNumberofSpots = New System.Windows.Forms.TextBox()
        Me.chkAutoLogin = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtuser = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbClusterSelect = New System.Windows.Forms.ComboBox()
        Me.chkHighlightFullRow = New System.Windows.Forms.CheckBox()
        Me.chkHighlighCallsignOnly = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbBottomOfGrid
        '
        Me.rbBottomOfGrid.AutoSize = True
        Me.rbBottomOfGrid.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBottomOfGrid.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rbBottomOfGrid.Location = New System.Drawing.Point(6, 51)
        Me.rbBottomOfGrid.Name = "rbBottomOfGrid"
        Me.rbBottomOfGrid.Size = New System.Drawing.Size(162, 22)
        Me.rbBottomOfGrid.TabIndex = 53
        Me.rbBottomOfGrid.TabStop = True
        Me.rbBottomOfGrid.Text = "Lower part of the grid " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rbBottomOfGrid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBottomOfGrid.UseVisualStyleBackColor = True
        '
        'rbTopofGrid
        '
        Me.rbTopofGrid.AutoSize = True
        Me.rbTopofGrid.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTopofGrid.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rbTopofGrid.Location = New System.Drawing.Point(6, 26)
        Me.rbTopofGrid.Name = "rbTopofGrid"
        Me.rbTopofGrid.Size = New System.Drawing.Size(118, 22)
        Me.rbTopofGrid.TabIndex = 52
        Me.rbTopofGrid.TabStop = True
        Me.rbTopofGrid.Text = "Top of the grid "
        Me.rbTopofGrid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbTopofGrid.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(63, 114)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(160, 17)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = "TelnetOSH Special Color " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Blue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 116)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 15)
        Me.Label18.TabIndex = 49
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(63, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(141, 23)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "TelnetOSH Text color "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 47
        '
        'label6
        '
        Me.label6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.label6.Location = New System.Drawing.Point(63, 73)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(160, 16)
        Me.label6.TabIndex = 46
        Me.label6.Text = "TelnetOSH window color "
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TelnetOSHWindowClr
        '
        Me.TelnetOSHWindowClr.BackColor = System.Drawing.Color.Black
        Me.TelnetOSHWindowClr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TelnetOSHWindowClr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelnetOSHWindowClr.Location = New System.Drawing.Point(9, 74)
        Me.TelnetOSHWindowClr.Name = "TelnetOSHWindowClr"
        Me.TelnetOSHWindowClr.Size = New System.Drawing.Size(48, 15)
        Me.TelnetOSHWindowClr.TabIndex = 45
        '
        'GridColor2
        '
        Me.GridColor2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GridColor2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColor2.Location = New System.Drawing.Point(9, 49)
        Me.GridColor2.Name = "GridColor2"
        Me.GridColor2.Size = New System.Drawing.Size(157, 16)
        Me.GridColor2.TabIndex = 44
        Me.GridColor2.Text = "Spots Table Grid Color 2"
        Me.GridColor2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GridColor1
        '
        Me.GridColor1.BackColor = System.Drawing.Color.Beige
        Me.GridColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GridColor1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColor1.Location = New System.Drawing.Point(9, 33)
        Me.GridColor1.Name = "GridColor1"
        Me.GridColor1.Size = New System.Drawing.Size(157, 16)
        Me.GridColor1.TabIndex = 43
        Me.GridColor1.Text = "Spots Table Grid Color 1"
        Me.GridColor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSaveSetting
        '
        Me.cmbSaveSetting.BackColor = System.Drawing.Color.White
        Me.cmbSaveSetting.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbSaveSetting.Image = CType(resources.GetObject("cmbSaveSetting.Image"), System.Drawing.Image)
        Me.cmbSaveSetting.Location = New System.Drawing.Point(524, 95)
        Me.cmbSaveSetting.Name = "cmbSaveSetting"
        Me.cmbSaveSetting.Size = New System.Drawing.Size(64, 40)
        Me.cmbSaveSetting.TabIndex = 42
        Me.cmbSaveSetting.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmbSaveSetting.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(338, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(204, 20)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Number of spots to keep " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumberofSpots
        '
        Me.txtNumberofSpots.Location = New System.Drawing.Point(377, 103)
        Me.txtNumberofSpots.Name = "txtNumberofSpots"
        Me.txtNumberofSpots.Size = New System.Drawing.Size(121, 27)
        Me.txtNumberofSpots.TabIndex = 40
        Me.txtNumberofSpots.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkAutoLogin
        '
        Me.chkAutoLogin.AutoSize = True
        Me.chkAutoLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoLogin.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkAutoLogin.Location = New System.Drawing.Point(9, 148)
        Me.chkAutoLogin.Name = "chkAutoLogin"
        Me.chkAutoLogin.Size = New System.Drawing.Size(230, 19)
        Me.chkAutoLogin.TabIndex = 39
        Me.chkAutoLogin.Text = "Automatic access to the Cluster "
        Me.chkAutoLogin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAutoLogin.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(6, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 18)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Password (Option)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(146, 119)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(167, 23)
        Me.txtPassword.TabIndex = 37
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(6, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 18)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Nome utente (Call)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtuser
        '
        Me.txtuser.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtuser.Location = New System.Drawing.Point(146, 81)
        Me.txtuser.Name = "txtuser"
        Me.txtuser.Size = New System.Drawing.Size(167, 23)
        Me.txtuser.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(198, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 19)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Telnet cluster selected "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbClusterSelect
        '
        Me.cmbClusterSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClusterSelect.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClusterSelect.FormattingEnabled = True
        Me.cmbClusterSelect.Location = New System.Drawing.Point(8, 44)
        Me.cmbClusterSelect.Name = "cmbClusterSelect"
        Me.cmbClusterSelect.Size = New System.Drawing.Size(531, 27)
        Me.cmbClusterSelect.TabIndex = 33
        '
        'chkHighlightFullRow
        '
        Me.chkHighlightFullRow.AutoSize = True
        Me.chkHighlightFullRow.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHighlightFullRow.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkHighlightFullRow.Location = New System.Drawing.Point(6, 26)
        Me.chkHighlightFullRow.Name = "chkHighlightFullRow"
        Me.chkHighlightFullRow.Size = New System.Drawing.Size(139, 22)
        Me.chkHighlightFullRow.TabIndex = 54
        Me.chkHighlightFullRow.Text = "Highlight Full Row"
        Me.chkHighlightFullRow.UseVisualStyleBackColor = True
        '
        'chkHighlighCallsignOnly
        '
        Me.chkHighlighCallsignOnly.AutoSize = True
        Me.chkHighlighCallsignOnly.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHighlighCallsignOnly.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkHighlighCallsignOnly.Location = New System.Drawing.Point(6, 51)
        Me.chkHighlighCallsignOnly.Name = "chkHighlighCallsignOnly"
        Me.chkHighlighCallsignOnly.Size = New System.Drawing.Size(166, 22)
        Me.chkHighlighCallsignOnly.TabIndex = 55
        Me.chkHighlighCallsignOnly.Text = "Highlight Callsign Only"
        Me.chkHighlighCallsignOnly.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbClusterSelect)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtuser)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtNumberofSpots)
        Me.GroupBox1.Controls.Add(Me.chkAutoLogin)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(38, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(547, 175)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cluster Node Selection "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GridColor1)
        Me.GroupBox2.Controls.Add(Me.cmbSaveSetting)
        Me.GroupBox2.Controls.Add(Me.GridColor2)
        Me.GroupBox2.Controls.Add(Me.TelnetOSHWindowClr)
        Me.GroupBox2.Controls.Add(Me.label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(13, 177)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(596, 141)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Setup Telnet"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkHighlightFullRow)
        Me.GroupBox4.Controls.Add(Me.chkHighlighCallsignOnly)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(406, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(182, 79)
        Me.GroupBox4.TabIndex = 55
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Highlight DXCC "
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbTopofGrid)
        Me.GroupBox3.Controls.Add(Me.rbBottomOfGrid)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(229, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(171, 79)
        Me.GroupBox3.TabIndex = 51
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Add Spot to Grid "
        '
        'ClusterSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(622, 328)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ClusterSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cluster Setup"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbBottomOfGrid As RadioButton
    Friend WithEvents rbTopofGrid As RadioButton
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents label6 As Label
    Friend WithEvents TelnetOSHWindowClr As Label
    Friend WithEvents GridColor2 As Label
    Friend WithEvents GridColor1 As Label
    Friend WithEvents cmbSaveSetting As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents txtNumberofSpots As TextBox
    Friend WithEvents chkAutoLogin As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtuser As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbClusterSelect As ComboBox
    Friend WithEvents chkHighlightFullRow As CheckBox
    Friend WithEvents chkHighlighCallsignOnly As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
End Class
