Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearGridToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ' The OSH names of the code are the JALNEREL controls InitializeComponent creates.
    Friend ReadOnly Property OshTimerCheck As Timer
        Get
            Return JalnerelTimerCheck
        End Get
    End Property
    Friend WithEvents JALNERELStatus As ToolStripStatusLabel
    Friend WithEvents ClusterSetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FilterSetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTips As ToolTip
    Friend WithEvents Label11 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents AnnounceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LocalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FullToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents txtrcv As TextBox
    Friend WithEvents StayAliveTimer As Timer
    Friend WithEvents GetOshfreq As System.Windows.Forms.Timer
    Friend ReadOnly Property TelnetOSHCluster As TabPage
        Get
            Return TelnetJALNERELCluster
        End Get
    End Property
    Friend WithEvents cmbWWV As ComboBox
    Friend WithEvents cmdClusterConnect As Button
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents cmdSendData As Button
    Friend WithEvents txtSendData As TextBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Btn10 As Button
    Friend WithEvents Btn9 As Button
    Friend WithEvents Btn8 As Button
    Friend WithEvents Btn7 As Button
    Friend WithEvents Btn6 As Button
    Friend WithEvents Btn5 As Button
    Friend WithEvents Btn4 As Button
    Friend WithEvents Btn3 As Button
    Friend WithEvents Btn2 As Button
    Friend WithEvents Btn1 As Button
    Friend WithEvents rtfRecievedData As RichTextBox
    Friend WithEvents Spots As TabPage
    Friend WithEvents SpotsGrid As DataGridView
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents OshRadioModeRTTY As ComboBox
    Friend WithEvents JalnerelRadioModePSK As ComboBox
    Friend WithEvents JalnerelRadioModeCW As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents JALNERELAudioFreqRTTY As TextBox
    Friend WithEvents JALNERELAudioFreqPSK As TextBox
End Class
