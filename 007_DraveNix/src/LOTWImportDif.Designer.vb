<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LOTWImportDif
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LOTWImportDif))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLGrid = New System.Windows.Forms.TextBox()
        Me.txtCGrid = New System.Windows.Forms.TextBox()
        Me.txtLState = New System.Windows.Forms.TextBox()
        Me.txtCState = New System.Windows.Forms.TextBox()
        Me.txtLCNTY = New System.Windows.Forms.TextBox()
        Me.txtCCNTY = New System.Windows.Forms.TextBox()
        Me.txtLITUZ = New System.Windows.Forms.TextBox()
        Me.txtCITUZ = New System.Windows.Forms.TextBox()
        Me.txtLIOTA = New System.Windows.Forms.TextBox()
        Me.txtCIOTA = New System.Windows.Forms.TextBox()
        Me.txtLCQZ = New System.Windows.Forms.TextBox()
        Me.txtCCQZ = New System.Windows.Forms.TextBox()
        Me.Accept = New System.Windows.Forms.Button()
        Me.Ignore = New System.Windows.Forms.Button()
        Me.txtLDXCC = New System.Windows.Forms.TextBox()
        Me.txtCDXCC = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtLPFX = New System.Windows.Forms.TextBox()
        Me.txtCPFX = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(70, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Logbook"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(144, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "LOTW Snyc File"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(16, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Grid:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(9, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "State:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(15, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Cnty:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(22, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Ituz:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(19, 153)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Iota:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.Location = New System.Drawing.Point(19, 179)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Cqz:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLGrid
        '
        Me.txtLGrid.Location = New System.Drawing.Point(59, 46)
        Me.txtLGrid.Name = "txtLGrid"
        Me.txtLGrid.Size = New System.Drawing.Size(82, 20)
        Me.txtLGrid.TabIndex = 8
        '
        'txtCGrid
        '
        Me.txtCGrid.Location = New System.Drawing.Point(147, 46)
        Me.txtCGrid.Name = "txtCGrid"
        Me.txtCGrid.Size = New System.Drawing.Size(82, 20)
        Me.txtCGrid.TabIndex = 9
        '
        'txtLState
        '
        Me.txtLState.Location = New System.Drawing.Point(59, 74)
        Me.txtLState.Name = "txtLState"
        Me.txtLState.Size = New System.Drawing.Size(82, 20)
        Me.txtLState.TabIndex = 10
        '
        'txtCState
        '
        Me.txtCState.Location = New System.Drawing.Point(147, 75)
        Me.txtCState.Name = "txtCState"
        Me.txtCState.Size = New System.Drawing.Size(82, 20)
        Me.txtCState.TabIndex = 11
        '
        'txtLCNTY
        '
        Me.txtLCNTY.Location = New System.Drawing.Point(59, 100)
        Me.txtLCNTY.Name = "txtLCNTY"
        Me.txtLCNTY.Size = New System.Drawing.Size(82, 20)
        Me.txtLCNTY.TabIndex = 12
        '
        'txtCCNTY
        '
        Me.txtCCNTY.Location = New System.Drawing.Point(147, 101)
        Me.txtCCNTY.Name = "txtCCNTY"
        Me.txtCCNTY.Size = New System.Drawing.Size(82, 20)
        Me.txtCCNTY.TabIndex = 13
        '
        'txtLITUZ
        '
        Me.txtLITUZ.Location = New System.Drawing.Point(59, 126)
        Me.txtLITUZ.Name = "txtLITUZ"
        Me.txtLITUZ.Size = New System.Drawing.Size(82, 20)
        Me.txtLITUZ.TabIndex = 14
        '
        'txtCITUZ
        '
        Me.txtCITUZ.Location = New System.Drawing.Point(147, 126)
        Me.txtCITUZ.Name = "txtCITUZ"
        Me.txtCITUZ.Size = New System.Drawing.Size(82, 20)
        Me.txtCITUZ.TabIndex = 15
        '
        'txtLIOTA
        '
        Me.txtLIOTA.Location = New System.Drawing.Point(59, 152)
        Me.txtLIOTA.Name = "txtLIOTA"
        Me.txtLIOTA.Size = New System.Drawing.Size(82, 20)
        Me.txtLIOTA.TabIndex = 16
        '
        'txtCIOTA
        '
        Me.txtCIOTA.Location = New System.Drawing.Point(147, 152)
        Me.txtCIOTA.Name = "txtCIOTA"
        Me.txtCIOTA.Size = New System.Drawing.Size(82, 20)
        Me.txtCIOTA.TabIndex = 17
        '
        'txtLCQZ
        '
        Me.txtLCQZ.Location = New System.Drawing.Point(59, 178)
        Me.txtLCQZ.Name = "txtLCQZ"
        Me.txtLCQZ.Size = New System.Drawing.Size(82, 20)
        Me.txtLCQZ.TabIndex = 18
        '
        'txtCCQZ
        '
        Me.txtCCQZ.Location = New System.Drawing.Point(147, 178)
        Me.txtCCQZ.Name = "txtCCQZ"
        Me.txtCCQZ.Size = New System.Drawing.Size(82, 20)
        Me.txtCCQZ.TabIndex = 19
        '
        'Accept
        '
        Me.Accept.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Accept.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Accept.Location = New System.Drawing.Point(53, 256)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(88, 36)
        Me.Accept.TabIndex = 20
        Me.Accept.Text = "Accept LOTW Data"
        Me.Accept.UseVisualStyleBackColor = True
        '
        'Ignore
        '
        Me.Ignore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ignore.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Ignore.Location = New System.Drawing.Point(147, 256)
        Me.Ignore.Name = "Ignore"
        Me.Ignore.Size = New System.Drawing.Size(88, 36)
        Me.Ignore.TabIndex = 21
        Me.Ignore.Text = "Ignore LOTW Data"
        Me.Ignore.UseVisualStyleBackColor = True
        '
        'txtLDXCC
        '
        Me.txtLDXCC.Location = New System.Drawing.Point(59, 230)
        Me.txtLDXCC.Name = "txtLDXCC"
        Me.txtLDXCC.Size = New System.Drawing.Size(82, 20)
        Me.txtLDXCC.TabIndex = 22
        '
        'txtCDXCC
        '
        Me.txtCDXCC.Location = New System.Drawing.Point(147, 230)
        Me.txtCDXCC.Name = "txtCDXCC"
        Me.txtCDXCC.Size = New System.Drawing.Size(82, 20)
        Me.txtCDXCC.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label9.Location = New System.Drawing.Point(5, 231)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 16)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "DXCC:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLPFX
        '
        Me.txtLPFX.Location = New System.Drawing.Point(59, 204)
        Me.txtLPFX.Name = "txtLPFX"
        Me.txtLPFX.Size = New System.Drawing.Size(82, 20)
        Me.txtLPFX.TabIndex = 28
        '
        'txtCPFX
        '
        Me.txtCPFX.Location = New System.Drawing.Point(147, 204)
        Me.txtCPFX.Name = "txtCPFX"
        Me.txtCPFX.Size = New System.Drawing.Size(82, 20)
        Me.txtCPFX.TabIndex = 29
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label11.Location = New System.Drawing.Point(24, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 16)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Pfx:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(15, 295)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(248, 26)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Verifica i tuoi dati con quelli del tuo corrispondente." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Check your da" & _
    "ta with those of your correspondent. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LOTWImportDif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(272, 327)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtCPFX)
        Me.Controls.Add(Me.txtLPFX)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCDXCC)
        Me.Controls.Add(Me.txtLDXCC)
        Me.Controls.Add(Me.Ignore)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.txtCCQZ)
        Me.Controls.Add(Me.txtLCQZ)
        Me.Controls.Add(Me.txtCIOTA)
        Me.Controls.Add(Me.txtLIOTA)
        Me.Controls.Add(Me.txtCITUZ)
        Me.Controls.Add(Me.txtLITUZ)
        Me.Controls.Add(Me.txtCCNTY)
        Me.Controls.Add(Me.txtLCNTY)
        Me.Controls.Add(Me.txtCState)
        Me.Controls.Add(Me.txtLState)
        Me.Controls.Add(Me.txtCGrid)
        Me.Controls.Add(Me.txtLGrid)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LOTWImportDif"
        Me.Text = "LOTWImportDif"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLGrid As System.Windows.Forms.TextBox
    Friend WithEvents txtCGrid As System.Windows.Forms.TextBox
    Friend WithEvents txtLState As System.Windows.Forms.TextBox
    Friend WithEvents txtCState As System.Windows.Forms.TextBox
    Friend WithEvents txtLCNTY As System.Windows.Forms.TextBox
    Friend WithEvents txtCCNTY As System.Windows.Forms.TextBox
    Friend WithEvents txtLITUZ As System.Windows.Forms.TextBox
    Friend WithEvents txtCITUZ As System.Windows.Forms.TextBox
    Friend WithEvents txtLIOTA As System.Windows.Forms.TextBox
    Friend WithEvents txtCIOTA As System.Windows.Forms.TextBox
    Friend WithEvents txtLCQZ As System.Windows.Forms.TextBox
    Friend WithEvents txtCCQZ As System.Windows.Forms.TextBox
    Friend WithEvents Accept As System.Windows.Forms.Button
    Friend WithEvents Ignore As System.Windows.Forms.Button
    Friend WithEvents txtLDXCC As System.Windows.Forms.TextBox
    Friend WithEvents txtCDXCC As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLPFX As System.Windows.Forms.TextBox
    Friend WithEvents txtCPFX As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
