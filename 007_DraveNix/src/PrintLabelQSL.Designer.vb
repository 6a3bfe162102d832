<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PrintLabelQSL
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrintLabelQSL))
        Me.BtnPageSetup = New System.Windows.Forms.Button()
        Me.BtnPreviw = New System.Windows.Forms.Button()
        Me.BtnPrintLabel = New System.Windows.Forms.Button()
        Me.TxtPreviwPrint = New System.Windows.Forms.TextBox()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.GroupBoxLABEL = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LblDayQso4 = New System.Windows.Forms.Label()
        Me.LabelRST3 = New System.Windows.Forms.Label()
        Me.LabelRST2 = New System.Windows.Forms.Label()
        Me.LabelRST1 = New System.Windows.Forms.Label()
        Me.LabelMode1 = New System.Windows.Forms.Label()
        Me.LabelFREQ1 = New System.Windows.Forms.Label()
        Me.LblUTC1 = New System.Windows.Forms.Label()
        Me.LblDayQso1 = New System.Windows.Forms.Label()
        Me.LblUTC0 = New System.Windows.Forms.Label()
        Me.LblDayQso0 = New System.Windows.Forms.Label()
        Me.LabelFREQ0 = New System.Windows.Forms.Label()
        Me.LabelMode0 = New System.Windows.Forms.Label()
        Me.LabelRST0 = New System.Windows.Forms.Label()
        Me.LblDayQso2 = New System.Windows.Forms.Label()
        Me.LblDayQso3 = New System.Windows.Forms.Label()
        Me.LblUTC2 = New System.Windows.Forms.Label()
        Me.LblUTC3 = New System.Windows.Forms.Label()
        Me.LabelFREQ2 = New System.Windows.Forms.Label()
        Me.LabelFREQ3 = New System.Windows.Forms.Label()
        Me.LabelMode2 = New System.Windows.Forms.Label()
        Me.LabelMode3 = New System.Windows.Forms.Label()
        Me.LblUTC4 = New System.Windows.Forms.Label()
        Me.LabelFREQ4 = New System.Windows.Forms.Label()
        Me.LabelMode4 = New System.Windows.Forms.Label()
        Me.LabelRST4 = New System.Windows.Forms.Label()
        Me.labelMhz0 = New System.Windows.Forms.Label()
        Me.Lblconfirms = New System.Windows.Forms.Label()
        Me.LblMyCall = New System.Windows.Forms.Label()
        Me.LblTITLE = New System.Windows.Forms.Label()
        Me.LblCALL = New System.Windows.Forms.Label()
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog2 = New System.Windows.Forms.PageSetupDialog()
        Me.ButtonLabelSetup = New System.Windows.Forms.Button()
        Me.ButtonPrintLabel = New System.Windows.Forms.Button()
        Me.ButtonPreviwLabel = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonPictureBox = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBoxQSL = New System.Windows.Forms.GroupBox()
        Me.LabelmycallQSL = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PrintPreviewDialog3 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog3 = New System.Windows.Forms.PageSetupDialog()
        Me.ButtonQSL = New System.Windows.Forms.Button()
        Me.ButtonPrintQSL = New System.Windows.Forms.Button()
        Me.ButtonPreviwQSL = New System.Windows.Forms.Button()
        Me.BtnPicture = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.CheckBoxOpenImage = New System.Windows.Forms.CheckBox()
        Me.TimerQSL = New System.Windows.Forms.Timer(Me.components)
        Me.dgvQsostoPrint = New System.Windows.Forms.DataGridView()
        Me.btnSelectedQsoonone = New System.Windows.Forms.Button()
        Me.TxtX = New System.Windows.Forms.TextBox()
        Me.TxtY = New System.Windows.Forms.TextBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.SetupColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyCallBackgroundToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorMyCallToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLabel70x37x24ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintLabelNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendEmailQSLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MtabControl1 = New DraveNix.MTABControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBoxLABEL.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxQSL.SuspendLayout()
        CType(Me.dgvQsostoPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MtabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnPageSetup
        '
        Me.BtnPageSetup.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPageSetup.ForeColor = System.Drawing.Color.Yellow
        Me.BtnPageSetup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPageSetup.Location = New System.Drawing.Point(12, 27)
        Me.BtnPageSetup.Name = "BtnPageSetup"
        Me.BtnPageSetup.Size = New System.Drawing.Size(75, 30)
        Me.BtnPageSetup.TabIndex = 0
        Me.BtnPageSetup.Text = "Page Setup"
        Me.BtnPageSetup.UseVisualStyleBackColor = False
        '
        'BtnPreviw
        '
        Me.BtnPreviw.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPreviw.ForeColor = System.Drawing.Color.Yellow
        Me.BtnPreviw.Location = New System.Drawing.Point(93, 27)
        Me.BtnPreviw.Name = "BtnPreviw"
        Me.BtnPreviw.Size = New System.Drawing.Size(75, 30)
        Me.BtnPreviw.TabIndex = 0
        Me.BtnPreviw.Text = "Previw"
        Me.BtnPreviw.UseVisualStyleBackColor = False
        '
        'BtnPrintLabel
        '
        Me.BtnPrintLabel.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPrintLabel.ForeColor = System.Drawing.Color.Yellow
        Me.BtnPrintLabel.Location = New System.Drawing.Point(174, 27)
        Me.BtnPrintLabel.Name = "BtnPrintLabel"
        Me.BtnPrintLabel.Size = New System.Drawing.Size(75, 30)
        Me.BtnPrintLabel.TabIndex = 0
        Me.BtnPrintLabel.Text = "Print"
        Me.BtnPrintLabel.UseVisualStyleBackColor = False
        '
        'TxtPreviwPrint
        '
        Me.TxtPreviwPrint.BackColor = System.Drawing.SystemColors.Info
        Me.TxtPreviwPrint.Location = New System.Drawing.Point(6, 184)
        Me.TxtPreviwPrint.Multiline = True
        Me.TxtPreviwPrint.Name = "TxtPreviwPrint"
        Me.TxtPreviwPrint.Size = New System.Drawing.Size(236, 172)
        Me.TxtPreviwPrint.TabIndex = 1
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'GroupBoxLABEL
        '
        Me.GroupBoxLABEL.BackColor = System.Drawing.Color.White
        Me.GroupBoxLABEL.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxLABEL.Controls.Add(Me.Lblconfirms)
        Me.GroupBoxLABEL.Controls.Add(Me.LblMyCall)
        Me.GroupBoxLABEL.Controls.Add(Me.LblTITLE)
        Me.GroupBoxLABEL.Controls.Add(Me.LblCALL)
        Me.GroupBoxLABEL.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxLABEL.Name = "GroupBoxLABEL"
        Me.GroupBoxLABEL.Size = New System.Drawing.Size(443, 172)
        Me.GroupBoxLABEL.TabIndex = 2
        Me.GroupBoxLABEL.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.LblDayQso4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelRST3, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelRST2, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelRST1, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelMode1, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFREQ1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblUTC1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblDayQso1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LblUTC0, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblDayQso0, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFREQ0, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelMode0, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelRST0, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblDayQso2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LblDayQso3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LblUTC2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LblUTC3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFREQ2, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFREQ3, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelMode2, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelMode3, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.LblUTC4, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelFREQ4, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelMode4, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelRST4, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.labelMhz0, 5, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(9, 66)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(412, 91)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'LblDayQso4
        '
        Me.LblDayQso4.AutoSize = True
        Me.LblDayQso4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso4.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso4.Location = New System.Drawing.Point(3, 60)
        Me.LblDayQso4.Name = "LblDayQso4"
        Me.LblDayQso4.Size = New System.Drawing.Size(12, 15)
        Me.LblDayQso4.TabIndex = 25
        Me.LblDayQso4.Text = "."
        '
        'LabelRST3
        '
        Me.LabelRST3.AutoSize = True
        Me.LabelRST3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST3.ForeColor = System.Drawing.Color.Black
        Me.LabelRST3.Location = New System.Drawing.Point(318, 45)
        Me.LabelRST3.Name = "LabelRST3"
        Me.LabelRST3.Size = New System.Drawing.Size(12, 15)
        Me.LabelRST3.TabIndex = 23
        Me.LabelRST3.Text = "."
        '
        'LabelRST2
        '
        Me.LabelRST2.AutoSize = True
        Me.LabelRST2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST2.ForeColor = System.Drawing.Color.Black
        Me.LabelRST2.Location = New System.Drawing.Point(318, 30)
        Me.LabelRST2.Name = "LabelRST2"
        Me.LabelRST2.Size = New System.Drawing.Size(12, 15)
        Me.LabelRST2.TabIndex = 22
        Me.LabelRST2.Text = "."
        '
        'LabelRST1
        '
        Me.LabelRST1.AutoSize = True
        Me.LabelRST1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST1.ForeColor = System.Drawing.Color.Black
        Me.LabelRST1.Location = New System.Drawing.Point(318, 15)
        Me.LabelRST1.Name = "LabelRST1"
        Me.LabelRST1.Size = New System.Drawing.Size(12, 15)
        Me.LabelRST1.TabIndex = 21
        Me.LabelRST1.Text = "."
        '
        'LabelMode1
        '
        Me.LabelMode1.AutoSize = True
        Me.LabelMode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode1.ForeColor = System.Drawing.Color.Black
        Me.LabelMode1.Location = New System.Drawing.Point(252, 15)
        Me.LabelMode1.Name = "LabelMode1"
        Me.LabelMode1.Size = New System.Drawing.Size(12, 15)
        Me.LabelMode1.TabIndex = 18
        Me.LabelMode1.Text = "."
        '
        'LabelFREQ1
        '
        Me.LabelFREQ1.AutoSize = True
        Me.LabelFREQ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ1.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ1.Location = New System.Drawing.Point(171, 15)
        Me.LabelFREQ1.Name = "LabelFREQ1"
        Me.LabelFREQ1.Size = New System.Drawing.Size(12, 15)
        Me.LabelFREQ1.TabIndex = 15
        Me.LabelFREQ1.Text = "."
        '
        'LblUTC1
        '
        Me.LblUTC1.AutoSize = True
        Me.LblUTC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC1.ForeColor = System.Drawing.Color.Black
        Me.LblUTC1.Location = New System.Drawing.Point(103, 15)
        Me.LblUTC1.Name = "LblUTC1"
        Me.LblUTC1.Size = New System.Drawing.Size(12, 15)
        Me.LblUTC1.TabIndex = 12
        Me.LblUTC1.Text = "."
        '
        'LblDayQso1
        '
        Me.LblDayQso1.AutoSize = True
        Me.LblDayQso1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso1.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso1.Location = New System.Drawing.Point(3, 15)
        Me.LblDayQso1.Name = "LblDayQso1"
        Me.LblDayQso1.Size = New System.Drawing.Size(12, 15)
        Me.LblDayQso1.TabIndex = 9
        Me.LblDayQso1.Text = "."
        '
        'LblUTC0
        '
        Me.LblUTC0.AutoSize = True
        Me.LblUTC0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC0.ForeColor = System.Drawing.Color.Black
        Me.LblUTC0.Location = New System.Drawing.Point(103, 0)
        Me.LblUTC0.Name = "LblUTC0"
        Me.LblUTC0.Size = New System.Drawing.Size(12, 15)
        Me.LblUTC0.TabIndex = 5
        Me.LblUTC0.Text = "."
        '
        'LblDayQso0
        '
        Me.LblDayQso0.AutoSize = True
        Me.LblDayQso0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso0.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso0.Location = New System.Drawing.Point(3, 0)
        Me.LblDayQso0.Name = "LblDayQso0"
        Me.LblDayQso0.Size = New System.Drawing.Size(12, 15)
        Me.LblDayQso0.TabIndex = 4
        Me.LblDayQso0.Text = "."
        '
        'LabelFREQ0
        '
        Me.LabelFREQ0.AutoSize = True
        Me.LabelFREQ0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ0.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ0.Location = New System.Drawing.Point(171, 0)
        Me.LabelFREQ0.Name = "LabelFREQ0"
        Me.LabelFREQ0.Size = New System.Drawing.Size(12, 15)
        Me.LabelFREQ0.TabIndex = 6
        Me.LabelFREQ0.Text = "."
        '
        'LabelMode0
        '
        Me.LabelMode0.AutoSize = True
        Me.LabelMode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode0.ForeColor = System.Drawing.Color.Black
        Me.LabelMode0.Location = New System.Drawing.Point(252, 0)
        Me.LabelMode0.Name = "LabelMode0"
        Me.LabelMode0.Size = New System.Drawing.Size(12, 15)
        Me.LabelMode0.TabIndex = 7
        Me.LabelMode0.Text = "."
        '
        'LabelRST0
        '
        Me.LabelRST0.AccessibleDescription = "0"
        Me.LabelRST0.AutoSize = True
        Me.LabelRST0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST0.ForeColor = System.Drawing.Color.Black
        Me.LabelRST0.Location = New System.Drawing.Point(318, 0)
        Me.LabelRST0.Name = "LabelRST0"
        Me.LabelRST0.Size = New System.Drawing.Size(12, 15)
        Me.LabelRST0.TabIndex = 8
        Me.LabelRST0.Text = "."
        '
        'LblDayQso2
        '
        Me.LblDayQso2.AutoSize = True
        Me.LblDayQso2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso2.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso2.Location = New System.Drawing.Point(3, 30)
        Me.LblDayQso2.Name = "LblDayQso2"
        Me.LblDayQso2.Size = New System.Drawing.Size(12, 15)
        Me.LblDayQso2.TabIndex = 10
        Me.LblDayQso2.Text = "."
        '
        'LblDayQso3
        '
        Me.LblDayQso3.AutoSize = True
        Me.LblDayQso3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso3.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso3.Location = New System.Drawing.Point(3, 45)
        Me.LblDayQso3.Name = "LblDayQso3"
        Me.LblDayQso3.Size = New System.Drawing.Size(12, 15)
        Me.LblDayQso3.TabIndex = 11
        Me.LblDayQso3.Text = "."
        '
        'LblUTC2
        '
        Me.LblUTC2.AutoSize = True
        Me.LblUTC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC2.ForeColor = System.Drawing.Color.Black
        Me.LblUTC2.Location = New System.Drawing.Point(103, 30)
        Me.LblUTC2.Name = "LblUTC2"
        Me.LblUTC2.Size = New System.Drawing.Size(12, 15)
        Me.LblUTC2.TabIndex = 13
        Me.LblUTC2.Text = "."
        '
        'LblUTC3
        '
        Me.LblUTC3.AutoSize = True
        Me.LblUTC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC3.ForeColor = System.Drawing.Color.Black
        Me.LblUTC3.Location = New System.Drawing.Point(103, 45)
        Me.LblUTC3.Name = "LblUTC3"
        Me.LblUTC3.Size = New System.Drawing.Size(12, 15)
        Me.LblUTC3.TabIndex = 14
        Me.LblUTC3.Text = "."
        '
        'LabelFREQ2
        '
        Me.LabelFREQ2.AutoSize = True
        Me.LabelFREQ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ2.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ2.Location = New System.Drawing.Point(171, 30)
        Me.LabelFREQ2.Name = "LabelFREQ2"
        Me.LabelFREQ2.Size = New System.Drawing.Size(12, 15)
        Me.LabelFREQ2.TabIndex = 16
        Me.LabelFREQ2.Text = "."
        '
        'LabelFREQ3
        '
        Me.LabelFREQ3.AutoSize = True
        Me.LabelFREQ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ3.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ3.Location = New System.Drawing.Point(171, 45)
        Me.LabelFREQ3.Name = "LabelFREQ3"
        Me.LabelFREQ3.Size = New System.Drawing.Size(12, 15)
        Me.LabelFREQ3.TabIndex = 17
        Me.LabelFREQ3.Text = "."
        '
        'LabelMode2
        '
        Me.LabelMode2.AutoSize = True
        Me.LabelMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode2.ForeColor = System.Drawing.Color.Black
        Me.LabelMode2.Location = New System.Drawing.Point(252, 30)
        Me.LabelMode2.Name = "LabelMode2"
        Me.LabelMode2.Size = New System.Drawing.Size(12, 15)
        Me.LabelMode2.TabIndex = 19
        Me.LabelMode2.Text = "."
        '
        'LabelMode3
        '
        Me.LabelMode3.AutoSize = True
        Me.LabelMode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode3.ForeColor = System.Drawing.Color.Black
        Me.LabelMode3.Location = New System.Drawing.Point(252, 45)
        Me.LabelMode3.Name = "LabelMode3"
        Me.LabelMode3.Size = New System.Drawing.Size(12, 15)
        Me.LabelMode3.TabIndex = 20
        Me.LabelMode3.Text = "."
        '
        'LblUTC4
        '
        Me.LblUTC4.AutoSize = True
        Me.LblUTC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC4.ForeColor = System.Drawing.Color.Black
        Me.LblUTC4.Location = New System.Drawing.Point(103, 60)
        Me.LblUTC4.Name = "LblUTC4"
        Me.LblUTC4.Size = New System.Drawing.Size(12, 15)
        Me.LblUTC4.TabIndex = 24
        Me.LblUTC4.Text = "."
        '
        'LabelFREQ4
        '
        Me.LabelFREQ4.AutoSize = True
        Me.LabelFREQ4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ4.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ4.Location = New System.Drawing.Point(171, 60)
        Me.LabelFREQ4.Name = "LabelFREQ4"
        Me.LabelFREQ4.Size = New System.Drawing.Size(12, 15)
        Me.LabelFREQ4.TabIndex = 26
        Me.LabelFREQ4.Text = "."
        '
        'LabelMode4
        '
        Me.LabelMode4.AutoSize = True
        Me.LabelMode4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode4.ForeColor = System.Drawing.Color.Black
        Me.LabelMode4.Location = New System.Drawing.Point(252, 60)
        Me.LabelMode4.Name = "LabelMode4"
        Me.LabelMode4.Size = New System.Drawing.Size(12, 15)
        Me.LabelMode4.TabIndex = 27
        Me.LabelMode4.Text = "."
        '
        'LabelRST4
        '
        Me.LabelRST4.AutoSize = True
        Me.LabelRST4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST4.ForeColor = System.Drawing.Color.Black
        Me.LabelRST4.Location = New System.Drawing.Point(318, 60)
        Me.LabelRST4.Name = "LabelRST4"
        Me.LabelRST4.Size = New System.Drawing.Size(12, 15)
        Me.LabelRST4.TabIndex = 28
        Me.LabelRST4.Text = "."
        '
        'labelMhz0
        '
        Me.labelMhz0.AutoSize = True
        Me.labelMhz0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMhz0.Location = New System.Drawing.Point(412, 0)
        Me.labelMhz0.Name = "labelMhz0"
        Me.labelMhz0.Size = New System.Drawing.Size(10, 15)
        Me.labelMhz0.TabIndex = 29
        Me.labelMhz0.Text = "."
        '
        'Lblconfirms
        '
        Me.Lblconfirms.AutoSize = True
        Me.Lblconfirms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblconfirms.ForeColor = System.Drawing.Color.Black
        Me.Lblconfirms.Location = New System.Drawing.Point(89, 43)
        Me.Lblconfirms.Name = "Lblconfirms"
        Me.Lblconfirms.Size = New System.Drawing.Size(225, 16)
        Me.Lblconfirms.TabIndex = 3
        Me.Lblconfirms.Text = "This Confirms our 2 way QSO(s)"
        '
        'LblMyCall
        '
        Me.LblMyCall.AutoSize = True
        Me.LblMyCall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall.Location = New System.Drawing.Point(9, 43)
        Me.LblMyCall.Name = "LblMyCall"
        Me.LblMyCall.Size = New System.Drawing.Size(59, 16)
        Me.LblMyCall.TabIndex = 2
        Me.LblMyCall.Text = "MyCall:"
        '
        'LblTITLE
        '
        Me.LblTITLE.AutoSize = True
        Me.LblTITLE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTITLE.ForeColor = System.Drawing.Color.Black
        Me.LblTITLE.Location = New System.Drawing.Point(6, 16)
        Me.LblTITLE.Name = "LblTITLE"
        Me.LblTITLE.Size = New System.Drawing.Size(77, 16)
        Me.LblTITLE.TabIndex = 1
        Me.LblTITLE.Text = "To Radio:"
        '
        'LblCALL
        '
        Me.LblCALL.AutoSize = True
        Me.LblCALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCALL.ForeColor = System.Drawing.Color.Black
        Me.LblCALL.Location = New System.Drawing.Point(89, 16)
        Me.LblCALL.Name = "LblCALL"
        Me.LblCALL.Size = New System.Drawing.Size(69, 16)
        Me.LblCALL.TabIndex = 0
        Me.LblCALL.Text = "CALL-DX"
        '
        'PrintPreviewDialog2
        '
        Me.PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog2.Enabled = True
        Me.PrintPreviewDialog2.Icon = CType(resources.GetObject("PrintPreviewDialog2.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog2.Visible = False
        '
        'ButtonLabelSetup
        '
        Me.ButtonLabelSetup.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonLabelSetup.ForeColor = System.Drawing.Color.Yellow
        Me.ButtonLabelSetup.Image = CType(resources.GetObject("ButtonLabelSetup.Image"), System.Drawing.Image)
        Me.ButtonLabelSetup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonLabelSetup.Location = New System.Drawing.Point(220, 492)
        Me.ButtonLabelSetup.Name = "ButtonLabelSetup"
        Me.ButtonLabelSetup.Size = New System.Drawing.Size(98, 30)
        Me.ButtonLabelSetup.TabIndex = 3
        Me.ButtonLabelSetup.Text = "Label Setup"
        Me.ButtonLabelSetup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonLabelSetup.UseVisualStyleBackColor = False
        '
        'ButtonPrintLabel
        '
        Me.ButtonPrintLabel.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonPrintLabel.ForeColor = System.Drawing.Color.Yellow
        Me.ButtonPrintLabel.Image = CType(resources.GetObject("ButtonPrintLabel.Image"), System.Drawing.Image)
        Me.ButtonPrintLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPrintLabel.Location = New System.Drawing.Point(116, 492)
        Me.ButtonPrintLabel.Name = "ButtonPrintLabel"
        Me.ButtonPrintLabel.Size = New System.Drawing.Size(98, 30)
        Me.ButtonPrintLabel.TabIndex = 4
        Me.ButtonPrintLabel.Text = "Print Label"
        Me.ButtonPrintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPrintLabel.UseVisualStyleBackColor = False
        '
        'ButtonPreviwLabel
        '
        Me.ButtonPreviwLabel.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonPreviwLabel.ForeColor = System.Drawing.Color.Yellow
        Me.ButtonPreviwLabel.Image = CType(resources.GetObject("ButtonPreviwLabel.Image"), System.Drawing.Image)
        Me.ButtonPreviwLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPreviwLabel.Location = New System.Drawing.Point(12, 492)
        Me.ButtonPreviwLabel.Name = "ButtonPreviwLabel"
        Me.ButtonPreviwLabel.Size = New System.Drawing.Size(98, 30)
        Me.ButtonPreviwLabel.TabIndex = 5
        Me.ButtonPreviwLabel.Text = "Previw Label"
        Me.ButtonPreviwLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPreviwLabel.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(6, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(456, 224)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'ButtonPictureBox
        '
        Me.ButtonPictureBox.BackColor = System.Drawing.Color.DarkOrchid
        Me.ButtonPictureBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPictureBox.ForeColor = System.Drawing.Color.AliceBlue
        Me.ButtonPictureBox.Image = CType(resources.GetObject("ButtonPictureBox.Image"), System.Drawing.Image)
        Me.ButtonPictureBox.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPictureBox.Location = New System.Drawing.Point(14, 312)
        Me.ButtonPictureBox.Name = "ButtonPictureBox"
        Me.ButtonPictureBox.Size = New System.Drawing.Size(138, 33)
        Me.ButtonPictureBox.TabIndex = 7
        Me.ButtonPictureBox.Text = "Load-Image"
        Me.ButtonPictureBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPictureBox.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBoxQSL
        '
        Me.GroupBoxQSL.BackColor = System.Drawing.Color.White
        Me.GroupBoxQSL.Controls.Add(Me.LabelmycallQSL)
        Me.GroupBoxQSL.Controls.Add(Me.Label19)
        Me.GroupBoxQSL.Controls.Add(Me.Label16)
        Me.GroupBoxQSL.Controls.Add(Me.Label17)
        Me.GroupBoxQSL.Controls.Add(Me.Label10)
        Me.GroupBoxQSL.Controls.Add(Me.Label9)
        Me.GroupBoxQSL.Controls.Add(Me.Label8)
        Me.GroupBoxQSL.Controls.Add(Me.Label7)
        Me.GroupBoxQSL.Controls.Add(Me.Label6)
        Me.GroupBoxQSL.Controls.Add(Me.PictureBox1)
        Me.GroupBoxQSL.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBoxQSL.Location = New System.Drawing.Point(14, 15)
        Me.GroupBoxQSL.Name = "GroupBoxQSL"
        Me.GroupBoxQSL.Size = New System.Drawing.Size(468, 291)
        Me.GroupBoxQSL.TabIndex = 8
        Me.GroupBoxQSL.TabStop = False
        Me.GroupBoxQSL.Text = "QSL to print"
        '
        'LabelmycallQSL
        '
        Me.LabelmycallQSL.AutoSize = True
        Me.LabelmycallQSL.BackColor = System.Drawing.Color.Transparent
        Me.LabelmycallQSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelmycallQSL.ForeColor = System.Drawing.Color.Orange
        Me.LabelmycallQSL.Location = New System.Drawing.Point(7, 186)
        Me.LabelmycallQSL.Name = "LabelmycallQSL"
        Me.LabelmycallQSL.Size = New System.Drawing.Size(112, 31)
        Me.LabelmycallQSL.TabIndex = 21
        Me.LabelmycallQSL.Text = "MyCall:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(237, 230)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(225, 16)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "This Confirms our 2 way QSO(s)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(9, 230)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 16)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "To Radio:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(92, 230)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 16)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "CALL-DX"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(390, 254)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(300, 254)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 16)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(197, 254)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 16)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(107, 254)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 254)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "."
        '
        'PrintPreviewDialog3
        '
        Me.PrintPreviewDialog3.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog3.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog3.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog3.Enabled = True
        Me.PrintPreviewDialog3.Icon = CType(resources.GetObject("PrintPreviewDialog3.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog3.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog3.Visible = False
        '
        'ButtonQSL
        '
        Me.ButtonQSL.BackColor = System.Drawing.Color.DarkOrchid
        Me.ButtonQSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonQSL.ForeColor = System.Drawing.Color.AliceBlue
        Me.ButtonQSL.Image = CType(resources.GetObject("ButtonQSL.Image"), System.Drawing.Image)
        Me.ButtonQSL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonQSL.Location = New System.Drawing.Point(179, 312)
        Me.ButtonQSL.Name = "ButtonQSL"
        Me.ButtonQSL.Size = New System.Drawing.Size(123, 33)
        Me.ButtonQSL.TabIndex = 9
        Me.ButtonQSL.Text = "QSL Setup"
        Me.ButtonQSL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonQSL.UseVisualStyleBackColor = False
        '
        'ButtonPrintQSL
        '
        Me.ButtonPrintQSL.BackColor = System.Drawing.Color.DarkOrchid
        Me.ButtonPrintQSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPrintQSL.ForeColor = System.Drawing.Color.AliceBlue
        Me.ButtonPrintQSL.Image = CType(resources.GetObject("ButtonPrintQSL.Image"), System.Drawing.Image)
        Me.ButtonPrintQSL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPrintQSL.Location = New System.Drawing.Point(179, 351)
        Me.ButtonPrintQSL.Name = "ButtonPrintQSL"
        Me.ButtonPrintQSL.Size = New System.Drawing.Size(123, 33)
        Me.ButtonPrintQSL.TabIndex = 10
        Me.ButtonPrintQSL.Text = "Print QSL"
        Me.ButtonPrintQSL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPrintQSL.UseVisualStyleBackColor = False
        '
        'ButtonPreviwQSL
        '
        Me.ButtonPreviwQSL.BackColor = System.Drawing.Color.DarkOrchid
        Me.ButtonPreviwQSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreviwQSL.ForeColor = System.Drawing.Color.AliceBlue
        Me.ButtonPreviwQSL.Image = CType(resources.GetObject("ButtonPreviwQSL.Image"), System.Drawing.Image)
        Me.ButtonPreviwQSL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPreviwQSL.Location = New System.Drawing.Point(12, 351)
        Me.ButtonPreviwQSL.Name = "ButtonPreviwQSL"
        Me.ButtonPreviwQSL.Size = New System.Drawing.Size(140, 33)
        Me.ButtonPreviwQSL.TabIndex = 11
        Me.ButtonPreviwQSL.Text = "Previw QSL"
        Me.ButtonPreviwQSL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPreviwQSL.UseVisualStyleBackColor = False
        '
        'BtnPicture
        '
        Me.BtnPicture.BackColor = System.Drawing.Color.DarkOrchid
        Me.BtnPicture.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPicture.ForeColor = System.Drawing.Color.AliceBlue
        Me.BtnPicture.Image = CType(resources.GetObject("BtnPicture.Image"), System.Drawing.Image)
        Me.BtnPicture.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPicture.Location = New System.Drawing.Point(346, 312)
        Me.BtnPicture.Name = "BtnPicture"
        Me.BtnPicture.Size = New System.Drawing.Size(136, 33)
        Me.BtnPicture.TabIndex = 12
        Me.BtnPicture.Text = "Save Picture"
        Me.BtnPicture.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPicture.UseVisualStyleBackColor = False
        '
        'CheckBoxOpenImage
        '
        Me.CheckBoxOpenImage.AutoSize = True
        Me.CheckBoxOpenImage.BackColor = System.Drawing.Color.DarkOrchid
        Me.CheckBoxOpenImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxOpenImage.ForeColor = System.Drawing.Color.AliceBlue
        Me.CheckBoxOpenImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CheckBoxOpenImage.Location = New System.Drawing.Point(310, 357)
        Me.CheckBoxOpenImage.Name = "CheckBoxOpenImage"
        Me.CheckBoxOpenImage.Size = New System.Drawing.Size(172, 22)
        Me.CheckBoxOpenImage.TabIndex = 13
        Me.CheckBoxOpenImage.Text = "Open Image Saving"
        Me.CheckBoxOpenImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxOpenImage.UseVisualStyleBackColor = False
        '
        'dgvQsostoPrint
        '
        Me.dgvQsostoPrint.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvQsostoPrint.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvQsostoPrint.Location = New System.Drawing.Point(6, 6)
        Me.dgvQsostoPrint.Name = "dgvQsostoPrint"
        Me.dgvQsostoPrint.RowHeadersVisible = False
        Me.dgvQsostoPrint.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dgvQsostoPrint.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvQsostoPrint.AllowUserToAddRows = False
        Me.dgvQsostoPrint.Size = New System.Drawing.Size(588, 380)
        Me.dgvQsostoPrint.TabIndex = 17
        '
        'btnSelectedQsoonone
        '
        Me.btnSelectedQsoonone.BackColor = System.Drawing.Color.MediumTurquoise
        Me.btnSelectedQsoonone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectedQsoonone.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.btnSelectedQsoonone.Location = New System.Drawing.Point(248, 184)
        Me.btnSelectedQsoonone.Name = "btnSelectedQsoonone"
        Me.btnSelectedQsoonone.Size = New System.Drawing.Size(107, 74)
        Me.btnSelectedQsoonone.TabIndex = 18
        Me.btnSelectedQsoonone.Text = "Print Selected QSOs on same label"
        Me.btnSelectedQsoonone.UseVisualStyleBackColor = False
        '
        'TxtX
        '
        Me.TxtX.Location = New System.Drawing.Point(51, 19)
        Me.TxtX.Name = "TxtX"
        Me.TxtX.Size = New System.Drawing.Size(53, 21)
        Me.TxtX.TabIndex = 19
        '
        'TxtY
        '
        Me.TxtY.Location = New System.Drawing.Point(51, 46)
        Me.TxtY.Name = "TxtY"
        Me.TxtY.Size = New System.Drawing.Size(53, 21)
        Me.TxtY.TabIndex = 20
        '
        'MenuStrip2
        '
        Me.MenuStrip2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetupColorToolStripMenuItem, Me.PrintLabel70x37x24ToolStripMenuItem, Me.ToolStripMenuItem1, Me.mnuPrintLabelNew, Me.SendEmailQSLToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(613, 24)
        Me.MenuStrip2.TabIndex = 22
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'SetupColorToolStripMenuItem
        '
        Me.SetupColorToolStripMenuItem.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.SetupColorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MyCallBackgroundToolStripMenuItem1, Me.ColorMyCallToolStripMenuItem1})
        Me.SetupColorToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.SetupColorToolStripMenuItem.Name = "SetupColorToolStripMenuItem"
        Me.SetupColorToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.SetupColorToolStripMenuItem.Text = "Setup Color"
        '
        'MyCallBackgroundToolStripMenuItem1
        '
        Me.MyCallBackgroundToolStripMenuItem1.Name = "MyCallBackgroundToolStripMenuItem1"
        Me.MyCallBackgroundToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.MyCallBackgroundToolStripMenuItem1.Text = "My Call background "
        '
        'ColorMyCallToolStripMenuItem1
        '
        Me.ColorMyCallToolStripMenuItem1.Name = "ColorMyCallToolStripMenuItem1"
        Me.ColorMyCallToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.ColorMyCallToolStripMenuItem1.Text = "Color My Call"
        '
        'PrintLabel70x37x24ToolStripMenuItem
        '
        Me.PrintLabel70x37x24ToolStripMenuItem.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PrintLabel70x37x24ToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.PrintLabel70x37x24ToolStripMenuItem.Name = "PrintLabel70x37x24ToolStripMenuItem"
        Me.PrintLabel70x37x24ToolStripMenuItem.Size = New System.Drawing.Size(120, 20)
        Me.PrintLabel70x37x24ToolStripMenuItem.Text = "PrintLabel70x37x24"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 20)
        '
        'mnuPrintLabelNew
        '
        Me.mnuPrintLabelNew.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.mnuPrintLabelNew.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.mnuPrintLabelNew.Name = "mnuPrintLabelNew"
        Me.mnuPrintLabelNew.Size = New System.Drawing.Size(96, 20)
        Me.mnuPrintLabelNew.Text = "PrintLabelNew"
        '
        'SendEmailQSLToolStripMenuItem
        '
        Me.SendEmailQSLToolStripMenuItem.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.SendEmailQSLToolStripMenuItem.Name = "SendEmailQSLToolStripMenuItem"
        Me.SendEmailQSLToolStripMenuItem.Size = New System.Drawing.Size(101, 20)
        Me.SendEmailQSLToolStripMenuItem.Text = "Send Email QSL"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Pos-X"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 15)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Pos-Y"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtX)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxtY)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(488, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(107, 80)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "MyCall-Locat"
        '
        'MtabControl1
        '
        Me.MtabControl1.BackgroundColor = System.Drawing.SystemColors.ActiveCaption
        Me.MtabControl1.ButtonBackColor = System.Drawing.Color.WhiteSmoke
        Me.MtabControl1.ButtonForeColor = System.Drawing.Color.DimGray
        Me.MtabControl1.ButtonSelectedForeColor = System.Drawing.SystemColors.HotTrack
        Me.MtabControl1.Controls.Add(Me.TabPage1)
        Me.MtabControl1.Controls.Add(Me.TabPage2)
        Me.MtabControl1.Controls.Add(Me.TabPage3)
        Me.MtabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MtabControl1.HideButton = False
        Me.MtabControl1.ItemSize = New System.Drawing.Size(130, 30)
        Me.MtabControl1.LineBackColor = System.Drawing.Color.Gainsboro
        Me.MtabControl1.LineForeColor = System.Drawing.Color.LightSeaGreen
        Me.MtabControl1.Location = New System.Drawing.Point(2, 58)
        Me.MtabControl1.Name = "MtabControl1"
        Me.MtabControl1.SelectedIndex = 0
        Me.MtabControl1.Size = New System.Drawing.Size(608, 430)
        Me.MtabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MtabControl1.TabIndex = 26
        Me.MtabControl1.TabStyle = DraveNix.MTABControl.Style.Line
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvQsostoPrint)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(600, 392)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Grid QSOs"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage2.Controls.Add(Me.GroupBoxLABEL)
        Me.TabPage2.Controls.Add(Me.TxtPreviwPrint)
        Me.TabPage2.Controls.Add(Me.btnSelectedQsoonone)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(600, 392)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Label Control QSO"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage3.Controls.Add(Me.GroupBoxQSL)
        Me.TabPage3.Controls.Add(Me.ButtonPictureBox)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.ButtonQSL)
        Me.TabPage3.Controls.Add(Me.ButtonPreviwQSL)
        Me.TabPage3.Controls.Add(Me.CheckBoxOpenImage)
        Me.TabPage3.Controls.Add(Me.ButtonPrintQSL)
        Me.TabPage3.Controls.Add(Me.BtnPicture)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(600, 392)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Previus QSL Print"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.ForeColor = System.Drawing.Color.Yellow
        Me.Button1.Location = New System.Drawing.Point(255, 27)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 30)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Create QSL to Email"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PrintLabelQSL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(613, 523)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MtabControl1)
        Me.Controls.Add(Me.ButtonPreviwLabel)
        Me.Controls.Add(Me.ButtonPrintLabel)
        Me.Controls.Add(Me.ButtonLabelSetup)
        Me.Controls.Add(Me.BtnPrintLabel)
        Me.Controls.Add(Me.BtnPreviw)
        Me.Controls.Add(Me.BtnPageSetup)
        Me.Controls.Add(Me.MenuStrip2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PrintLabelQSL"
        Me.Text = "Print Label/Qsl by CALNELIO"
        Me.GroupBoxLABEL.ResumeLayout(False)
        Me.GroupBoxLABEL.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxQSL.ResumeLayout(False)
        Me.GroupBoxQSL.PerformLayout()
        CType(Me.dgvQsostoPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MtabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnPageSetup As Button
    Friend WithEvents BtnPreviw As Button
    Friend WithEvents BtnPrintLabel As Button
    Friend WithEvents TxtPreviwPrint As TextBox
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents GroupBoxLABEL As GroupBox
    Friend WithEvents LblCALL As Label
    Friend WithEvents Lblconfirms As Label
    Friend WithEvents LblMyCall As Label
    Friend WithEvents LblTITLE As Label
    Friend WithEvents LabelRST0 As Label
    Friend WithEvents LabelMode0 As Label
    Friend WithEvents LabelFREQ0 As Label
    Friend WithEvents LblUTC0 As Label
    Friend WithEvents LblDayQso0 As Label
    Friend WithEvents PrintPreviewDialog2 As PrintPreviewDialog
    Friend WithEvents PrintDocument2 As Printing.PrintDocument
    Friend WithEvents PageSetupDialog2 As PageSetupDialog
    Friend WithEvents ButtonLabelSetup As Button
    Friend WithEvents ButtonPrintLabel As Button
    Friend WithEvents ButtonPreviwLabel As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ButtonPictureBox As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents GroupBoxQSL As GroupBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents PrintPreviewDialog3 As PrintPreviewDialog
    Friend WithEvents PrintDocument3 As Printing.PrintDocument
    Friend WithEvents PageSetupDialog3 As PageSetupDialog
    Friend WithEvents ButtonQSL As Button
    Friend WithEvents ButtonPrintQSL As Button
    Friend WithEvents ButtonPreviwQSL As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents LabelmycallQSL As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents BtnPicture As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents CheckBoxOpenImage As CheckBox
    Friend WithEvents TimerQSL As Timer
    Friend WithEvents dgvQsostoPrint As DataGridView
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents LabelRST3 As Label
    Friend WithEvents LabelRST2 As Label
    Friend WithEvents LabelRST1 As Label
    Friend WithEvents LabelMode1 As Label
    Friend WithEvents LabelFREQ1 As Label
    Friend WithEvents LblUTC1 As Label
    Friend WithEvents LblDayQso1 As Label
    Friend WithEvents LblDayQso2 As Label
    Friend WithEvents LblDayQso3 As Label
    Friend WithEvents LblUTC2 As Label
    Friend WithEvents LblUTC3 As Label
    Friend WithEvents LabelFREQ2 As Label
    Friend WithEvents LabelFREQ3 As Label
    Friend WithEvents LabelMode2 As Label
    Friend WithEvents LabelMode3 As Label
    Friend WithEvents LblDayQso4 As Label
    Friend WithEvents LblUTC4 As Label
    Friend WithEvents LabelFREQ4 As Label
    Friend WithEvents LabelMode4 As Label
    Friend WithEvents LabelRST4 As Label
    Friend WithEvents btnSelectedQsoonone As Button
    Friend WithEvents TxtX As TextBox
    Friend WithEvents TxtY As TextBox
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents MenuStrip2 As MenuStrip
    Friend WithEvents SetupColorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MyCallBackgroundToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ColorMyCallToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents PrintLabel70x37x24ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents labelMhz0 As Label
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents mnuPrintLabelNew As ToolStripMenuItem
    Friend WithEvents SendEmailQSLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MtabControl1 As MTABControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Button1 As Button
End Class
