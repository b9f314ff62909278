<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MeetingRegView
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblPercent = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblCnt = New System.Windows.Forms.Label
        Me.lblNo = New System.Windows.Forms.Label
        Me.lblSeatCnt = New System.Windows.Forms.Label
        Me.lblSeat = New System.Windows.Forms.Label
        Me.cmdAll = New System.Windows.Forms.Button
        Me.cmdExport = New System.Windows.Forms.Button
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.lblType = New System.Windows.Forms.Label
        Me.cmbMD = New System.Windows.Forms.ComboBox
        Me.lblMD = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.cmbMT = New System.Windows.Forms.ComboBox
        Me.lblMT = New System.Windows.Forms.Label
        Me.lblMeet = New System.Windows.Forms.Label
        Me.cmdConfirmed = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblPercent)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.lblCnt)
        Me.Panel1.Controls.Add(Me.lblNo)
        Me.Panel1.Controls.Add(Me.lblSeatCnt)
        Me.Panel1.Controls.Add(Me.lblSeat)
        Me.Panel1.Controls.Add(Me.cmdAll)
        Me.Panel1.Controls.Add(Me.cmdExport)
        Me.Panel1.Controls.Add(Me.cmbType)
        Me.Panel1.Controls.Add(Me.lblType)
        Me.Panel1.Controls.Add(Me.cmbMD)
        Me.Panel1.Controls.Add(Me.lblMD)
        Me.Panel1.Controls.Add(Me.DataGrid1)
        Me.Panel1.Controls.Add(Me.cmbMT)
        Me.Panel1.Controls.Add(Me.lblMT)
        Me.Panel1.Controls.Add(Me.lblMeet)
        Me.Panel1.Controls.Add(Me.cmdConfirmed)
        Me.Panel1.Location = New System.Drawing.Point(114, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(827, 521)
        Me.Panel1.TabIndex = 12
        '
        'lblPercent
        '
        Me.lblPercent.AutoSize = True
        Me.lblPercent.BackColor = System.Drawing.Color.Maroon
        Me.lblPercent.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercent.ForeColor = System.Drawing.Color.Cyan
        Me.lblPercent.Location = New System.Drawing.Point(537, 494)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(32, 16)
        Me.lblPercent.TabIndex = 26
        Me.lblPercent.Text = "Per"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.White
        Me.ProgressBar1.Location = New System.Drawing.Point(218, 488)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(322, 22)
        Me.ProgressBar1.TabIndex = 25
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = True
        Me.lblCnt.BackColor = System.Drawing.Color.Maroon
        Me.lblCnt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.Cyan
        Me.lblCnt.Location = New System.Drawing.Point(764, 486)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(33, 16)
        Me.lblCnt.TabIndex = 24
        Me.lblCnt.Text = "Cnt"
        '
        'lblNo
        '
        Me.lblNo.AutoSize = True
        Me.lblNo.BackColor = System.Drawing.Color.Maroon
        Me.lblNo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNo.ForeColor = System.Drawing.Color.Cyan
        Me.lblNo.Location = New System.Drawing.Point(546, 486)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(223, 16)
        Me.lblNo.TabIndex = 23
        Me.lblNo.Text = "Total Number of Registrations"
        '
        'lblSeatCnt
        '
        Me.lblSeatCnt.AutoSize = True
        Me.lblSeatCnt.BackColor = System.Drawing.Color.Maroon
        Me.lblSeatCnt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeatCnt.ForeColor = System.Drawing.Color.Cyan
        Me.lblSeatCnt.Location = New System.Drawing.Point(162, 486)
        Me.lblSeatCnt.Name = "lblSeatCnt"
        Me.lblSeatCnt.Size = New System.Drawing.Size(51, 16)
        Me.lblSeatCnt.TabIndex = 22
        Me.lblSeatCnt.Text = "Count"
        '
        'lblSeat
        '
        Me.lblSeat.AutoSize = True
        Me.lblSeat.BackColor = System.Drawing.Color.Maroon
        Me.lblSeat.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeat.ForeColor = System.Drawing.Color.Cyan
        Me.lblSeat.Location = New System.Drawing.Point(5, 486)
        Me.lblSeat.Name = "lblSeat"
        Me.lblSeat.Size = New System.Drawing.Size(161, 16)
        Me.lblSeat.TabIndex = 21
        Me.lblSeat.Text = "Total Seats Reserved"
        '
        'cmdAll
        '
        Me.cmdAll.BackColor = System.Drawing.Color.White
        Me.cmdAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAll.ForeColor = System.Drawing.Color.Maroon
        Me.cmdAll.Location = New System.Drawing.Point(508, 61)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.Size = New System.Drawing.Size(72, 24)
        Me.cmdAll.TabIndex = 20
        Me.cmdAll.Text = "&All"
        Me.cmdAll.UseVisualStyleBackColor = False
        '
        'cmdExport
        '
        Me.cmdExport.BackColor = System.Drawing.Color.White
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.ForeColor = System.Drawing.Color.Maroon
        Me.cmdExport.Location = New System.Drawing.Point(383, 61)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(119, 24)
        Me.cmdExport.TabIndex = 19
        Me.cmdExport.Text = "Confirmed &Export"
        Me.cmdExport.UseVisualStyleBackColor = False
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(586, 31)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(144, 21)
        Me.cmbType.TabIndex = 18
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Maroon
        Me.lblType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.Color.White
        Me.lblType.Location = New System.Drawing.Point(486, 34)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(94, 13)
        Me.lblType.TabIndex = 17
        Me.lblType.Text = "Meeting Type"
        '
        'cmbMD
        '
        Me.cmbMD.FormattingEnabled = True
        Me.cmbMD.Location = New System.Drawing.Point(206, 31)
        Me.cmbMD.Name = "cmbMD"
        Me.cmbMD.Size = New System.Drawing.Size(104, 21)
        Me.cmbMD.TabIndex = 0
        '
        'lblMD
        '
        Me.lblMD.AutoSize = True
        Me.lblMD.BackColor = System.Drawing.Color.Maroon
        Me.lblMD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMD.ForeColor = System.Drawing.Color.White
        Me.lblMD.Location = New System.Drawing.Point(108, 34)
        Me.lblMD.Name = "lblMD"
        Me.lblMD.Size = New System.Drawing.Size(92, 13)
        Me.lblMD.TabIndex = 16
        Me.lblMD.Text = "Meeting Date"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid1.Location = New System.Drawing.Point(3, 91)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(817, 392)
        Me.DataGrid1.TabIndex = 2
        '
        'cmbMT
        '
        Me.cmbMT.FormattingEnabled = True
        Me.cmbMT.Location = New System.Drawing.Point(416, 31)
        Me.cmbMT.Name = "cmbMT"
        Me.cmbMT.Size = New System.Drawing.Size(64, 21)
        Me.cmbMT.TabIndex = 1
        '
        'lblMT
        '
        Me.lblMT.AutoSize = True
        Me.lblMT.BackColor = System.Drawing.Color.Maroon
        Me.lblMT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMT.ForeColor = System.Drawing.Color.White
        Me.lblMT.Location = New System.Drawing.Point(316, 34)
        Me.lblMT.Name = "lblMT"
        Me.lblMT.Size = New System.Drawing.Size(94, 13)
        Me.lblMT.TabIndex = 13
        Me.lblMT.Text = "Meeting Time"
        '
        'lblMeet
        '
        Me.lblMeet.AutoSize = True
        Me.lblMeet.Font = New System.Drawing.Font("Bodoni MT Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeet.ForeColor = System.Drawing.Color.Yellow
        Me.lblMeet.Location = New System.Drawing.Point(301, 0)
        Me.lblMeet.Name = "lblMeet"
        Me.lblMeet.Size = New System.Drawing.Size(279, 19)
        Me.lblMeet.TabIndex = 0
        Me.lblMeet.Text = "Registered Members for Meeting"
        '
        'cmdConfirmed
        '
        Me.cmdConfirmed.BackColor = System.Drawing.Color.White
        Me.cmdConfirmed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirmed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdConfirmed.Location = New System.Drawing.Point(306, 60)
        Me.cmdConfirmed.Name = "cmdConfirmed"
        Me.cmdConfirmed.Size = New System.Drawing.Size(72, 25)
        Me.cmdConfirmed.TabIndex = 3
        Me.cmdConfirmed.Text = "&Confirmed"
        Me.cmdConfirmed.UseVisualStyleBackColor = False
        '
        'MeetingRegView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MeetingRegView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MeetingRegView"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbMD As System.Windows.Forms.ComboBox
    Friend WithEvents lblMD As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmbMT As System.Windows.Forms.ComboBox
    Friend WithEvents lblMT As System.Windows.Forms.Label
    Friend WithEvents lblMeet As System.Windows.Forms.Label
    Friend WithEvents cmdConfirmed As System.Windows.Forms.Button
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents cmdAll As System.Windows.Forms.Button
    Friend WithEvents lblCnt As System.Windows.Forms.Label
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents lblSeatCnt As System.Windows.Forms.Label
    Friend WithEvents lblSeat As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblPercent As System.Windows.Forms.Label

End Class
