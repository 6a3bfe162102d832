<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblClickingThese = New System.Windows.Forms.Label()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.grpGroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblEnteringPrefixes = New System.Windows.Forms.Label()
        Me.CalllistTextBox = New System.Windows.Forms.TextBox()
        Me.DeletefromCalllist = New System.Windows.Forms.Button()
        Me.AddtoCalllst = New System.Windows.Forms.Button()
        Me.lstCallWatch = New System.Windows.Forms.ListBox()
        Me.grpGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCommentsContaining = New System.Windows.Forms.Label()
        Me.lstCommentsTextBox = New System.Windows.Forms.TextBox()
        Me.lstCommentsRemove = New System.Windows.Forms.Button()
        Me.lstCommentsAdd = New System.Windows.Forms.Button()
        Me.lstComments = New System.Windows.Forms.ListBox()
        Me.cmdFilterSetupExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtHighlightComments = New System.Windows.Forms.TextBox()
        Me.lstHighlightCommentDelete = New System.Windows.Forms.Button()
        Me.lslHighlightcommentsAdd = New System.Windows.Forms.Button()
        Me.lstHighlightComments = New System.Windows.Forms.ListBox()
        Me.grpGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblLabel1 = New System.Windows.Forms.Label()
        Me.btnSearchforwav = New System.Windows.Forms.Button()
        Me.txtWavfileLocation = New System.Windows.Forms.TextBox()
        Me.chkPlayWavFile = New System.Windows.Forms.CheckBox()
        Me.lblLabel2 = New System.Windows.Forms.Label()
        Me.lblHighlightColor = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox5.SuspendLayout()
        Me.grpGroupBox6.SuspendLayout()
        Me.grpGroupBox1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblClickingThese)
        Me.GroupBox5.Controls.Add(Me.CheckedListBox1)
        Me.GroupBox5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(11, 2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(167, 199)
        Me.GroupBox5.TabIndex = 27
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Exclude "
        '
        'lblClickingThese
        '
        Me.lblClickingThese.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClickingThese.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblClickingThese.Location = New System.Drawing.Point(6, 18)
        Me.lblClickingThese.Name = "lblClickingThese"
        Me.lblClickingThese.Size = New System.Drawing.Size(159, 45)
        Me.lblClickingThese.TabIndex = 26
        Me.lblClickingThese.Text = "Clicking on these items will exclude you à that item from the display in the poin" & _
    "ts table.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.ColumnWidth = 60
        Me.CheckedListBox1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox1.Items.AddRange(New Object() {"70CM", "1.25M", "2M", "6M", "10M", "12M", "15M", "17M", "20M", "30M", "40M", "60M", "80M", "160M"})
        Me.CheckedListBox1.Location = New System.Drawing.Point(3, 70)
        Me.CheckedListBox1.MultiColumn = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(160, 123)
        Me.CheckedListBox1.TabIndex = 25
        Me.CheckedListBox1.ThreeDCheckBoxes = True
        '
        'grpGroupBox6
        '
        Me.grpGroupBox6.Controls.Add(Me.lblEnteringPrefixes)
        Me.grpGroupBox6.Controls.Add(Me.CalllistTextBox)
        Me.grpGroupBox6.Controls.Add(Me.DeletefromCalllist)
        Me.grpGroupBox6.Controls.Add(Me.AddtoCalllst)
        Me.grpGroupBox6.Controls.Add(Me.lstCallWatch)
        Me.grpGroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.grpGroupBox6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGroupBox6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.grpGroupBox6.Location = New System.Drawing.Point(11, 201)
        Me.grpGroupBox6.Name = "grpGroupBox6"
        Me.grpGroupBox6.Size = New System.Drawing.Size(220, 158)
        Me.grpGroupBox6.TabIndex = 28
        Me.grpGroupBox6.TabStop = False
        Me.grpGroupBox6.Text = "Highlight"
        '
        'lblEnteringPrefixes
        '
        Me.lblEnteringPrefixes.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnteringPrefixes.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblEnteringPrefixes.Location = New System.Drawing.Point(112, 13)
        Me.lblEnteringPrefixes.Name = "lblEnteringPrefixes"
        Me.lblEnteringPrefixes.Size = New System.Drawing.Size(103, 99)
        Me.lblEnteringPrefixes.TabIndex = 4
        Me.lblEnteringPrefixes.Text = "Placing prefixes or names on this list will ensure that this item is highlighted " & _
    "in the spots grid.  "
        '
        'CalllistTextBox
        '
        Me.CalllistTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalllistTextBox.Location = New System.Drawing.Point(6, 129)
        Me.CalllistTextBox.Name = "CalllistTextBox"
        Me.CalllistTextBox.Size = New System.Drawing.Size(70, 23)
        Me.CalllistTextBox.TabIndex = 3
        '
        'DeletefromCalllist
        '
        Me.DeletefromCalllist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeletefromCalllist.Image = CType(resources.GetObject("DeletefromCalllist.Image"), System.Drawing.Image)
        Me.DeletefromCalllist.Location = New System.Drawing.Point(113, 129)
        Me.DeletefromCalllist.Name = "DeletefromCalllist"
        Me.DeletefromCalllist.Size = New System.Drawing.Size(25, 21)
        Me.DeletefromCalllist.TabIndex = 2
        Me.DeletefromCalllist.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DeletefromCalllist.UseVisualStyleBackColor = True
        '
        'AddtoCalllst
        '
        Me.AddtoCalllst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddtoCalllst.Image = CType(resources.GetObject("AddtoCalllst.Image"), System.Drawing.Image)
        Me.AddtoCalllst.Location = New System.Drawing.Point(82, 129)
        Me.AddtoCalllst.Name = "AddtoCalllst"
        Me.AddtoCalllst.Size = New System.Drawing.Size(25, 21)
        Me.AddtoCalllst.TabIndex = 1
        Me.AddtoCalllst.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AddtoCalllst.UseVisualStyleBackColor = True
        '
        'lstCallWatch
        '
        Me.lstCallWatch.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCallWatch.FormattingEnabled = True
        Me.lstCallWatch.ItemHeight = 15
        Me.lstCallWatch.Location = New System.Drawing.Point(4, 19)
        Me.lstCallWatch.Name = "lstCallWatch"
        Me.lstCallWatch.Size = New System.Drawing.Size(102, 109)
        Me.lstCallWatch.TabIndex = 0
        '
        'grpGroupBox1
        '
        Me.grpGroupBox1.Controls.Add(Me.lblCommentsContaining)
        Me.grpGroupBox1.Controls.Add(Me.lstCommentsTextBox)
        Me.grpGroupBox1.Controls.Add(Me.lstCommentsRemove)
        Me.grpGroupBox1.Controls.Add(Me.lstCommentsAdd)
        Me.grpGroupBox1.Controls.Add(Me.lstComments)
        Me.grpGroupBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.grpGroupBox1.Location = New System.Drawing.Point(184, 2)
        Me.grpGroupBox1.Name = "grpGroupBox1"
        Me.grpGroupBox1.Size = New System.Drawing.Size(147, 199)
        Me.grpGroupBox1.TabIndex = 29
        Me.grpGroupBox1.TabStop = False
        Me.grpGroupBox1.Text = "Exclude "
        '
        'lblCommentsContaining
        '
        Me.lblCommentsContaining.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommentsContaining.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCommentsContaining.Location = New System.Drawing.Point(6, 19)
        Me.lblCommentsContaining.Name = "lblCommentsContaining"
        Me.lblCommentsContaining.Size = New System.Drawing.Size(134, 45)
        Me.lblCommentsContaining.TabIndex = 7
        Me.lblCommentsContaining.Text = "Comments containing the following will be blocked. "
        '
        'lstCommentsTextBox
        '
        Me.lstCommentsTextBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCommentsTextBox.Location = New System.Drawing.Point(9, 168)
        Me.lstCommentsTextBox.Name = "lstCommentsTextBox"
        Me.lstCommentsTextBox.Size = New System.Drawing.Size(70, 23)
        Me.lstCommentsTextBox.TabIndex = 6
        '
        'lstCommentsRemove
        '
        Me.lstCommentsRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCommentsRemove.Image = CType(resources.GetObject("lstCommentsRemove.Image"), System.Drawing.Image)
        Me.lstCommentsRemove.Location = New System.Drawing.Point(115, 170)
        Me.lstCommentsRemove.Name = "lstCommentsRemove"
        Me.lstCommentsRemove.Size = New System.Drawing.Size(26, 21)
        Me.lstCommentsRemove.TabIndex = 5
        Me.lstCommentsRemove.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lstCommentsRemove.UseVisualStyleBackColor = True
        '
        'lstCommentsAdd
        '
        Me.lstCommentsAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCommentsAdd.Image = CType(resources.GetObject("lstCommentsAdd.Image"), System.Drawing.Image)
        Me.lstCommentsAdd.Location = New System.Drawing.Point(85, 170)
        Me.lstCommentsAdd.Name = "lstCommentsAdd"
        Me.lstCommentsAdd.Size = New System.Drawing.Size(26, 21)
        Me.lstCommentsAdd.TabIndex = 4
        Me.lstCommentsAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lstCommentsAdd.UseVisualStyleBackColor = True
        '
        'lstComments
        '
        Me.lstComments.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstComments.FormattingEnabled = True
        Me.lstComments.ItemHeight = 15
        Me.lstComments.Location = New System.Drawing.Point(9, 68)
        Me.lstComments.Name = "lstComments"
        Me.lstComments.Size = New System.Drawing.Size(128, 94)
        Me.lstComments.TabIndex = 0
        '
        'cmdFilterSetupExit
        '
        Me.cmdFilterSetupExit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdFilterSetupExit.Image = CType(resources.GetObject("cmdFilterSetupExit.Image"), System.Drawing.Image)
        Me.cmdFilterSetupExit.Location = New System.Drawing.Point(195, 102)
        Me.cmdFilterSetupExit.Name = "cmdFilterSetupExit"
        Me.cmdFilterSetupExit.Size = New System.Drawing.Size(50, 49)
        Me.cmdFilterSetupExit.TabIndex = 30
        Me.cmdFilterSetupExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdFilterSetupExit.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtHighlightComments)
        Me.GroupBox1.Controls.Add(Me.lstHighlightCommentDelete)
        Me.GroupBox1.Controls.Add(Me.lslHighlightcommentsAdd)
        Me.GroupBox1.Controls.Add(Me.lstHighlightComments)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox1.Location = New System.Drawing.Point(337, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 199)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Highlight"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 45)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Comments containing the following will be highlighted " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtHighlightComments
        '
        Me.txtHighlightComments.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighlightComments.Location = New System.Drawing.Point(12, 168)
        Me.txtHighlightComments.Name = "txtHighlightComments"
        Me.txtHighlightComments.Size = New System.Drawing.Size(70, 23)
        Me.txtHighlightComments.TabIndex = 6
        '
        'lstHighlightCommentDelete
        '
        Me.lstHighlightCommentDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHighlightCommentDelete.Image = CType(resources.GetObject("lstHighlightCommentDelete.Image"), System.Drawing.Image)
        Me.lstHighlightCommentDelete.Location = New System.Drawing.Point(120, 168)
        Me.lstHighlightCommentDelete.Name = "lstHighlightCommentDelete"
        Me.lstHighlightCommentDelete.Size = New System.Drawing.Size(26, 21)
        Me.lstHighlightCommentDelete.TabIndex = 5
        Me.lstHighlightCommentDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lstHighlightCommentDelete.UseVisualStyleBackColor = True
        '
        'lslHighlightcommentsAdd
        '
        Me.lslHighlightcommentsAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lslHighlightcommentsAdd.Image = CType(resources.GetObject("lslHighlightcommentsAdd.Image"), System.Drawing.Image)
        Me.lslHighlightcommentsAdd.Location = New System.Drawing.Point(88, 168)
        Me.lslHighlightcommentsAdd.Name = "lslHighlightcommentsAdd"
        Me.lslHighlightcommentsAdd.Size = New System.Drawing.Size(26, 21)
        Me.lslHighlightcommentsAdd.TabIndex = 4
        Me.lslHighlightcommentsAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lslHighlightcommentsAdd.UseVisualStyleBackColor = True
        '
        'lstHighlightComments
        '
        Me.lstHighlightComments.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHighlightComments.FormattingEnabled = True
        Me.lstHighlightComments.ItemHeight = 15
        Me.lstHighlightComments.Location = New System.Drawing.Point(13, 69)
        Me.lstHighlightComments.Name = "lstHighlightComments"
        Me.lstHighlightComments.Size = New System.Drawing.Size(128, 94)
        Me.lstHighlightComments.TabIndex = 0
        '
        'grpGroupBox2
        '
        Me.grpGroupBox2.Controls.Add(Me.lblLabel1)
        Me.grpGroupBox2.Controls.Add(Me.btnSearchforwav)
        Me.grpGroupBox2.Controls.Add(Me.cmdFilterSetupExit)
        Me.grpGroupBox2.Controls.Add(Me.txtWavfileLocation)
        Me.grpGroupBox2.Controls.Add(Me.chkPlayWavFile)
        Me.grpGroupBox2.Controls.Add(Me.lblLabel2)
        Me.grpGroupBox2.Controls.Add(Me.lblHighlightColor)
        Me.grpGroupBox2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.grpGroupBox2.Location = New System.Drawing.Point(237, 202)
        Me.grpGroupBox2.Name = "grpGroupBox2"
        Me.grpGroupBox2.Size = New System.Drawing.Size(260, 157)
        Me.grpGroupBox2.TabIndex = 32
        Me.grpGroupBox2.TabStop = False
        Me.grpGroupBox2.Text = "Filtro Setup"
        '
        'lblLabel1
        '
        Me.lblLabel1.AutoSize = True
        Me.lblLabel1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabel1.ForeColor = System.Drawing.Color.Red
        Me.lblLabel1.Location = New System.Drawing.Point(7, 97)
        Me.lblLabel1.Name = "lblLabel1"
        Me.lblLabel1.Size = New System.Drawing.Size(167, 15)
        Me.lblLabel1.TabIndex = 5
        Me.lblLabel1.Text = "Select Allert (wav) Audio File "
        '
        'btnSearchforwav
        '
        Me.btnSearchforwav.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchforwav.Image = CType(resources.GetObject("btnSearchforwav.Image"), System.Drawing.Image)
        Me.btnSearchforwav.Location = New System.Drawing.Point(192, 68)
        Me.btnSearchforwav.Name = "btnSearchforwav"
        Me.btnSearchforwav.Size = New System.Drawing.Size(50, 30)
        Me.btnSearchforwav.TabIndex = 4
        Me.btnSearchforwav.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnSearchforwav.UseVisualStyleBackColor = True
        '
        'txtWavfileLocation
        '
        Me.txtWavfileLocation.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWavfileLocation.Location = New System.Drawing.Point(10, 69)
        Me.txtWavfileLocation.Name = "txtWavfileLocation"
        Me.txtWavfileLocation.Size = New System.Drawing.Size(176, 23)
        Me.txtWavfileLocation.TabIndex = 3
        '
        'chkPlayWavFile
        '
        Me.chkPlayWavFile.AutoSize = True
        Me.chkPlayWavFile.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlayWavFile.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkPlayWavFile.Location = New System.Drawing.Point(10, 47)
        Me.chkPlayWavFile.Name = "chkPlayWavFile"
        Me.chkPlayWavFile.Size = New System.Drawing.Size(248, 19)
        Me.chkPlayWavFile.TabIndex = 2
        Me.chkPlayWavFile.Text = "Play the Wav file for highlighted entries  "
        Me.chkPlayWavFile.UseVisualStyleBackColor = True
        '
        'lblLabel2
        '
        Me.lblLabel2.AutoSize = True
        Me.lblLabel2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblLabel2.Location = New System.Drawing.Point(72, 23)
        Me.lblLabel2.Name = "lblLabel2"
        Me.lblLabel2.Size = New System.Drawing.Size(122, 15)
        Me.lblLabel2.TabIndex = 1
        Me.lblLabel2.Text = "Color  Audio alert dx "
        '
        'lblHighlightColor
        '
        Me.lblHighlightColor.BackColor = System.Drawing.Color.Red
        Me.lblHighlightColor.Location = New System.Drawing.Point(6, 23)
        Me.lblHighlightColor.Name = "lblHighlightColor"
        Me.lblHighlightColor.Size = New System.Drawing.Size(60, 15)
        Me.lblHighlightColor.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(508, 365)
        Me.Controls.Add(Me.grpGroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpGroupBox1)
        Me.Controls.Add(Me.grpGroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.ForeColor = System.Drawing.Color.Lime
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2"
        Me.Text = "Filter Setup"
        Me.GroupBox5.ResumeLayout(False)
        Me.grpGroupBox6.ResumeLayout(False)
        Me.grpGroupBox6.PerformLayout()
        Me.grpGroupBox1.ResumeLayout(False)
        Me.grpGroupBox1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpGroupBox2.ResumeLayout(False)
        Me.grpGroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblClickingThese As System.Windows.Forms.Label
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents grpGroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblEnteringPrefixes As System.Windows.Forms.Label
    Friend WithEvents CalllistTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DeletefromCalllist As System.Windows.Forms.Button
    Friend WithEvents AddtoCalllst As System.Windows.Forms.Button
    Friend WithEvents grpGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCommentsContaining As System.Windows.Forms.Label
    Friend WithEvents lstCommentsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lstCommentsRemove As System.Windows.Forms.Button
    Friend WithEvents lstCommentsAdd As System.Windows.Forms.Button
    Friend WithEvents lstComments As System.Windows.Forms.ListBox
    Friend WithEvents cmdFilterSetupExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtHighlightComments As System.Windows.Forms.TextBox
    Friend WithEvents lstHighlightCommentDelete As System.Windows.Forms.Button
    Friend WithEvents lslHighlightcommentsAdd As System.Windows.Forms.Button
    Friend WithEvents lstHighlightComments As System.Windows.Forms.ListBox
    Friend WithEvents grpGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHighlightColor As System.Windows.Forms.Label
    Friend WithEvents chkPlayWavFile As System.Windows.Forms.CheckBox
    Friend WithEvents lblLabel2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblLabel1 As System.Windows.Forms.Label
    Friend WithEvents btnSearchforwav As System.Windows.Forms.Button
    Friend WithEvents txtWavfileLocation As System.Windows.Forms.TextBox
    Friend WithEvents lstCallWatch As System.Windows.Forms.ListBox
End Class
