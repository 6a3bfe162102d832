<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WSJTList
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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WSJTList))
        ListView1 = New ListView()
        MenuStrip1 = New MenuStrip()
        ClearList = New ToolStripMenuItem()
        MaxLinestoList = New ToolStripMenuItem()
        MaxLinestoList10 = New ToolStripMenuItem()
        MaxLinestoList20 = New ToolStripMenuItem()
        MaxLinestoList30 = New ToolStripMenuItem()
        ShowListDupes = New ToolStripMenuItem()
        ShowDupes1 = New ToolStripMenuItem()
        ShowDupes2 = New ToolStripMenuItem()
        FilterToolStripMenuItem = New ToolStripMenuItem()
        ToolTip1 = New ToolTip(components)
        MenuStrip1.SuspendLayout()
        SuspendLayout()
        ' 
        ' ListView1
        ' 
        ListView1.Dock = DockStyle.Fill
        ListView1.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        ListView1.FullRowSelect = True
        ListView1.GridLines = True
        ListView1.HeaderStyle = ColumnHeaderStyle.Nonclickable
        ListView1.HideSelection = False
        ListView1.Location = New Point(0, 24)
        ListView1.MultiSelect = False
        ListView1.Name = "ListView1"
        ListView1.ShowItemToolTips = True
        ListView1.Size = New Size(376, 415)
        ListView1.TabIndex = 0
        ListView1.UseCompatibleStateImageBehavior = False
        ListView1.View = View.Details
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.BackColor = SystemColors.ActiveCaption
        MenuStrip1.Items.AddRange(New ToolStripItem() {ClearList, MaxLinestoList, ShowListDupes, FilterToolStripMenuItem})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Size = New Size(376, 24)
        MenuStrip1.TabIndex = 1
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' ClearList
        ' 
        ClearList.ForeColor = SystemColors.HotTrack
        ClearList.Name = "ClearList"
        ClearList.Size = New Size(102, 20)
        ClearList.Text = "Cancella Campi"
        ' 
        ' MaxLinestoList
        ' 
        MaxLinestoList.DropDownItems.AddRange(New ToolStripItem() {MaxLinestoList10, MaxLinestoList20, MaxLinestoList30})
        MaxLinestoList.ForeColor = SystemColors.HotTrack
        MaxLinestoList.Name = "MaxLinestoList"
        MaxLinestoList.Size = New Size(103, 20)
        MaxLinestoList.Text = "Max N° di Linee"
        ' 
        ' MaxLinestoList10
        ' 
        MaxLinestoList10.Name = "MaxLinestoList10"
        MaxLinestoList10.Size = New Size(180, 22)
        MaxLinestoList10.Tag = "0"
        MaxLinestoList10.Text = "10"
        ' 
        ' MaxLinestoList20
        ' 
        MaxLinestoList20.Name = "MaxLinestoList20"
        MaxLinestoList20.Size = New Size(180, 22)
        MaxLinestoList20.Tag = "1"
        MaxLinestoList20.Text = "20"
        ' 
        ' MaxLinestoList30
        ' 
        MaxLinestoList30.Name = "MaxLinestoList30"
        MaxLinestoList30.Size = New Size(180, 22)
        MaxLinestoList30.Tag = "2"
        MaxLinestoList30.Text = "30"
        ' 
        ' ShowListDupes
        ' 
        ShowListDupes.DropDownItems.AddRange(New ToolStripItem() {ShowDupes1, ShowDupes2})
        ShowListDupes.ForeColor = SystemColors.HotTrack
        ShowListDupes.Name = "ShowListDupes"
        ShowListDupes.Size = New Size(106, 20)
        ShowListDupes.Text = "Mostra Duplicati"
        ' 
        ' ShowDupes1
        ' 
        ShowDupes1.Name = "ShowDupes1"
        ShowDupes1.Size = New Size(180, 22)
        ShowDupes1.Tag = "1"
        ShowDupes1.Text = "On"
        ' 
        ' ShowDupes2
        ' 
        ShowDupes2.Name = "ShowDupes2"
        ShowDupes2.Size = New Size(180, 22)
        ShowDupes2.Tag = "2"
        ShowDupes2.Text = "Off"
        ' 
        ' FilterToolStripMenuItem
        ' 
        FilterToolStripMenuItem.ForeColor = SystemColors.HotTrack
        FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        FilterToolStripMenuItem.Size = New Size(46, 20)
        FilterToolStripMenuItem.Text = "Filtro"
        ' 
        ' WSJTList
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(376, 439)
        Controls.Add(ListView1)
        Controls.Add(MenuStrip1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MainMenuStrip = MenuStrip1
        Name = "WSJTList"
        Text = "Decoder Wsjt by CALNELIO"
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents ListView1 As ListView
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ClearList As ToolStripMenuItem
    Friend WithEvents MaxLinestoList As ToolStripMenuItem
    Friend WithEvents MaxLinestoList10 As ToolStripMenuItem
    Friend WithEvents MaxLinestoList20 As ToolStripMenuItem
    Friend WithEvents MaxLinestoList30 As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ShowListDupes As ToolStripMenuItem
    Friend WithEvents ShowDupes1 As ToolStripMenuItem
    Friend WithEvents ShowDupes2 As ToolStripMenuItem
    Friend WithEvents FilterToolStripMenuItem As ToolStripMenuItem
End Class
