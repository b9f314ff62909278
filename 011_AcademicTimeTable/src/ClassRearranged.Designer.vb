<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClassRearranged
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
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblSelCID = New System.Windows.Forms.Label
        Me.txtCID = New System.Windows.Forms.TextBox
        Me.cmdConfirm = New System.Windows.Forms.Button
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbBC = New System.Windows.Forms.ComboBox
        Me.lblBC = New System.Windows.Forms.Label
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.lblRea = New System.Windows.Forms.Label
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.lblDat = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtPh = New System.Windows.Forms.TextBox
        Me.lblPh = New System.Windows.Forms.Label
        Me.chkCancel = New System.Windows.Forms.CheckBox
        Me.lblIC = New System.Windows.Forms.Label
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.lblReason = New System.Windows.Forms.Label
        Me.cmbRA = New System.Windows.Forms.ComboBox
        Me.lblRA = New System.Windows.Forms.Label
        Me.cmbVenue = New System.Windows.Forms.ComboBox
        Me.lblVenue = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.lblDesc = New System.Windows.Forms.Label
        Me.txtFID = New System.Windows.Forms.TextBox
        Me.lblFID = New System.Windows.Forms.Label
        Me.txtTE = New System.Windows.Forms.TextBox
        Me.lblTE = New System.Windows.Forms.Label
        Me.txtTS = New System.Windows.Forms.TextBox
        Me.lblTS = New System.Windows.Forms.Label
        Me.txtDat = New System.Windows.Forms.TextBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtBC = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.DataGrid2 = New System.Windows.Forms.DataGridView
        Me.lblAlready = New System.Windows.Forms.Label
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(522, 239)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(494, 19)
        Me.ProgressBar1.TabIndex = 25
        '
        'lblSelCID
        '
        Me.lblSelCID.AutoSize = True
        Me.lblSelCID.BackColor = System.Drawing.Color.Maroon
        Me.lblSelCID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelCID.ForeColor = System.Drawing.Color.White
        Me.lblSelCID.Location = New System.Drawing.Point(77, 242)
        Me.lblSelCID.Name = "lblSelCID"
        Me.lblSelCID.Size = New System.Drawing.Size(131, 13)
        Me.lblSelCID.TabIndex = 24
        Me.lblSelCID.Text = "Selected ClassID is"
        '
        'txtCID
        '
        Me.txtCID.Location = New System.Drawing.Point(214, 239)
        Me.txtCID.Name = "txtCID"
        Me.txtCID.Size = New System.Drawing.Size(85, 20)
        Me.txtCID.TabIndex = 23
        '
        'cmdConfirm
        '
        Me.cmdConfirm.BackColor = System.Drawing.Color.White
        Me.cmdConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirm.ForeColor = System.Drawing.Color.Maroon
        Me.cmdConfirm.Location = New System.Drawing.Point(449, 236)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.Size = New System.Drawing.Size(67, 22)
        Me.cmdConfirm.TabIndex = 22
        Me.cmdConfirm.Text = "&Confirm"
        Me.cmdConfirm.UseVisualStyleBackColor = False
        '
        'DataGrid1
        '
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid1.Location = New System.Drawing.Point(12, 75)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(1004, 156)
        Me.DataGrid1.TabIndex = 21
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.cmbBC)
        Me.Panel1.Controls.Add(Me.lblBC)
        Me.Panel1.Controls.Add(Me.cmbCC)
        Me.Panel1.Controls.Add(Me.lblCC)
        Me.Panel1.Controls.Add(Me.lblRea)
        Me.Panel1.Controls.Add(Me.cmdProceed)
        Me.Panel1.Controls.Add(Me.Calendar1)
        Me.Panel1.Controls.Add(Me.lblDat)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1004, 57)
        Me.Panel1.TabIndex = 20
        '
        'cmbBC
        '
        Me.cmbBC.FormattingEnabled = True
        Me.cmbBC.Location = New System.Drawing.Point(382, 28)
        Me.cmbBC.Name = "cmbBC"
        Me.cmbBC.Size = New System.Drawing.Size(113, 21)
        Me.cmbBC.TabIndex = 14
        '
        'lblBC
        '
        Me.lblBC.AutoSize = True
        Me.lblBC.BackColor = System.Drawing.Color.Maroon
        Me.lblBC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBC.ForeColor = System.Drawing.Color.White
        Me.lblBC.Location = New System.Drawing.Point(288, 31)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.Size = New System.Drawing.Size(79, 13)
        Me.lblBC.TabIndex = 15
        Me.lblBC.Text = "Batch Code"
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(200, 28)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(73, 21)
        Me.cmbCC.TabIndex = 0
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(99, 31)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 13
        Me.lblCC.Text = "Centre Code"
        '
        'lblRea
        '
        Me.lblRea.AutoSize = True
        Me.lblRea.Font = New System.Drawing.Font("Bodoni MT Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRea.ForeColor = System.Drawing.Color.Yellow
        Me.lblRea.Location = New System.Drawing.Point(410, 0)
        Me.lblRea.Name = "lblRea"
        Me.lblRea.Size = New System.Drawing.Size(186, 19)
        Me.lblRea.TabIndex = 0
        Me.lblRea.Text = "Class Rearrangement"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(793, 28)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(67, 22)
        Me.cmdProceed.TabIndex = 3
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'Calendar1
        '
        Me.Calendar1.Location = New System.Drawing.Point(622, 27)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(152, 20)
        Me.Calendar1.TabIndex = 2
        '
        'lblDat
        '
        Me.lblDat.AutoSize = True
        Me.lblDat.BackColor = System.Drawing.Color.Maroon
        Me.lblDat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDat.ForeColor = System.Drawing.Color.White
        Me.lblDat.Location = New System.Drawing.Point(501, 31)
        Me.lblDat.Name = "lblDat"
        Me.lblDat.Size = New System.Drawing.Size(115, 13)
        Me.lblDat.TabIndex = 9
        Me.lblDat.Text = "Attendance Date"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.txtPh)
        Me.Panel2.Controls.Add(Me.lblPh)
        Me.Panel2.Controls.Add(Me.chkCancel)
        Me.Panel2.Controls.Add(Me.lblIC)
        Me.Panel2.Controls.Add(Me.txtReason)
        Me.Panel2.Controls.Add(Me.lblReason)
        Me.Panel2.Controls.Add(Me.cmbRA)
        Me.Panel2.Controls.Add(Me.lblRA)
        Me.Panel2.Controls.Add(Me.cmbVenue)
        Me.Panel2.Controls.Add(Me.lblVenue)
        Me.Panel2.Controls.Add(Me.txtDesc)
        Me.Panel2.Controls.Add(Me.lblDesc)
        Me.Panel2.Controls.Add(Me.txtFID)
        Me.Panel2.Controls.Add(Me.lblFID)
        Me.Panel2.Controls.Add(Me.txtTE)
        Me.Panel2.Controls.Add(Me.lblTE)
        Me.Panel2.Controls.Add(Me.txtTS)
        Me.Panel2.Controls.Add(Me.lblTS)
        Me.Panel2.Controls.Add(Me.txtDat)
        Me.Panel2.Controls.Add(Me.lblDate)
        Me.Panel2.Controls.Add(Me.txtBC)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Location = New System.Drawing.Point(12, 282)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1004, 122)
        Me.Panel2.TabIndex = 26
        '
        'txtPh
        '
        Me.txtPh.Location = New System.Drawing.Point(913, 59)
        Me.txtPh.Name = "txtPh"
        Me.txtPh.Size = New System.Drawing.Size(84, 20)
        Me.txtPh.TabIndex = 45
        '
        'lblPh
        '
        Me.lblPh.AutoSize = True
        Me.lblPh.BackColor = System.Drawing.Color.Maroon
        Me.lblPh.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPh.ForeColor = System.Drawing.Color.White
        Me.lblPh.Location = New System.Drawing.Point(928, 38)
        Me.lblPh.Name = "lblPh"
        Me.lblPh.Size = New System.Drawing.Size(46, 13)
        Me.lblPh.TabIndex = 44
        Me.lblPh.Text = "Phase"
        '
        'chkCancel
        '
        Me.chkCancel.AutoSize = True
        Me.chkCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCancel.ForeColor = System.Drawing.Color.Lime
        Me.chkCancel.Location = New System.Drawing.Point(825, 62)
        Me.chkCancel.Name = "chkCancel"
        Me.chkCancel.Size = New System.Drawing.Size(65, 17)
        Me.chkCancel.TabIndex = 43
        Me.chkCancel.Text = "Cancel"
        Me.chkCancel.UseVisualStyleBackColor = True
        '
        'lblIC
        '
        Me.lblIC.AutoSize = True
        Me.lblIC.BackColor = System.Drawing.Color.Maroon
        Me.lblIC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIC.ForeColor = System.Drawing.Color.White
        Me.lblIC.Location = New System.Drawing.Point(822, 38)
        Me.lblIC.Name = "lblIC"
        Me.lblIC.Size = New System.Drawing.Size(87, 13)
        Me.lblIC.TabIndex = 42
        Me.lblIC.Text = "If-Cancelled"
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(698, 61)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(121, 20)
        Me.txtReason.TabIndex = 41
        '
        'lblReason
        '
        Me.lblReason.AutoSize = True
        Me.lblReason.BackColor = System.Drawing.Color.Maroon
        Me.lblReason.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReason.ForeColor = System.Drawing.Color.White
        Me.lblReason.Location = New System.Drawing.Point(720, 38)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(54, 13)
        Me.lblReason.TabIndex = 40
        Me.lblReason.Text = "Reason"
        '
        'cmbRA
        '
        Me.cmbRA.FormattingEnabled = True
        Me.cmbRA.Location = New System.Drawing.Point(606, 61)
        Me.cmbRA.Name = "cmbRA"
        Me.cmbRA.Size = New System.Drawing.Size(86, 21)
        Me.cmbRA.TabIndex = 39
        '
        'lblRA
        '
        Me.lblRA.AutoSize = True
        Me.lblRA.BackColor = System.Drawing.Color.Maroon
        Me.lblRA.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRA.ForeColor = System.Drawing.Color.White
        Me.lblRA.Location = New System.Drawing.Point(602, 38)
        Me.lblRA.Name = "lblRA"
        Me.lblRA.Size = New System.Drawing.Size(99, 13)
        Me.lblRA.TabIndex = 38
        Me.lblRA.Text = "RearrangedTo"
        '
        'cmbVenue
        '
        Me.cmbVenue.FormattingEnabled = True
        Me.cmbVenue.Location = New System.Drawing.Point(528, 60)
        Me.cmbVenue.Name = "cmbVenue"
        Me.cmbVenue.Size = New System.Drawing.Size(73, 21)
        Me.cmbVenue.TabIndex = 37
        '
        'lblVenue
        '
        Me.lblVenue.AutoSize = True
        Me.lblVenue.BackColor = System.Drawing.Color.Maroon
        Me.lblVenue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVenue.ForeColor = System.Drawing.Color.White
        Me.lblVenue.Location = New System.Drawing.Point(540, 38)
        Me.lblVenue.Name = "lblVenue"
        Me.lblVenue.Size = New System.Drawing.Size(47, 13)
        Me.lblVenue.TabIndex = 36
        Me.lblVenue.Text = "Venue"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(355, 61)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(167, 20)
        Me.txtDesc.TabIndex = 35
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.BackColor = System.Drawing.Color.Maroon
        Me.lblDesc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.White
        Me.lblDesc.Location = New System.Drawing.Point(394, 38)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(81, 13)
        Me.lblDesc.TabIndex = 34
        Me.lblDesc.Text = "Description"
        '
        'txtFID
        '
        Me.txtFID.Enabled = False
        Me.txtFID.Location = New System.Drawing.Point(302, 61)
        Me.txtFID.Name = "txtFID"
        Me.txtFID.Size = New System.Drawing.Size(49, 20)
        Me.txtFID.TabIndex = 33
        '
        'lblFID
        '
        Me.lblFID.AutoSize = True
        Me.lblFID.BackColor = System.Drawing.Color.Maroon
        Me.lblFID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFID.ForeColor = System.Drawing.Color.White
        Me.lblFID.Location = New System.Drawing.Point(310, 38)
        Me.lblFID.Name = "lblFID"
        Me.lblFID.Size = New System.Drawing.Size(30, 13)
        Me.lblFID.TabIndex = 32
        Me.lblFID.Text = "FID"
        '
        'txtTE
        '
        Me.txtTE.Enabled = False
        Me.txtTE.Location = New System.Drawing.Point(234, 61)
        Me.txtTE.Name = "txtTE"
        Me.txtTE.Size = New System.Drawing.Size(64, 20)
        Me.txtTE.TabIndex = 31
        '
        'lblTE
        '
        Me.lblTE.AutoSize = True
        Me.lblTE.BackColor = System.Drawing.Color.Maroon
        Me.lblTE.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTE.ForeColor = System.Drawing.Color.White
        Me.lblTE.Location = New System.Drawing.Point(235, 38)
        Me.lblTE.Name = "lblTE"
        Me.lblTE.Size = New System.Drawing.Size(63, 13)
        Me.lblTE.TabIndex = 30
        Me.lblTE.Text = "TimeEnd"
        '
        'txtTS
        '
        Me.txtTS.Enabled = False
        Me.txtTS.Location = New System.Drawing.Point(158, 61)
        Me.txtTS.Name = "txtTS"
        Me.txtTS.Size = New System.Drawing.Size(72, 20)
        Me.txtTS.TabIndex = 29
        '
        'lblTS
        '
        Me.lblTS.AutoSize = True
        Me.lblTS.BackColor = System.Drawing.Color.Maroon
        Me.lblTS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTS.ForeColor = System.Drawing.Color.White
        Me.lblTS.Location = New System.Drawing.Point(160, 38)
        Me.lblTS.Name = "lblTS"
        Me.lblTS.Size = New System.Drawing.Size(71, 13)
        Me.lblTS.TabIndex = 28
        Me.lblTS.Text = "TimeStart"
        '
        'txtDat
        '
        Me.txtDat.Enabled = False
        Me.txtDat.Location = New System.Drawing.Point(82, 61)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.Size = New System.Drawing.Size(72, 20)
        Me.txtDat.TabIndex = 27
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Maroon
        Me.lblDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.White
        Me.lblDate.Location = New System.Drawing.Point(99, 38)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(37, 13)
        Me.lblDate.TabIndex = 26
        Me.lblDate.Text = "Date"
        '
        'txtBC
        '
        Me.txtBC.Enabled = False
        Me.txtBC.Location = New System.Drawing.Point(6, 61)
        Me.txtBC.Name = "txtBC"
        Me.txtBC.Size = New System.Drawing.Size(72, 20)
        Me.txtBC.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Maroon
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "BatchCode"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Bodoni MT Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(410, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 19)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Class RearrangedTo"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSave.Location = New System.Drawing.Point(435, 92)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(67, 22)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'DataGrid2
        '
        Me.DataGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid2.Location = New System.Drawing.Point(12, 438)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.Size = New System.Drawing.Size(1004, 221)
        Me.DataGrid2.TabIndex = 27
        '
        'lblAlready
        '
        Me.lblAlready.AutoSize = True
        Me.lblAlready.Font = New System.Drawing.Font("Bodoni MT Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlready.ForeColor = System.Drawing.Color.Yellow
        Me.lblAlready.Location = New System.Drawing.Point(244, 416)
        Me.lblAlready.Name = "lblAlready"
        Me.lblAlready.Size = New System.Drawing.Size(517, 19)
        Me.lblAlready.TabIndex = 28
        Me.lblAlready.Text = "Classes Already Rearranged For The Above Input Parameters"
        '
        'ClassRearranged
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 671)
        Me.Controls.Add(Me.lblAlready)
        Me.Controls.Add(Me.DataGrid2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblSelCID)
        Me.Controls.Add(Me.txtCID)
        Me.Controls.Add(Me.cmdConfirm)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClassRearranged"
        Me.Text = "ClassRearranged"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblSelCID As System.Windows.Forms.Label
    Friend WithEvents txtCID As System.Windows.Forms.TextBox
    Friend WithEvents cmdConfirm As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbBC As System.Windows.Forms.ComboBox
    Friend WithEvents lblBC As System.Windows.Forms.Label
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents lblRea As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDat As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents txtDat As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtBC As System.Windows.Forms.TextBox
    Friend WithEvents txtTE As System.Windows.Forms.TextBox
    Friend WithEvents lblTE As System.Windows.Forms.Label
    Friend WithEvents txtTS As System.Windows.Forms.TextBox
    Friend WithEvents lblTS As System.Windows.Forms.Label
    Friend WithEvents txtFID As System.Windows.Forms.TextBox
    Friend WithEvents lblFID As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents cmbVenue As System.Windows.Forms.ComboBox
    Friend WithEvents lblVenue As System.Windows.Forms.Label
    Friend WithEvents chkCancel As System.Windows.Forms.CheckBox
    Friend WithEvents lblIC As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents cmbRA As System.Windows.Forms.ComboBox
    Friend WithEvents lblRA As System.Windows.Forms.Label
    Friend WithEvents txtPh As System.Windows.Forms.TextBox
    Friend WithEvents lblPh As System.Windows.Forms.Label
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents lblAlready As System.Windows.Forms.Label
End Class
