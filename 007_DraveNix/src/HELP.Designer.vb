<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HELP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HELP))
        Me.BtnOpenPDF = New System.Windows.Forms.Button()
        Me.BtnOpenPDFita = New System.Windows.Forms.Button()
        Me.BtnOpenESP = New System.Windows.Forms.Button()
        Me.BtnRotorText = New System.Windows.Forms.Button()
        Me.BtnOpenDEU = New System.Windows.Forms.Button()
        Me.BtnopenJAP = New System.Windows.Forms.Button()
        Me.BtnOpenINDO = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewLogOSHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOpenPDF
        '
        Me.BtnOpenPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOpenPDF.Image = CType(resources.GetObject("BtnOpenPDF.Image"), System.Drawing.Image)
        Me.BtnOpenPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOpenPDF.Location = New System.Drawing.Point(107, 27)
        Me.BtnOpenPDF.Name = "BtnOpenPDF"
        Me.BtnOpenPDF.Size = New System.Drawing.Size(89, 36)
        Me.BtnOpenPDF.TabIndex = 0
        Me.BtnOpenPDF.Text = " PDF. ENG"
        Me.BtnOpenPDF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOpenPDF.UseVisualStyleBackColor = True
        '
        'BtnOpenPDFita
        '
        Me.BtnOpenPDFita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOpenPDFita.Image = CType(resources.GetObject("BtnOpenPDFita.Image"), System.Drawing.Image)
        Me.BtnOpenPDFita.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOpenPDFita.Location = New System.Drawing.Point(12, 27)
        Me.BtnOpenPDFita.Name = "BtnOpenPDFita"
        Me.BtnOpenPDFita.Size = New System.Drawing.Size(89, 36)
        Me.BtnOpenPDFita.TabIndex = 0
        Me.BtnOpenPDFita.Text = " PDF. ITA"
        Me.BtnOpenPDFita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOpenPDFita.UseVisualStyleBackColor = True
        '
        'BtnOpenESP
        '
        Me.BtnOpenESP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOpenESP.Image = CType(resources.GetObject("BtnOpenESP.Image"), System.Drawing.Image)
        Me.BtnOpenESP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOpenESP.Location = New System.Drawing.Point(297, 27)
        Me.BtnOpenESP.Name = "BtnOpenESP"
        Me.BtnOpenESP.Size = New System.Drawing.Size(89, 36)
        Me.BtnOpenESP.TabIndex = 0
        Me.BtnOpenESP.Text = "PDF. ESP"
        Me.BtnOpenESP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOpenESP.UseVisualStyleBackColor = True
        '
        'BtnRotorText
        '
        Me.BtnRotorText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRotorText.Image = CType(resources.GetObject("BtnRotorText.Image"), System.Drawing.Image)
        Me.BtnRotorText.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRotorText.Location = New System.Drawing.Point(202, 69)
        Me.BtnRotorText.Name = "BtnRotorText"
        Me.BtnRotorText.Size = New System.Drawing.Size(89, 36)
        Me.BtnRotorText.TabIndex = 2
        Me.BtnRotorText.Text = "Roto text"
        Me.BtnRotorText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRotorText.UseVisualStyleBackColor = True
        '
        'BtnOpenDEU
        '
        Me.BtnOpenDEU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOpenDEU.Image = CType(resources.GetObject("BtnOpenDEU.Image"), System.Drawing.Image)
        Me.BtnOpenDEU.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOpenDEU.Location = New System.Drawing.Point(202, 27)
        Me.BtnOpenDEU.Name = "BtnOpenDEU"
        Me.BtnOpenDEU.Size = New System.Drawing.Size(89, 36)
        Me.BtnOpenDEU.TabIndex = 4
        Me.BtnOpenDEU.Text = "PDF. DEU"
        Me.BtnOpenDEU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOpenDEU.UseVisualStyleBackColor = True
        '
        'BtnopenJAP
        '
        Me.BtnopenJAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnopenJAP.Image = CType(resources.GetObject("BtnopenJAP.Image"), System.Drawing.Image)
        Me.BtnopenJAP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnopenJAP.Location = New System.Drawing.Point(12, 69)
        Me.BtnopenJAP.Name = "BtnopenJAP"
        Me.BtnopenJAP.Size = New System.Drawing.Size(89, 36)
        Me.BtnopenJAP.TabIndex = 5
        Me.BtnopenJAP.Text = " PDF. JAP"
        Me.BtnopenJAP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnopenJAP.UseVisualStyleBackColor = True
        '
        'BtnOpenINDO
        '
        Me.BtnOpenINDO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOpenINDO.Image = CType(resources.GetObject("BtnOpenINDO.Image"), System.Drawing.Image)
        Me.BtnOpenINDO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOpenINDO.Location = New System.Drawing.Point(107, 69)
        Me.BtnOpenINDO.Name = "BtnOpenINDO"
        Me.BtnOpenINDO.Size = New System.Drawing.Size(89, 36)
        Me.BtnOpenINDO.TabIndex = 6
        Me.BtnOpenINDO.Text = " PDF. INDO"
        Me.BtnOpenINDO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOpenINDO.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.NewLogOSHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(397, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 20)
        '
        'NewLogOSHToolStripMenuItem
        '
        Me.NewLogOSHToolStripMenuItem.ForeColor = System.Drawing.Color.Green
        Me.NewLogOSHToolStripMenuItem.Name = "NewLogOSHToolStripMenuItem"
        Me.NewLogOSHToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.NewLogOSHToolStripMenuItem.Text = "NewLogOSH"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(297, 69)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 36)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Current Dxcc"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'HELP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(397, 113)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnOpenINDO)
        Me.Controls.Add(Me.BtnopenJAP)
        Me.Controls.Add(Me.BtnOpenDEU)
        Me.Controls.Add(Me.BtnRotorText)
        Me.Controls.Add(Me.BtnOpenESP)
        Me.Controls.Add(Me.BtnOpenPDFita)
        Me.Controls.Add(Me.BtnOpenPDF)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "HELP"
        Me.Text = "HELP"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnOpenPDF As Button
    Friend WithEvents BtnOpenPDFita As Button
    Friend WithEvents BtnOpenESP As Button
    Friend WithEvents BtnRotorText As Button
    Friend WithEvents BtnOpenDEU As Button
    Friend WithEvents BtnopenJAP As Button
    Friend WithEvents BtnOpenINDO As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents NewLogOSHToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button1 As Button
End Class
