<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MultiTred
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.freq8 = New System.Windows.Forms.Label()
        Me.freq7 = New System.Windows.Forms.Label()
        Me.freq6 = New System.Windows.Forms.Label()
        Me.freq5 = New System.Windows.Forms.Label()
        Me.freq4 = New System.Windows.Forms.Label()
        Me.freq3 = New System.Windows.Forms.Label()
        Me.freq2 = New System.Windows.Forms.Label()
        Me.freq1 = New System.Windows.Forms.Label()
        Me.catch0 = New System.Windows.Forms.Label()
        Me.catch1 = New System.Windows.Forms.Label()
        Me.catch2 = New System.Windows.Forms.Label()
        Me.catch3 = New System.Windows.Forms.Label()
        Me.catch4 = New System.Windows.Forms.Label()
        Me.catch5 = New System.Windows.Forms.Label()
        Me.catch6 = New System.Windows.Forms.Label()
        Me.catch7 = New System.Windows.Forms.Label()
        Me.catch8 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.freq0 = New System.Windows.Forms.Label()
        Me.layout2 = New System.Windows.Forms.TableLayoutPanel()
        Me.smeter0 = New System.Windows.Forms.Panel()
        Me.smeter1 = New System.Windows.Forms.Panel()
        Me.smeter2 = New System.Windows.Forms.Panel()
        Me.smeter5 = New System.Windows.Forms.Panel()
        Me.smeter4 = New System.Windows.Forms.Panel()
        Me.smeter3 = New System.Windows.Forms.Panel()
        Me.smeter6 = New System.Windows.Forms.Panel()
        Me.smeter7 = New System.Windows.Forms.Panel()
        Me.smeter8 = New System.Windows.Forms.Panel()
        Me.RxBuf0 = New System.Windows.Forms.RichTextBox()
        Me.RxBuf1 = New System.Windows.Forms.RichTextBox()
        Me.RxBuf2 = New System.Windows.Forms.RichTextBox()
        Me.RxBuf3 = New System.Windows.Forms.RichTextBox()
        Me.RxBuf4 = New System.Windows.Forms.RichTextBox()
        Me.RxBuf5 = New System.Windows.Forms.RichTextBox()
        Me.RxBuf6 = New System.Windows.Forms.RichTextBox()
        Me.RxBuf7 = New System.Windows.Forms.RichTextBox()
        Me.RxBuf8 = New System.Windows.Forms.RichTextBox()
        Me.layout2.SuspendLayout()
        Me.SuspendLayout()
        '
        'freq8
        '
        Me.freq8.BackColor = System.Drawing.Color.Black
        Me.layout2.SetColumnSpan(Me.freq8, 2)
        Me.freq8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.freq8.ForeColor = System.Drawing.Color.Yellow
        Me.freq8.Location = New System.Drawing.Point(632, 281)
        Me.freq8.Margin = New System.Windows.Forms.Padding(1)
        Me.freq8.Name = "freq8"
        Me.freq8.Size = New System.Drawing.Size(18, 15)
        Me.freq8.TabIndex = 35
        '
        'freq7
        '
        Me.freq7.BackColor = System.Drawing.Color.Black
        Me.layout2.SetColumnSpan(Me.freq7, 2)
        Me.freq7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.freq7.ForeColor = System.Drawing.Color.Yellow
        Me.freq7.Location = New System.Drawing.Point(316, 281)
        Me.freq7.Margin = New System.Windows.Forms.Padding(1)
        Me.freq7.Name = "freq7"
        Me.freq7.Size = New System.Drawing.Size(19, 15)
        Me.freq7.TabIndex = 34
        '
        'freq6
        '
        Me.freq6.BackColor = System.Drawing.Color.Black
        Me.layout2.SetColumnSpan(Me.freq6, 2)
        Me.freq6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.freq6.ForeColor = System.Drawing.Color.Yellow
        Me.freq6.Location = New System.Drawing.Point(1, 281)
        Me.freq6.Margin = New System.Windows.Forms.Padding(1)
        Me.freq6.Name = "freq6"
        Me.freq6.Size = New System.Drawing.Size(18, 15)
        Me.freq6.TabIndex = 33
        '
        'freq5
        '
        Me.freq5.BackColor = System.Drawing.Color.Black
        Me.layout2.SetColumnSpan(Me.freq5, 2)
        Me.freq5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.freq5.ForeColor = System.Drawing.Color.Yellow
        Me.freq5.Location = New System.Drawing.Point(632, 141)
        Me.freq5.Margin = New System.Windows.Forms.Padding(1)
        Me.freq5.Name = "freq5"
        Me.freq5.Size = New System.Drawing.Size(18, 15)
        Me.freq5.TabIndex = 32
        '
        'freq4
        '
        Me.freq4.BackColor = System.Drawing.Color.Black
        Me.layout2.SetColumnSpan(Me.freq4, 2)
        Me.freq4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.freq4.ForeColor = System.Drawing.Color.Yellow
        Me.freq4.Location = New System.Drawing.Point(316, 141)
        Me.freq4.Margin = New System.Windows.Forms.Padding(1)
        Me.freq4.Name = "freq4"
        Me.freq4.Size = New System.Drawing.Size(19, 15)
        Me.freq4.TabIndex = 31
        '
        'freq3
        '
        Me.freq3.BackColor = System.Drawing.Color.Black
        Me.layout2.SetColumnSpan(Me.freq3, 2)
        Me.freq3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.freq3.ForeColor = System.Drawing.Color.Yellow
        Me.freq3.Location = New System.Drawing.Point(1, 141)
        Me.freq3.Margin = New System.Windows.Forms.Padding(1)
        Me.freq3.Name = "freq3"
        Me.freq3.Size = New System.Drawing.Size(18, 15)
        Me.freq3.TabIndex = 30
        '
        'freq2
        '
        Me.freq2.BackColor = System.Drawing.Color.Black
        Me.layout2.SetColumnSpan(Me.freq2, 2)
        Me.freq2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.freq2.ForeColor = System.Drawing.Color.Yellow
        Me.freq2.Location = New System.Drawing.Point(632, 1)
        Me.freq2.Margin = New System.Windows.Forms.Padding(1)
        Me.freq2.Name = "freq2"
        Me.freq2.Size = New System.Drawing.Size(18, 15)
        Me.freq2.TabIndex = 29
        '
        'freq1
        '
        Me.freq1.BackColor = System.Drawing.Color.Black
        Me.layout2.SetColumnSpan(Me.freq1, 2)
        Me.freq1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.freq1.ForeColor = System.Drawing.Color.Yellow
        Me.freq1.Location = New System.Drawing.Point(316, 1)
        Me.freq1.Margin = New System.Windows.Forms.Padding(1)
        Me.freq1.Name = "freq1"
        Me.freq1.Size = New System.Drawing.Size(19, 15)
        Me.freq1.TabIndex = 28
        '
        'catch0
        '
        Me.catch0.AutoSize = True
        Me.catch0.BackColor = System.Drawing.Color.Black
        Me.catch0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catch0.ForeColor = System.Drawing.Color.White
        Me.catch0.Location = New System.Drawing.Point(21, 1)
        Me.catch0.Margin = New System.Windows.Forms.Padding(1)
        Me.catch0.Name = "catch0"
        Me.catch0.Size = New System.Drawing.Size(293, 15)
        Me.catch0.TabIndex = 0
        '
        'catch1
        '
        Me.catch1.AutoSize = True
        Me.catch1.BackColor = System.Drawing.Color.Black
        Me.catch1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catch1.ForeColor = System.Drawing.Color.White
        Me.catch1.Location = New System.Drawing.Point(337, 1)
        Me.catch1.Margin = New System.Windows.Forms.Padding(1)
        Me.catch1.Name = "catch1"
        Me.catch1.Size = New System.Drawing.Size(293, 15)
        Me.catch1.TabIndex = 1
        '
        'catch2
        '
        Me.catch2.AutoSize = True
        Me.catch2.BackColor = System.Drawing.Color.Black
        Me.catch2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catch2.ForeColor = System.Drawing.Color.White
        Me.catch2.Location = New System.Drawing.Point(652, 1)
        Me.catch2.Margin = New System.Windows.Forms.Padding(1)
        Me.catch2.Name = "catch2"
        Me.catch2.Size = New System.Drawing.Size(294, 15)
        Me.catch2.TabIndex = 2
        '
        'catch3
        '
        Me.catch3.AutoSize = True
        Me.catch3.BackColor = System.Drawing.Color.Black
        Me.catch3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catch3.ForeColor = System.Drawing.Color.White
        Me.catch3.Location = New System.Drawing.Point(21, 141)
        Me.catch3.Margin = New System.Windows.Forms.Padding(1)
        Me.catch3.Name = "catch3"
        Me.catch3.Size = New System.Drawing.Size(293, 15)
        Me.catch3.TabIndex = 3
        '
        'catch4
        '
        Me.catch4.AutoSize = True
        Me.catch4.BackColor = System.Drawing.Color.Black
        Me.catch4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catch4.ForeColor = System.Drawing.Color.White
        Me.catch4.Location = New System.Drawing.Point(337, 141)
        Me.catch4.Margin = New System.Windows.Forms.Padding(1)
        Me.catch4.Name = "catch4"
        Me.catch4.Size = New System.Drawing.Size(293, 15)
        Me.catch4.TabIndex = 4
        '
        'catch5
        '
        Me.catch5.AutoSize = True
        Me.catch5.BackColor = System.Drawing.Color.Black
        Me.catch5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catch5.ForeColor = System.Drawing.Color.White
        Me.catch5.Location = New System.Drawing.Point(651, 140)
        Me.catch5.Margin = New System.Windows.Forms.Padding(0)
        Me.catch5.Name = "catch5"
        Me.catch5.Size = New System.Drawing.Size(296, 17)
        Me.catch5.TabIndex = 5
        '
        'catch6
        '
        Me.catch6.AutoSize = True
        Me.catch6.BackColor = System.Drawing.Color.Black
        Me.catch6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catch6.ForeColor = System.Drawing.Color.White
        Me.catch6.Location = New System.Drawing.Point(21, 281)
        Me.catch6.Margin = New System.Windows.Forms.Padding(1)
        Me.catch6.Name = "catch6"
        Me.catch6.Size = New System.Drawing.Size(293, 15)
        Me.catch6.TabIndex = 6
        '
        'catch7
        '
        Me.catch7.AutoSize = True
        Me.catch7.BackColor = System.Drawing.Color.Black
        Me.catch7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catch7.ForeColor = System.Drawing.Color.White
        Me.catch7.Location = New System.Drawing.Point(336, 280)
        Me.catch7.Margin = New System.Windows.Forms.Padding(0)
        Me.catch7.Name = "catch7"
        Me.catch7.Size = New System.Drawing.Size(295, 17)
        Me.catch7.TabIndex = 7
        '
        'catch8
        '
        Me.catch8.AutoSize = True
        Me.catch8.BackColor = System.Drawing.Color.Black
        Me.catch8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.catch8.ForeColor = System.Drawing.Color.White
        Me.catch8.Location = New System.Drawing.Point(652, 281)
        Me.catch8.Margin = New System.Windows.Forms.Padding(1)
        Me.catch8.Name = "catch8"
        Me.catch8.Size = New System.Drawing.Size(294, 15)
        Me.catch8.TabIndex = 8
        '
        'freq0
        '
        Me.freq0.BackColor = System.Drawing.Color.Black
        Me.layout2.SetColumnSpan(Me.freq0, 2)
        Me.freq0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.freq0.ForeColor = System.Drawing.Color.Yellow
        Me.freq0.Location = New System.Drawing.Point(1, 1)
        Me.freq0.Margin = New System.Windows.Forms.Padding(1)
        Me.freq0.Name = "freq0"
        Me.freq0.Size = New System.Drawing.Size(18, 15)
        Me.freq0.TabIndex = 27
        '
        'layout2
        '
        Me.layout2.BackColor = System.Drawing.SystemColors.Control
        Me.layout2.ColumnCount = 9
        Me.layout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.layout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.layout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.layout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.layout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.layout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.layout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.layout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.layout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.layout2.Controls.Add(Me.freq8, 6, 4)
        Me.layout2.Controls.Add(Me.freq7, 3, 4)
        Me.layout2.Controls.Add(Me.freq6, 0, 4)
        Me.layout2.Controls.Add(Me.freq5, 6, 2)
        Me.layout2.Controls.Add(Me.freq4, 3, 2)
        Me.layout2.Controls.Add(Me.freq3, 0, 2)
        Me.layout2.Controls.Add(Me.freq2, 6, 0)
        Me.layout2.Controls.Add(Me.freq1, 3, 0)
        Me.layout2.Controls.Add(Me.catch0, 2, 0)
        Me.layout2.Controls.Add(Me.catch1, 5, 0)
        Me.layout2.Controls.Add(Me.catch2, 8, 0)
        Me.layout2.Controls.Add(Me.catch3, 2, 2)
        Me.layout2.Controls.Add(Me.catch4, 5, 2)
        Me.layout2.Controls.Add(Me.catch5, 8, 2)
        Me.layout2.Controls.Add(Me.catch6, 2, 4)
        Me.layout2.Controls.Add(Me.catch7, 5, 4)
        Me.layout2.Controls.Add(Me.catch8, 8, 4)
        Me.layout2.Controls.Add(Me.freq0, 0, 0)
        Me.layout2.Controls.Add(Me.smeter0, 0, 1)
        Me.layout2.Controls.Add(Me.smeter1, 3, 1)
        Me.layout2.Controls.Add(Me.smeter2, 6, 1)
        Me.layout2.Controls.Add(Me.smeter5, 6, 3)
        Me.layout2.Controls.Add(Me.smeter4, 3, 3)
        Me.layout2.Controls.Add(Me.smeter3, 0, 3)
        Me.layout2.Controls.Add(Me.smeter6, 0, 5)
        Me.layout2.Controls.Add(Me.smeter7, 3, 5)
        Me.layout2.Controls.Add(Me.smeter8, 6, 5)
        Me.layout2.Controls.Add(Me.RxBuf0, 2, 1)
        Me.layout2.Controls.Add(Me.RxBuf1, 5, 1)
        Me.layout2.Controls.Add(Me.RxBuf2, 8, 1)
        Me.layout2.Controls.Add(Me.RxBuf3, 2, 3)
        Me.layout2.Controls.Add(Me.RxBuf4, 5, 3)
        Me.layout2.Controls.Add(Me.RxBuf5, 8, 3)
        Me.layout2.Controls.Add(Me.RxBuf6, 2, 5)
        Me.layout2.Controls.Add(Me.RxBuf7, 5, 5)
        Me.layout2.Controls.Add(Me.RxBuf8, 8, 5)
        Me.layout2.Location = New System.Drawing.Point(13, 9)
        Me.layout2.Margin = New System.Windows.Forms.Padding(0)
        Me.layout2.Name = "layout2"
        Me.layout2.RowCount = 6
        Me.layout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.layout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.layout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.layout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.layout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 17.0!))
        Me.layout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.layout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layout2.Size = New System.Drawing.Size(947, 421)
        Me.layout2.TabIndex = 2
        '
        'smeter0
        '
        Me.smeter0.BackColor = System.Drawing.Color.Black
        Me.smeter0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.smeter0.Location = New System.Drawing.Point(0, 17)
        Me.smeter0.Margin = New System.Windows.Forms.Padding(0)
        Me.smeter0.Name = "smeter0"
        Me.smeter0.Size = New System.Drawing.Size(10, 123)
        Me.smeter0.TabIndex = 54
        Me.smeter0.Tag = "0"
        '
        'smeter1
        '
        Me.smeter1.BackColor = System.Drawing.Color.Black
        Me.smeter1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.smeter1.Location = New System.Drawing.Point(315, 17)
        Me.smeter1.Margin = New System.Windows.Forms.Padding(0)
        Me.smeter1.Name = "smeter1"
        Me.smeter1.Size = New System.Drawing.Size(10, 123)
        Me.smeter1.TabIndex = 55
        Me.smeter1.Tag = "1"
        '
        'smeter2
        '
        Me.smeter2.BackColor = System.Drawing.Color.Black
        Me.smeter2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.smeter2.Location = New System.Drawing.Point(631, 17)
        Me.smeter2.Margin = New System.Windows.Forms.Padding(0)
        Me.smeter2.Name = "smeter2"
        Me.smeter2.Size = New System.Drawing.Size(10, 123)
        Me.smeter2.TabIndex = 56
        Me.smeter2.Tag = "2"
        '
        'smeter5
        '
        Me.smeter5.BackColor = System.Drawing.Color.Black
        Me.smeter5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.smeter5.Location = New System.Drawing.Point(631, 157)
        Me.smeter5.Margin = New System.Windows.Forms.Padding(0)
        Me.smeter5.Name = "smeter5"
        Me.smeter5.Size = New System.Drawing.Size(10, 123)
        Me.smeter5.TabIndex = 57
        Me.smeter5.Tag = "5"
        '
        'smeter4
        '
        Me.smeter4.BackColor = System.Drawing.Color.Black
        Me.smeter4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.smeter4.Location = New System.Drawing.Point(315, 157)
        Me.smeter4.Margin = New System.Windows.Forms.Padding(0)
        Me.smeter4.Name = "smeter4"
        Me.smeter4.Size = New System.Drawing.Size(10, 123)
        Me.smeter4.TabIndex = 58
        Me.smeter4.Tag = "4"
        '
        'smeter3
        '
        Me.smeter3.BackColor = System.Drawing.Color.Black
        Me.smeter3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.smeter3.Location = New System.Drawing.Point(0, 157)
        Me.smeter3.Margin = New System.Windows.Forms.Padding(0)
        Me.smeter3.Name = "smeter3"
        Me.smeter3.Size = New System.Drawing.Size(10, 123)
        Me.smeter3.TabIndex = 59
        Me.smeter3.Tag = "3"
        '
        'smeter6
        '
        Me.smeter6.BackColor = System.Drawing.Color.Black
        Me.smeter6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.smeter6.Location = New System.Drawing.Point(0, 297)
        Me.smeter6.Margin = New System.Windows.Forms.Padding(0)
        Me.smeter6.Name = "smeter6"
        Me.smeter6.Size = New System.Drawing.Size(10, 124)
        Me.smeter6.TabIndex = 60
        Me.smeter6.Tag = "6"
        '
        'smeter7
        '
        Me.smeter7.BackColor = System.Drawing.Color.Black
        Me.smeter7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.smeter7.Location = New System.Drawing.Point(315, 297)
        Me.smeter7.Margin = New System.Windows.Forms.Padding(0)
        Me.smeter7.Name = "smeter7"
        Me.smeter7.Size = New System.Drawing.Size(10, 124)
        Me.smeter7.TabIndex = 61
        Me.smeter7.Tag = "7"
        '
        'smeter8
        '
        Me.smeter8.BackColor = System.Drawing.Color.Black
        Me.smeter8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.smeter8.Location = New System.Drawing.Point(631, 297)
        Me.smeter8.Margin = New System.Windows.Forms.Padding(0)
        Me.smeter8.Name = "smeter8"
        Me.smeter8.Size = New System.Drawing.Size(10, 124)
        Me.smeter8.TabIndex = 62
        Me.smeter8.Tag = "8"
        '
        'RxBuf0
        '
        Me.RxBuf0.BackColor = System.Drawing.Color.Black
        Me.RxBuf0.ForeColor = System.Drawing.Color.White
        Me.RxBuf0.Location = New System.Drawing.Point(23, 20)
        Me.RxBuf0.Name = "RxBuf0"
        Me.RxBuf0.Size = New System.Drawing.Size(289, 117)
        Me.RxBuf0.TabIndex = 72
        Me.RxBuf0.Text = ""
        '
        'RxBuf1
        '
        Me.RxBuf1.BackColor = System.Drawing.Color.Black
        Me.RxBuf1.ForeColor = System.Drawing.Color.White
        Me.RxBuf1.Location = New System.Drawing.Point(339, 20)
        Me.RxBuf1.Name = "RxBuf1"
        Me.RxBuf1.Size = New System.Drawing.Size(289, 117)
        Me.RxBuf1.TabIndex = 73
        Me.RxBuf1.Text = ""
        '
        'RxBuf2
        '
        Me.RxBuf2.BackColor = System.Drawing.Color.Black
        Me.RxBuf2.ForeColor = System.Drawing.Color.White
        Me.RxBuf2.Location = New System.Drawing.Point(654, 20)
        Me.RxBuf2.Name = "RxBuf2"
        Me.RxBuf2.Size = New System.Drawing.Size(290, 117)
        Me.RxBuf2.TabIndex = 74
        Me.RxBuf2.Text = ""
        '
        'RxBuf3
        '
        Me.RxBuf3.BackColor = System.Drawing.Color.Black
        Me.RxBuf3.ForeColor = System.Drawing.Color.White
        Me.RxBuf3.Location = New System.Drawing.Point(23, 160)
        Me.RxBuf3.Name = "RxBuf3"
        Me.RxBuf3.Size = New System.Drawing.Size(289, 117)
        Me.RxBuf3.TabIndex = 75
        Me.RxBuf3.Text = ""
        '
        'RxBuf4
        '
        Me.RxBuf4.BackColor = System.Drawing.Color.Black
        Me.RxBuf4.ForeColor = System.Drawing.Color.White
        Me.RxBuf4.Location = New System.Drawing.Point(339, 160)
        Me.RxBuf4.Name = "RxBuf4"
        Me.RxBuf4.Size = New System.Drawing.Size(289, 117)
        Me.RxBuf4.TabIndex = 76
        Me.RxBuf4.Text = ""
        '
        'RxBuf5
        '
        Me.RxBuf5.BackColor = System.Drawing.Color.Black
        Me.RxBuf5.ForeColor = System.Drawing.Color.White
        Me.RxBuf5.Location = New System.Drawing.Point(654, 160)
        Me.RxBuf5.Name = "RxBuf5"
        Me.RxBuf5.Size = New System.Drawing.Size(290, 117)
        Me.RxBuf5.TabIndex = 77
        Me.RxBuf5.Text = ""
        '
        'RxBuf6
        '
        Me.RxBuf6.BackColor = System.Drawing.Color.Black
        Me.RxBuf6.ForeColor = System.Drawing.Color.White
        Me.RxBuf6.Location = New System.Drawing.Point(23, 300)
        Me.RxBuf6.Name = "RxBuf6"
        Me.RxBuf6.Size = New System.Drawing.Size(289, 118)
        Me.RxBuf6.TabIndex = 78
        Me.RxBuf6.Text = ""
        '
        'RxBuf7
        '
        Me.RxBuf7.BackColor = System.Drawing.Color.Black
        Me.RxBuf7.ForeColor = System.Drawing.Color.White
        Me.RxBuf7.Location = New System.Drawing.Point(339, 300)
        Me.RxBuf7.Name = "RxBuf7"
        Me.RxBuf7.Size = New System.Drawing.Size(289, 118)
        Me.RxBuf7.TabIndex = 79
        Me.RxBuf7.Text = ""
        '
        'RxBuf8
        '
        Me.RxBuf8.BackColor = System.Drawing.Color.Black
        Me.RxBuf8.ForeColor = System.Drawing.Color.White
        Me.RxBuf8.Location = New System.Drawing.Point(654, 300)
        Me.RxBuf8.Name = "RxBuf8"
        Me.RxBuf8.Size = New System.Drawing.Size(290, 118)
        Me.RxBuf8.TabIndex = 80
        Me.RxBuf8.Text = ""
        '
        'MultiTred
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 435)
        Me.Controls.Add(Me.layout2)
        Me.Name = "MultiTred"
        Me.Text = "MultiTred"
        Me.layout2.ResumeLayout(False)
        Me.layout2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents freq8 As Label
    Friend WithEvents layout2 As TableLayoutPanel
    Friend WithEvents freq7 As Label
    Friend WithEvents freq6 As Label
    Friend WithEvents freq5 As Label
    Friend WithEvents freq4 As Label
    Friend WithEvents freq3 As Label
    Friend WithEvents freq2 As Label
    Friend WithEvents freq1 As Label
    Friend WithEvents catch0 As Label
    Friend WithEvents catch1 As Label
    Friend WithEvents catch2 As Label
    Friend WithEvents catch3 As Label
    Friend WithEvents catch4 As Label
    Friend WithEvents catch5 As Label
    Friend WithEvents catch6 As Label
    Friend WithEvents catch7 As Label
    Friend WithEvents catch8 As Label
    Friend WithEvents freq0 As Label
    Friend WithEvents smeter0 As Panel
    Friend WithEvents smeter1 As Panel
    Friend WithEvents smeter2 As Panel
    Friend WithEvents smeter5 As Panel
    Friend WithEvents smeter4 As Panel
    Friend WithEvents smeter3 As Panel
    Friend WithEvents smeter6 As Panel
    Friend WithEvents smeter7 As Panel
    Friend WithEvents smeter8 As Panel
    Friend WithEvents RxBuf0 As RichTextBox
    Friend WithEvents RxBuf1 As RichTextBox
    Friend WithEvents RxBuf2 As RichTextBox
    Friend WithEvents RxBuf3 As RichTextBox
    Friend WithEvents RxBuf4 As RichTextBox
    Friend WithEvents RxBuf5 As RichTextBox
    Friend WithEvents RxBuf6 As RichTextBox
    Friend WithEvents RxBuf7 As RichTextBox
    Friend WithEvents RxBuf8 As RichTextBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
