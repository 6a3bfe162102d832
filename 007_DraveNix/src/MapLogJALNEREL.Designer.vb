<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MapLogJALNEREL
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MapLogJALNEREL))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowSunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowMeridianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowEquatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowGrayLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpotTypeToShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WSJTXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelnetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpotTimeoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelnetSpotColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WSJTXSpotColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DupeColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GMapControl1 = New GMap.NET.WindowsForms.GMapControl()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ClearTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.ColorsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(824, 24)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowSunToolStripMenuItem, Me.ShowMeridianToolStripMenuItem, Me.ShowEquatorToolStripMenuItem, Me.ShowHomeToolStripMenuItem, Me.ShowGrayLineToolStripMenuItem, Me.SpotTypeToShowToolStripMenuItem, Me.ClearMapToolStripMenuItem, Me.SpotTimeoutToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsToolStripMenuItem.ForeColor = System.Drawing.Color.Yellow
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ShowSunToolStripMenuItem
        '
        Me.ShowSunToolStripMenuItem.Image = CType(resources.GetObject("ShowSunToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowSunToolStripMenuItem.Name = "ShowSunToolStripMenuItem"
        Me.ShowSunToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ShowSunToolStripMenuItem.Text = "Show Sun"
        '
        'ShowMeridianToolStripMenuItem
        '
        Me.ShowMeridianToolStripMenuItem.Image = CType(resources.GetObject("ShowMeridianToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowMeridianToolStripMenuItem.Name = "ShowMeridianToolStripMenuItem"
        Me.ShowMeridianToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ShowMeridianToolStripMenuItem.Text = "Show Meridian"
        '
        'ShowEquatorToolStripMenuItem
        '
        Me.ShowEquatorToolStripMenuItem.Image = CType(resources.GetObject("ShowEquatorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowEquatorToolStripMenuItem.Name = "ShowEquatorToolStripMenuItem"
        Me.ShowEquatorToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ShowEquatorToolStripMenuItem.Text = "Show Equator"
        '
        'ShowHomeToolStripMenuItem
        '
        Me.ShowHomeToolStripMenuItem.Image = CType(resources.GetObject("ShowHomeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowHomeToolStripMenuItem.Name = "ShowHomeToolStripMenuItem"
        Me.ShowHomeToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ShowHomeToolStripMenuItem.Text = "Show Home"
        '
        'ShowGrayLineToolStripMenuItem
        '
        Me.ShowGrayLineToolStripMenuItem.Image = CType(resources.GetObject("ShowGrayLineToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowGrayLineToolStripMenuItem.Name = "ShowGrayLineToolStripMenuItem"
        Me.ShowGrayLineToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ShowGrayLineToolStripMenuItem.Text = "Show GrayLine"
        '
        'SpotTypeToShowToolStripMenuItem
        '
        Me.SpotTypeToShowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WSJTXToolStripMenuItem, Me.TelnetToolStripMenuItem})
        Me.SpotTypeToShowToolStripMenuItem.Image = CType(resources.GetObject("SpotTypeToShowToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpotTypeToShowToolStripMenuItem.Name = "SpotTypeToShowToolStripMenuItem"
        Me.SpotTypeToShowToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SpotTypeToShowToolStripMenuItem.Text = "Spot Type to Show"
        '
        'WSJTXToolStripMenuItem
        '
        Me.WSJTXToolStripMenuItem.Image = CType(resources.GetObject("WSJTXToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WSJTXToolStripMenuItem.Name = "WSJTXToolStripMenuItem"
        Me.WSJTXToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.WSJTXToolStripMenuItem.Text = "WSJT-X"
        '
        'TelnetToolStripMenuItem
        '
        Me.TelnetToolStripMenuItem.Image = CType(resources.GetObject("TelnetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TelnetToolStripMenuItem.Name = "TelnetToolStripMenuItem"
        Me.TelnetToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TelnetToolStripMenuItem.Text = "Telnet"
        '
        'ClearMapToolStripMenuItem
        '
        Me.ClearMapToolStripMenuItem.Image = CType(resources.GetObject("ClearMapToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearMapToolStripMenuItem.Name = "ClearMapToolStripMenuItem"
        Me.ClearMapToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ClearMapToolStripMenuItem.Text = "Clear Map"
        '
        'SpotTimeoutToolStripMenuItem
        '
        Me.SpotTimeoutToolStripMenuItem.Image = CType(resources.GetObject("SpotTimeoutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpotTimeoutToolStripMenuItem.Name = "SpotTimeoutToolStripMenuItem"
        Me.SpotTimeoutToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SpotTimeoutToolStripMenuItem.Text = "Spot Timeout"
        '
        'ColorsToolStripMenuItem
        '
        Me.ColorsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TelnetSpotColorToolStripMenuItem, Me.WSJTXSpotColorToolStripMenuItem, Me.DupeColorToolStripMenuItem})
        Me.ColorsToolStripMenuItem.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColorsToolStripMenuItem.ForeColor = System.Drawing.Color.Yellow
        Me.ColorsToolStripMenuItem.Name = "ColorsToolStripMenuItem"
        Me.ColorsToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ColorsToolStripMenuItem.Text = "Colors"
        '
        'TelnetSpotColorToolStripMenuItem
        '
        Me.TelnetSpotColorToolStripMenuItem.Image = CType(resources.GetObject("TelnetSpotColorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TelnetSpotColorToolStripMenuItem.Name = "TelnetSpotColorToolStripMenuItem"
        Me.TelnetSpotColorToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.TelnetSpotColorToolStripMenuItem.Text = "Telnet Spot Color"
        '
        'WSJTXSpotColorToolStripMenuItem
        '
        Me.WSJTXSpotColorToolStripMenuItem.Image = CType(resources.GetObject("WSJTXSpotColorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WSJTXSpotColorToolStripMenuItem.Name = "WSJTXSpotColorToolStripMenuItem"
        Me.WSJTXSpotColorToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.WSJTXSpotColorToolStripMenuItem.Text = "WSJT-X Spot Color"
        '
        'DupeColorToolStripMenuItem
        '
        Me.DupeColorToolStripMenuItem.Image = CType(resources.GetObject("DupeColorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DupeColorToolStripMenuItem.Name = "DupeColorToolStripMenuItem"
        Me.DupeColorToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DupeColorToolStripMenuItem.Text = "Dupe Color"
        '
        'GMapControl1
        '
        Me.GMapControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GMapControl1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GMapControl1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GMapControl1.Bearing = 0!
        Me.GMapControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GMapControl1.CanDragMap = True
        Me.GMapControl1.EmptyTileColor = System.Drawing.Color.Navy
        Me.GMapControl1.ForeColor = System.Drawing.Color.Black
        Me.GMapControl1.GrayScaleMode = False
        Me.GMapControl1.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShow
        Me.GMapControl1.LevelsKeepInMemory = 5
        Me.GMapControl1.Location = New System.Drawing.Point(174, 157)
        Me.GMapControl1.MarkersEnabled = True
        Me.GMapControl1.MaxZoom = 50
        Me.GMapControl1.MinZoom = 1
        Me.GMapControl1.MouseWheelZoomEnabled = True
        Me.GMapControl1.MouseWheelZoomType = GMap.NET.MouseWheelZoomType.MousePositionWithoutCenter
        Me.GMapControl1.Name = "GMapControl1"
        Me.GMapControl1.NegativeMode = False
        Me.GMapControl1.PolygonsEnabled = False
        Me.GMapControl1.RetryLoadTile = 0
        Me.GMapControl1.RoutesEnabled = True
        Me.GMapControl1.ScaleMode = GMap.NET.WindowsForms.ScaleModes.Integer
        Me.GMapControl1.SelectedAreaFillColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.GMapControl1.ShowTileGridLines = False
        Me.GMapControl1.Size = New System.Drawing.Size(445, 37)
        Me.GMapControl1.TabIndex = 13
        Me.GMapControl1.Zoom = 2.0R
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(0, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(824, 401)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'ClearTimer
        '
        Me.ClearTimer.Interval = 420000
        '
        'MapLogJALNEREL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 425)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GMapControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MapLogJALNEREL"
        Me.Text = "MapLogJALNEREL"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents GMapControl1 As GMap.NET.WindowsForms.GMapControl
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowSunToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowMeridianToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowEquatorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowHomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpotTypeToShowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WSJTXToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TelnetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColorsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TelnetSpotColorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WSJTXSpotColorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowGrayLineToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents ClearMapToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpotTimeoutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DupeColorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearTimer As Timer
End Class
