<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilterOn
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmdShow = New System.Windows.Forms.Button
        Me.lst2 = New System.Windows.Forms.ListBox
        Me.cmbFN = New System.Windows.Forms.ComboBox
        Me.lblFO = New System.Windows.Forms.Label
        Me.DataGrid3 = New System.Windows.Forms.DataGridView
        Me.lblAllot = New System.Windows.Forms.Label
        Me.cmdValid = New System.Windows.Forms.Button
        Me.cmdAllot = New System.Windows.Forms.Button
        Me.txtID = New System.Windows.Forms.TextBox
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.cmbPPL = New System.Windows.Forms.ComboBox
        Me.lblPPL = New System.Windows.Forms.Label
        Me.txtBL = New System.Windows.Forms.TextBox
        Me.txtSub = New System.Windows.Forms.TextBox
        Me.txtPh = New System.Windows.Forms.TextBox
        Me.txtPPL = New System.Windows.Forms.TextBox
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.cmdSubmit = New System.Windows.Forms.Button
        Me.DataGrid2 = New System.Windows.Forms.DataGridView
        Me.lblLoad = New System.Windows.Forms.Label
        Me.txtLoad = New System.Windows.Forms.TextBox
        Me.cmdSyllabus = New System.Windows.Forms.Button
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdShow
        '
        Me.cmdShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.ForeColor = System.Drawing.Color.Maroon
        Me.cmdShow.Location = New System.Drawing.Point(253, 59)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(82, 22)
        Me.cmdShow.TabIndex = 33
        Me.cmdShow.Text = "Show"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'lst2
        '
        Me.lst2.FormattingEnabled = True
        Me.lst2.Location = New System.Drawing.Point(341, 12)
        Me.lst2.MultiColumn = True
        Me.lst2.Name = "lst2"
        Me.lst2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lst2.Size = New System.Drawing.Size(684, 69)
        Me.lst2.TabIndex = 32
        '
        'cmbFN
        '
        Me.cmbFN.FormattingEnabled = True
        Me.cmbFN.Items.AddRange(New Object() {"Lot", "Class", "PROGRAMTYPE", "PaperType", "TESTNo", "Subject", "Author", "DatofAllot", "DueDOS", "ActDOS", "Validator", "DatOfAllotV", "DueDOSV", "ActDOSV", "CentCode", "DOInsert", "ID", "ScheduleDatOfExam", "DescripAuthor", "DescripValidator"})
        Me.cmbFN.Location = New System.Drawing.Point(78, 12)
        Me.cmbFN.Name = "cmbFN"
        Me.cmbFN.Size = New System.Drawing.Size(257, 21)
        Me.cmbFN.TabIndex = 31
        '
        'lblFO
        '
        Me.lblFO.AutoSize = True
        Me.lblFO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFO.ForeColor = System.Drawing.Color.White
        Me.lblFO.Location = New System.Drawing.Point(14, 14)
        Me.lblFO.Name = "lblFO"
        Me.lblFO.Size = New System.Drawing.Size(58, 14)
        Me.lblFO.TabIndex = 34
        Me.lblFO.Text = "Filter On"
        '
        'DataGrid3
        '
        Me.DataGrid3.AllowUserToAddRows = False
        Me.DataGrid3.AllowUserToDeleteRows = False
        Me.DataGrid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid3.Location = New System.Drawing.Point(4, 87)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.Size = New System.Drawing.Size(1021, 356)
        Me.DataGrid3.TabIndex = 35
        '
        'lblAllot
        '
        Me.lblAllot.AutoSize = True
        Me.lblAllot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllot.ForeColor = System.Drawing.Color.White
        Me.lblAllot.Location = New System.Drawing.Point(95, 23)
        Me.lblAllot.Name = "lblAllot"
        Me.lblAllot.Size = New System.Drawing.Size(103, 14)
        Me.lblAllot.TabIndex = 38
        Me.lblAllot.Text = "Allotment Code"
        '
        'cmdValid
        '
        Me.cmdValid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdValid.ForeColor = System.Drawing.Color.Maroon
        Me.cmdValid.Location = New System.Drawing.Point(845, 18)
        Me.cmdValid.Name = "cmdValid"
        Me.cmdValid.Size = New System.Drawing.Size(167, 22)
        Me.cmdValid.TabIndex = 42
        Me.cmdValid.Text = "Paper Validation Proforma"
        Me.cmdValid.UseVisualStyleBackColor = True
        '
        'cmdAllot
        '
        Me.cmdAllot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAllot.ForeColor = System.Drawing.Color.Maroon
        Me.cmdAllot.Location = New System.Drawing.Point(672, 19)
        Me.cmdAllot.Name = "cmdAllot"
        Me.cmdAllot.Size = New System.Drawing.Size(167, 22)
        Me.cmdAllot.TabIndex = 41
        Me.cmdAllot.Text = "Paper Allotment Proforma"
        Me.cmdAllot.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(204, 19)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(82, 22)
        Me.txtID.TabIndex = 40
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Maroon
        Me.cmdUpdate.Location = New System.Drawing.Point(292, 19)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(63, 22)
        Me.cmdUpdate.TabIndex = 39
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.cmdSyllabus)
        Me.GB1.Controls.Add(Me.cmbPPL)
        Me.GB1.Controls.Add(Me.lblPPL)
        Me.GB1.Controls.Add(Me.txtBL)
        Me.GB1.Controls.Add(Me.cmdValid)
        Me.GB1.Controls.Add(Me.lblAllot)
        Me.GB1.Controls.Add(Me.cmdUpdate)
        Me.GB1.Controls.Add(Me.txtID)
        Me.GB1.Controls.Add(Me.cmdAllot)
        Me.GB1.Controls.Add(Me.txtSub)
        Me.GB1.Controls.Add(Me.txtPh)
        Me.GB1.Controls.Add(Me.txtPPL)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(4, 449)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(1021, 51)
        Me.GB1.TabIndex = 43
        Me.GB1.TabStop = False
        Me.GB1.Text = "Updates / Reports"
        '
        'cmbPPL
        '
        Me.cmbPPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPPL.FormattingEnabled = True
        Me.cmbPPL.Location = New System.Drawing.Point(457, 18)
        Me.cmbPPL.Name = "cmbPPL"
        Me.cmbPPL.Size = New System.Drawing.Size(116, 23)
        Me.cmbPPL.TabIndex = 48
        '
        'lblPPL
        '
        Me.lblPPL.AutoSize = True
        Me.lblPPL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPL.ForeColor = System.Drawing.Color.White
        Me.lblPPL.Location = New System.Drawing.Point(361, 23)
        Me.lblPPL.Name = "lblPPL"
        Me.lblPPL.Size = New System.Drawing.Size(90, 14)
        Me.lblPPL.TabIndex = 47
        Me.lblPPL.Text = "PhasePlanLot"
        '
        'txtBL
        '
        Me.txtBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBL.Location = New System.Drawing.Point(13, 19)
        Me.txtBL.Name = "txtBL"
        Me.txtBL.Size = New System.Drawing.Size(76, 21)
        Me.txtBL.TabIndex = 43
        Me.txtBL.Text = "BatLot"
        '
        'txtSub
        '
        Me.txtSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub.Location = New System.Drawing.Point(856, 19)
        Me.txtSub.Name = "txtSub"
        Me.txtSub.Size = New System.Drawing.Size(76, 21)
        Me.txtSub.TabIndex = 46
        Me.txtSub.Text = "Sub"
        '
        'txtPh
        '
        Me.txtPh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPh.Location = New System.Drawing.Point(774, 19)
        Me.txtPh.Name = "txtPh"
        Me.txtPh.Size = New System.Drawing.Size(76, 21)
        Me.txtPh.TabIndex = 45
        Me.txtPh.Text = "PT+TNo"
        '
        'txtPPL
        '
        Me.txtPPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPL.Location = New System.Drawing.Point(692, 19)
        Me.txtPPL.Name = "txtPPL"
        Me.txtPPL.Size = New System.Drawing.Size(76, 21)
        Me.txtPPL.TabIndex = 44
        Me.txtPPL.Text = "PPLot"
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.cmdSubmit)
        Me.GB2.Controls.Add(Me.DataGrid2)
        Me.GB2.Controls.Add(Me.lblLoad)
        Me.GB2.Controls.Add(Me.txtLoad)
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.ForeColor = System.Drawing.Color.Yellow
        Me.GB2.Location = New System.Drawing.Point(4, 506)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(1021, 193)
        Me.GB2.TabIndex = 45
        Me.GB2.TabStop = False
        Me.GB2.Text = "Load"
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(541, 21)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(88, 22)
        Me.cmdSubmit.TabIndex = 42
        Me.cmdSubmit.Text = "Show"
        Me.cmdSubmit.UseVisualStyleBackColor = True
        '
        'DataGrid2
        '
        Me.DataGrid2.AllowUserToAddRows = False
        Me.DataGrid2.AllowUserToDeleteRows = False
        Me.DataGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid2.Location = New System.Drawing.Point(6, 49)
        Me.DataGrid2.Name = "DataGrid2"
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.DataGrid2.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGrid2.Size = New System.Drawing.Size(1009, 138)
        Me.DataGrid2.TabIndex = 41
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad.ForeColor = System.Drawing.Color.White
        Me.lblLoad.Location = New System.Drawing.Point(270, 25)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.Size = New System.Drawing.Size(170, 14)
        Me.lblLoad.TabIndex = 38
        Me.lblLoad.Text = "Show me the load of (FID)"
        '
        'txtLoad
        '
        Me.txtLoad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoad.Location = New System.Drawing.Point(446, 21)
        Me.txtLoad.Name = "txtLoad"
        Me.txtLoad.Size = New System.Drawing.Size(89, 22)
        Me.txtLoad.TabIndex = 40
        '
        'cmdSyllabus
        '
        Me.cmdSyllabus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSyllabus.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSyllabus.Location = New System.Drawing.Point(579, 19)
        Me.cmdSyllabus.Name = "cmdSyllabus"
        Me.cmdSyllabus.Size = New System.Drawing.Size(87, 22)
        Me.cmdSyllabus.TabIndex = 49
        Me.cmdSyllabus.Text = "Syllabus"
        Me.cmdSyllabus.UseVisualStyleBackColor = True
        '
        'FilterOn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 711)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.DataGrid3)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.lst2)
        Me.Controls.Add(Me.cmbFN)
        Me.Controls.Add(Me.lblFO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FilterOn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FilterOn"
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents lst2 As System.Windows.Forms.ListBox
    Friend WithEvents cmbFN As System.Windows.Forms.ComboBox
    Friend WithEvents lblFO As System.Windows.Forms.Label
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents lblAllot As System.Windows.Forms.Label
    Friend WithEvents cmdValid As System.Windows.Forms.Button
    Friend WithEvents cmdAllot As System.Windows.Forms.Button
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents lblLoad As System.Windows.Forms.Label
    Friend WithEvents txtLoad As System.Windows.Forms.TextBox
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents txtSub As System.Windows.Forms.TextBox
    Friend WithEvents txtPh As System.Windows.Forms.TextBox
    Friend WithEvents txtPPL As System.Windows.Forms.TextBox
    Friend WithEvents txtBL As System.Windows.Forms.TextBox
    Friend WithEvents cmbPPL As System.Windows.Forms.ComboBox
    Friend WithEvents lblPPL As System.Windows.Forms.Label
    Friend WithEvents cmdSyllabus As System.Windows.Forms.Button
End Class
