<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QRZStatusForm
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ActiveLogStatus As System.Windows.Forms.GroupBox
    Friend WithEvents OwnerCall As System.Windows.Forms.Label
    Friend WithEvents Callsign As System.Windows.Forms.Label
    Friend WithEvents DXCCCount As System.Windows.Forms.Label
    Friend WithEvents ConfirmedqsoCount As System.Windows.Forms.Label
    Friend WithEvents QsoCount As System.Windows.Forms.Label
    Friend WithEvents EndDate As System.Windows.Forms.Label
    Friend WithEvents StartDate As System.Windows.Forms.Label
    Friend WithEvents BookID As System.Windows.Forms.Label
    Friend WithEvents BookName As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ActiveLogStatus = New System.Windows.Forms.GroupBox()
        Me.OwnerCall = New System.Windows.Forms.Label()
        Me.Callsign = New System.Windows.Forms.Label()
        Me.DXCCCount = New System.Windows.Forms.Label()
        Me.ConfirmedqsoCount = New System.Windows.Forms.Label()
        Me.QsoCount = New System.Windows.Forms.Label()
        Me.EndDate = New System.Windows.Forms.Label()
        Me.StartDate = New System.Windows.Forms.Label()
        Me.BookID = New System.Windows.Forms.Label()
        Me.BookName = New System.Windows.Forms.Label()
        Me.ActiveLogStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'ActiveLogStatus
        '
        Me.ActiveLogStatus.BackColor = System.Drawing.Color.Ivory
        Me.ActiveLogStatus.Controls.Add(Me.OwnerCall)
        Me.ActiveLogStatus.Controls.Add(Me.Callsign)
        Me.ActiveLogStatus.Controls.Add(Me.DXCCCount)
        Me.ActiveLogStatus.Controls.Add(Me.ConfirmedqsoCount)
        Me.ActiveLogStatus.Controls.Add(Me.QsoCount)
        Me.ActiveLogStatus.Controls.Add(Me.EndDate)
        Me.ActiveLogStatus.Controls.Add(Me.StartDate)
        Me.ActiveLogStatus.Controls.Add(Me.BookID)
        Me.ActiveLogStatus.Controls.Add(Me.BookName)
        Me.ActiveLogStatus.Location = New System.Drawing.Point(2, 3)
        Me.ActiveLogStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.ActiveLogStatus.Name = "ActiveLogStatus"
        Me.ActiveLogStatus.Size = New System.Drawing.Size(596, 97)
        Me.ActiveLogStatus.TabIndex = 9
        Me.ActiveLogStatus.TabStop = False
        '
        'OwnerCall
        '
        Me.OwnerCall.AutoSize = True
        Me.OwnerCall.Location = New System.Drawing.Point(401, 55)
        Me.OwnerCall.Name = "OwnerCall"
        Me.OwnerCall.Size = New System.Drawing.Size(68, 13)
        Me.OwnerCall.TabIndex = 8
        Me.OwnerCall.Text = "Owner Call"
        '
        'Callsign
        '
        Me.Callsign.AutoSize = True
        Me.Callsign.Location = New System.Drawing.Point(401, 37)
        Me.Callsign.Name = "Callsign"
        Me.Callsign.Size = New System.Drawing.Size(51, 13)
        Me.Callsign.TabIndex = 7
        Me.Callsign.Text = "Callsign"
        '
        'DXCCCount
        '
        Me.DXCCCount.AutoSize = True
        Me.DXCCCount.Location = New System.Drawing.Point(204, 76)
        Me.DXCCCount.Name = "DXCCCount"
        Me.DXCCCount.Size = New System.Drawing.Size(73, 13)
        Me.DXCCCount.TabIndex = 6
        Me.DXCCCount.Text = "DXCCCount"
        '
        'ConfirmedqsoCount
        '
        Me.ConfirmedqsoCount.AutoSize = True
        Me.ConfirmedqsoCount.Location = New System.Drawing.Point(204, 55)
        Me.ConfirmedqsoCount.Name = "ConfirmedqsoCount"
        Me.ConfirmedqsoCount.Size = New System.Drawing.Size(126, 13)
        Me.ConfirmedqsoCount.TabIndex = 5
        Me.ConfirmedqsoCount.Text = "Confirmed Qso Count"
        '
        'QsoCount
        '
        Me.QsoCount.AutoSize = True
        Me.QsoCount.Location = New System.Drawing.Point(204, 37)
        Me.QsoCount.Name = "QsoCount"
        Me.QsoCount.Size = New System.Drawing.Size(66, 13)
        Me.QsoCount.TabIndex = 4
        Me.QsoCount.Text = "Qso Count"
        '
        'EndDate
        '
        Me.EndDate.AutoSize = True
        Me.EndDate.Location = New System.Drawing.Point(7, 76)
        Me.EndDate.Name = "EndDate"
        Me.EndDate.Size = New System.Drawing.Size(60, 13)
        Me.EndDate.TabIndex = 3
        Me.EndDate.Text = "End Date"
        '
        'StartDate
        '
        Me.StartDate.AutoSize = True
        Me.StartDate.Location = New System.Drawing.Point(7, 55)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(65, 13)
        Me.StartDate.TabIndex = 2
        Me.StartDate.Text = "Start Date"
        '
        'BookID
        '
        Me.BookID.AutoSize = True
        Me.BookID.Location = New System.Drawing.Point(7, 35)
        Me.BookID.Name = "BookID"
        Me.BookID.Size = New System.Drawing.Size(53, 13)
        Me.BookID.TabIndex = 1
        Me.BookID.Text = "Book ID"
        '
        'BookName
        '
        Me.BookName.Location = New System.Drawing.Point(85, 13)
        Me.BookName.Name = "BookName"
        Me.BookName.Size = New System.Drawing.Size(314, 16)
        Me.BookName.TabIndex = 0
        Me.BookName.Text = "Book Name"
        '
        'QRZStatusForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 101)
        Me.Controls.Add(Me.ActiveLogStatus)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QRZStatusForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "QRZ Logbook Status:"
        Me.TopMost = True
        Me.ActiveLogStatus.ResumeLayout(False)
        Me.ActiveLogStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
