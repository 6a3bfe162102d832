<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MacroEditor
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MacroEditor))
    Me.ListBox1 = New System.Windows.Forms.ListBox()
    Me.TextBoxMacroText = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TextBoxMacroID = New System.Windows.Forms.TextBox()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.Button2 = New System.Windows.Forms.Button()
    Me.Button3 = New System.Windows.Forms.Button()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Button4 = New System.Windows.Forms.Button()
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
    Me.SuspendLayout()
    '
    'ListBox1
    '
    Me.ListBox1.FormattingEnabled = True
    Me.ListBox1.Items.AddRange(New Object() {"<MYCALL>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Your Call Sign" & Global.Microsoft.VisualBasic.ChrW(9), "<MYNAME>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Your Name", "<MYQTH>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Your Location", "<MYGRID>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Your Grid Square" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9), "<MYCOUNTY>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Your County", "<MYTENTEN>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Your Ten Ten Number", "<MYVP>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Your VP Number", "<MYEPC>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Send the EPC number", "<MY070>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Send the 070 number", "<MYEMAIL>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Send Email Addreess", "<MYWEB>" & Global.Microsoft.VisualBasic.ChrW(9) & "-Send Web Address", "----------------------------------------------", "<CALL>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Call Sign of other station", "<NAME>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Name of the other station", "<RST>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- RST To send to station", "<MYRST>" & Global.Microsoft.VisualBasic.ChrW(9) & "- RST received", "<NOTES>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Any notes you want to send", "<TX>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Switch to transmit", "<RX>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Switch to receive", "<RXCLEAR>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Switch to receive and clear the TX buffer", "<CWID>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Send a CW ID", "<EOL>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Insert and return/line feed", "<FILE>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Send a file", "<DATE>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Send todays local date", "<TIME>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Send local time", "<DATETIME>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Send the local date and time", "<DATETIME_UTC>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Send date and time in UTC" & Global.Microsoft.VisualBasic.ChrW(9), "----------------------------------------------------", "<CTX>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Send the contact number", "<OPCALL>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Send Guest Operator Call Sign", "<OPNAME>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Send Guest Operator Name", "<OPQTH>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Send Guest Operator QTH", "<OPTENTEN>" & Global.Microsoft.VisualBasic.ChrW(9) & "- Send Guest Operator 10-10 NUmber", "<OPVP>" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "- Send Guest Operator VP Number"})
    Me.ListBox1.Location = New System.Drawing.Point(331, 29)
    Me.ListBox1.Name = "ListBox1"
    Me.ListBox1.Size = New System.Drawing.Size(287, 225)
    Me.ListBox1.TabIndex = 0
    '
    'TextBoxMacroText
    '
    Me.TextBoxMacroText.Location = New System.Drawing.Point(27, 29)
    Me.TextBoxMacroText.Multiline = True
    Me.TextBoxMacroText.Name = "TextBoxMacroText"
    Me.TextBoxMacroText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBoxMacroText.Size = New System.Drawing.Size(247, 225)
    Me.TextBoxMacroText.TabIndex = 1
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(30, 10)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(54, 13)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "Key Label"
    '
    'TextBoxMacroID
    '
    Me.TextBoxMacroID.Location = New System.Drawing.Point(90, 7)
    Me.TextBoxMacroID.Name = "TextBoxMacroID"
    Me.TextBoxMacroID.Size = New System.Drawing.Size(72, 20)
    Me.TextBoxMacroID.TabIndex = 3
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(280, 106)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(45, 23)
    Me.Button1.TabIndex = 4
    Me.Button1.Text = "<<<"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'Button2
    '
    Me.Button2.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Button2.Location = New System.Drawing.Point(462, 260)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(75, 23)
    Me.Button2.TabIndex = 5
    Me.Button2.Text = "OK"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'Button3
    '
    Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Button3.Location = New System.Drawing.Point(543, 260)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(75, 23)
    Me.Button3.TabIndex = 6
    Me.Button3.Text = "Cancel"
    Me.Button3.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(328, 9)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(64, 13)
    Me.Label2.TabIndex = 7
    Me.Label2.Text = "Macro Tags"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(213, 10)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(61, 13)
    Me.Label3.TabIndex = 8
    Me.Label3.Text = "Macro Text"
    '
    'Button4
    '
    Me.Button4.Location = New System.Drawing.Point(280, 151)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(45, 23)
    Me.Button4.TabIndex = 9
    Me.Button4.Text = "Clear"
    Me.Button4.UseVisualStyleBackColor = True
    '
    'ProgressBar1
    '
    Me.ProgressBar1.Location = New System.Drawing.Point(280, 192)
    Me.ProgressBar1.Name = "ProgressBar1"
    Me.ProgressBar1.Size = New System.Drawing.Size(20, 85)
    Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
    Me.ProgressBar1.TabIndex = 10
    '
    'MacroEditor
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
    Me.ClientSize = New System.Drawing.Size(630, 289)
    Me.Controls.Add(Me.ProgressBar1)
    Me.Controls.Add(Me.Button4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Button3)
    Me.Controls.Add(Me.Button2)
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.TextBoxMacroID)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.TextBoxMacroText)
    Me.Controls.Add(Me.ListBox1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "MacroEditor"
    Me.Text = "MacroEditor"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
  Friend WithEvents TextBoxMacroText As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents TextBoxMacroID As System.Windows.Forms.TextBox
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents Button2 As System.Windows.Forms.Button
  Friend WithEvents Button3 As System.Windows.Forms.Button
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Button4 As System.Windows.Forms.Button
  Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
