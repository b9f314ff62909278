<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PhasePlanEntryForm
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
        Me.txtECC = New System.Windows.Forms.TextBox
        Me.lblECC = New System.Windows.Forms.Label
        Me.txtSCC = New System.Windows.Forms.TextBox
        Me.lblSCC = New System.Windows.Forms.Label
        Me.txtBCC = New System.Windows.Forms.TextBox
        Me.lblBCC = New System.Windows.Forms.Label
        Me.txtMCC = New System.Windows.Forms.TextBox
        Me.lblMCC = New System.Windows.Forms.Label
        Me.txtCCC = New System.Windows.Forms.TextBox
        Me.lblCCC = New System.Windows.Forms.Label
        Me.txtPCC = New System.Windows.Forms.TextBox
        Me.lblPCC = New System.Windows.Forms.Label
        Me.txtEHr = New System.Windows.Forms.TextBox
        Me.lblEHr = New System.Windows.Forms.Label
        Me.txtSHr = New System.Windows.Forms.TextBox
        Me.lblSHr = New System.Windows.Forms.Label
        Me.txtBHr = New System.Windows.Forms.TextBox
        Me.lblBHr = New System.Windows.Forms.Label
        Me.txtMHr = New System.Windows.Forms.TextBox
        Me.lblMHr = New System.Windows.Forms.Label
        Me.txtCHr = New System.Windows.Forms.TextBox
        Me.lblCHr = New System.Windows.Forms.Label
        Me.txtPHr = New System.Windows.Forms.TextBox
        Me.lblPhr = New System.Windows.Forms.Label
        Me.Date1 = New System.Windows.Forms.DateTimePicker
        Me.lblTCD = New System.Windows.Forms.Label
        Me.txtPN = New System.Windows.Forms.TextBox
        Me.lblPN = New System.Windows.Forms.Label
        Me.txtPPC = New System.Windows.Forms.TextBox
        Me.lblPPC = New System.Windows.Forms.Label
        Me.txtPh = New System.Windows.Forms.TextBox
        Me.lblPh = New System.Windows.Forms.Label
        Me.txtPC = New System.Windows.Forms.TextBox
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.lblPC = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtECC)
        Me.Panel1.Controls.Add(Me.lblECC)
        Me.Panel1.Controls.Add(Me.txtSCC)
        Me.Panel1.Controls.Add(Me.lblSCC)
        Me.Panel1.Controls.Add(Me.txtBCC)
        Me.Panel1.Controls.Add(Me.lblBCC)
        Me.Panel1.Controls.Add(Me.txtMCC)
        Me.Panel1.Controls.Add(Me.lblMCC)
        Me.Panel1.Controls.Add(Me.txtCCC)
        Me.Panel1.Controls.Add(Me.lblCCC)
        Me.Panel1.Controls.Add(Me.txtPCC)
        Me.Panel1.Controls.Add(Me.lblPCC)
        Me.Panel1.Controls.Add(Me.txtEHr)
        Me.Panel1.Controls.Add(Me.lblEHr)
        Me.Panel1.Controls.Add(Me.txtSHr)
        Me.Panel1.Controls.Add(Me.lblSHr)
        Me.Panel1.Controls.Add(Me.txtBHr)
        Me.Panel1.Controls.Add(Me.lblBHr)
        Me.Panel1.Controls.Add(Me.txtMHr)
        Me.Panel1.Controls.Add(Me.lblMHr)
        Me.Panel1.Controls.Add(Me.txtCHr)
        Me.Panel1.Controls.Add(Me.lblCHr)
        Me.Panel1.Controls.Add(Me.txtPHr)
        Me.Panel1.Controls.Add(Me.lblPhr)
        Me.Panel1.Controls.Add(Me.Date1)
        Me.Panel1.Controls.Add(Me.lblTCD)
        Me.Panel1.Controls.Add(Me.txtPN)
        Me.Panel1.Controls.Add(Me.lblPN)
        Me.Panel1.Controls.Add(Me.txtPPC)
        Me.Panel1.Controls.Add(Me.lblPPC)
        Me.Panel1.Controls.Add(Me.txtPh)
        Me.Panel1.Controls.Add(Me.lblPh)
        Me.Panel1.Controls.Add(Me.txtPC)
        Me.Panel1.Controls.Add(Me.cmbCC)
        Me.Panel1.Controls.Add(Me.lblCC)
        Me.Panel1.Controls.Add(Me.lblPC)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(592, 306)
        Me.Panel1.TabIndex = 13
        '
        'txtECC
        '
        Me.txtECC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtECC.Location = New System.Drawing.Point(456, 235)
        Me.txtECC.MaxLength = 100
        Me.txtECC.Name = "txtECC"
        Me.txtECC.Size = New System.Drawing.Size(128, 20)
        Me.txtECC.TabIndex = 17
        '
        'lblECC
        '
        Me.lblECC.AutoSize = True
        Me.lblECC.BackColor = System.Drawing.Color.Maroon
        Me.lblECC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblECC.ForeColor = System.Drawing.Color.White
        Me.lblECC.Location = New System.Drawing.Point(292, 238)
        Me.lblECC.Name = "lblECC"
        Me.lblECC.Size = New System.Drawing.Size(123, 13)
        Me.lblECC.TabIndex = 48
        Me.lblECC.Text = "Eng Concept Code"
        '
        'txtSCC
        '
        Me.txtSCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSCC.Location = New System.Drawing.Point(134, 235)
        Me.txtSCC.MaxLength = 100
        Me.txtSCC.Name = "txtSCC"
        Me.txtSCC.Size = New System.Drawing.Size(152, 20)
        Me.txtSCC.TabIndex = 16
        '
        'lblSCC
        '
        Me.lblSCC.AutoSize = True
        Me.lblSCC.BackColor = System.Drawing.Color.Maroon
        Me.lblSCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSCC.ForeColor = System.Drawing.Color.White
        Me.lblSCC.Location = New System.Drawing.Point(7, 238)
        Me.lblSCC.Name = "lblSCC"
        Me.lblSCC.Size = New System.Drawing.Size(130, 13)
        Me.lblSCC.TabIndex = 46
        Me.lblSCC.Text = "S.Sci Concept Code"
        '
        'txtBCC
        '
        Me.txtBCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBCC.Location = New System.Drawing.Point(456, 211)
        Me.txtBCC.MaxLength = 100
        Me.txtBCC.Name = "txtBCC"
        Me.txtBCC.Size = New System.Drawing.Size(128, 20)
        Me.txtBCC.TabIndex = 15
        '
        'lblBCC
        '
        Me.lblBCC.AutoSize = True
        Me.lblBCC.BackColor = System.Drawing.Color.Maroon
        Me.lblBCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBCC.ForeColor = System.Drawing.Color.White
        Me.lblBCC.Location = New System.Drawing.Point(292, 214)
        Me.lblBCC.Name = "lblBCC"
        Me.lblBCC.Size = New System.Drawing.Size(119, 13)
        Me.lblBCC.TabIndex = 44
        Me.lblBCC.Text = "Bio Concept Code"
        '
        'txtMCC
        '
        Me.txtMCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMCC.Location = New System.Drawing.Point(134, 211)
        Me.txtMCC.MaxLength = 100
        Me.txtMCC.Name = "txtMCC"
        Me.txtMCC.Size = New System.Drawing.Size(152, 20)
        Me.txtMCC.TabIndex = 14
        '
        'lblMCC
        '
        Me.lblMCC.AutoSize = True
        Me.lblMCC.BackColor = System.Drawing.Color.Maroon
        Me.lblMCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMCC.ForeColor = System.Drawing.Color.White
        Me.lblMCC.Location = New System.Drawing.Point(7, 214)
        Me.lblMCC.Name = "lblMCC"
        Me.lblMCC.Size = New System.Drawing.Size(122, 13)
        Me.lblMCC.TabIndex = 42
        Me.lblMCC.Text = "Mat Concept Code"
        '
        'txtCCC
        '
        Me.txtCCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCC.Location = New System.Drawing.Point(456, 185)
        Me.txtCCC.MaxLength = 100
        Me.txtCCC.Name = "txtCCC"
        Me.txtCCC.Size = New System.Drawing.Size(128, 20)
        Me.txtCCC.TabIndex = 13
        '
        'lblCCC
        '
        Me.lblCCC.AutoSize = True
        Me.lblCCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCC.ForeColor = System.Drawing.Color.White
        Me.lblCCC.Location = New System.Drawing.Point(292, 188)
        Me.lblCCC.Name = "lblCCC"
        Me.lblCCC.Size = New System.Drawing.Size(123, 13)
        Me.lblCCC.TabIndex = 40
        Me.lblCCC.Text = "Che Concept Code"
        '
        'txtPCC
        '
        Me.txtPCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPCC.Location = New System.Drawing.Point(134, 185)
        Me.txtPCC.MaxLength = 100
        Me.txtPCC.Name = "txtPCC"
        Me.txtPCC.Size = New System.Drawing.Size(152, 20)
        Me.txtPCC.TabIndex = 12
        '
        'lblPCC
        '
        Me.lblPCC.AutoSize = True
        Me.lblPCC.BackColor = System.Drawing.Color.Maroon
        Me.lblPCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPCC.ForeColor = System.Drawing.Color.White
        Me.lblPCC.Location = New System.Drawing.Point(7, 188)
        Me.lblPCC.Name = "lblPCC"
        Me.lblPCC.Size = New System.Drawing.Size(123, 13)
        Me.lblPCC.TabIndex = 38
        Me.lblPCC.Text = "Phy Concept Code"
        '
        'txtEHr
        '
        Me.txtEHr.Location = New System.Drawing.Point(456, 159)
        Me.txtEHr.MaxLength = 3
        Me.txtEHr.Name = "txtEHr"
        Me.txtEHr.Size = New System.Drawing.Size(128, 20)
        Me.txtEHr.TabIndex = 11
        '
        'lblEHr
        '
        Me.lblEHr.AutoSize = True
        Me.lblEHr.BackColor = System.Drawing.Color.Maroon
        Me.lblEHr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEHr.ForeColor = System.Drawing.Color.White
        Me.lblEHr.Location = New System.Drawing.Point(292, 162)
        Me.lblEHr.Name = "lblEHr"
        Me.lblEHr.Size = New System.Drawing.Size(80, 13)
        Me.lblEHr.TabIndex = 36
        Me.lblEHr.Text = "English Hrs"
        '
        'txtSHr
        '
        Me.txtSHr.Location = New System.Drawing.Point(134, 159)
        Me.txtSHr.MaxLength = 3
        Me.txtSHr.Name = "txtSHr"
        Me.txtSHr.Size = New System.Drawing.Size(152, 20)
        Me.txtSHr.TabIndex = 10
        '
        'lblSHr
        '
        Me.lblSHr.AutoSize = True
        Me.lblSHr.BackColor = System.Drawing.Color.Maroon
        Me.lblSHr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSHr.ForeColor = System.Drawing.Color.White
        Me.lblSHr.Location = New System.Drawing.Point(7, 162)
        Me.lblSHr.Name = "lblSHr"
        Me.lblSHr.Size = New System.Drawing.Size(95, 13)
        Me.lblSHr.TabIndex = 34
        Me.lblSHr.Text = "S.Science Hrs"
        '
        'txtBHr
        '
        Me.txtBHr.Location = New System.Drawing.Point(456, 135)
        Me.txtBHr.MaxLength = 3
        Me.txtBHr.Name = "txtBHr"
        Me.txtBHr.Size = New System.Drawing.Size(128, 20)
        Me.txtBHr.TabIndex = 9
        '
        'lblBHr
        '
        Me.lblBHr.AutoSize = True
        Me.lblBHr.BackColor = System.Drawing.Color.Maroon
        Me.lblBHr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBHr.ForeColor = System.Drawing.Color.White
        Me.lblBHr.Location = New System.Drawing.Point(292, 138)
        Me.lblBHr.Name = "lblBHr"
        Me.lblBHr.Size = New System.Drawing.Size(81, 13)
        Me.lblBHr.TabIndex = 32
        Me.lblBHr.Text = "Biology Hrs"
        '
        'txtMHr
        '
        Me.txtMHr.Location = New System.Drawing.Point(134, 135)
        Me.txtMHr.MaxLength = 3
        Me.txtMHr.Name = "txtMHr"
        Me.txtMHr.Size = New System.Drawing.Size(152, 20)
        Me.txtMHr.TabIndex = 8
        '
        'lblMHr
        '
        Me.lblMHr.AutoSize = True
        Me.lblMHr.BackColor = System.Drawing.Color.Maroon
        Me.lblMHr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMHr.ForeColor = System.Drawing.Color.White
        Me.lblMHr.Location = New System.Drawing.Point(7, 138)
        Me.lblMHr.Name = "lblMHr"
        Me.lblMHr.Size = New System.Drawing.Size(115, 13)
        Me.lblMHr.TabIndex = 30
        Me.lblMHr.Text = "Mathematics Hrs"
        '
        'txtCHr
        '
        Me.txtCHr.Location = New System.Drawing.Point(456, 109)
        Me.txtCHr.MaxLength = 3
        Me.txtCHr.Name = "txtCHr"
        Me.txtCHr.Size = New System.Drawing.Size(128, 20)
        Me.txtCHr.TabIndex = 7
        '
        'lblCHr
        '
        Me.lblCHr.AutoSize = True
        Me.lblCHr.BackColor = System.Drawing.Color.Maroon
        Me.lblCHr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCHr.ForeColor = System.Drawing.Color.White
        Me.lblCHr.Location = New System.Drawing.Point(292, 112)
        Me.lblCHr.Name = "lblCHr"
        Me.lblCHr.Size = New System.Drawing.Size(99, 13)
        Me.lblCHr.TabIndex = 28
        Me.lblCHr.Text = "Chemistry Hrs"
        '
        'txtPHr
        '
        Me.txtPHr.Location = New System.Drawing.Point(134, 109)
        Me.txtPHr.MaxLength = 3
        Me.txtPHr.Name = "txtPHr"
        Me.txtPHr.Size = New System.Drawing.Size(152, 20)
        Me.txtPHr.TabIndex = 6
        '
        'lblPhr
        '
        Me.lblPhr.AutoSize = True
        Me.lblPhr.BackColor = System.Drawing.Color.Maroon
        Me.lblPhr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhr.ForeColor = System.Drawing.Color.White
        Me.lblPhr.Location = New System.Drawing.Point(7, 112)
        Me.lblPhr.Name = "lblPhr"
        Me.lblPhr.Size = New System.Drawing.Size(82, 13)
        Me.lblPhr.TabIndex = 26
        Me.lblPhr.Text = "Physics Hrs"
        '
        'Date1
        '
        Me.Date1.Location = New System.Drawing.Point(456, 83)
        Me.Date1.Name = "Date1"
        Me.Date1.Size = New System.Drawing.Size(128, 20)
        Me.Date1.TabIndex = 5
        '
        'lblTCD
        '
        Me.lblTCD.AutoSize = True
        Me.lblTCD.BackColor = System.Drawing.Color.Maroon
        Me.lblTCD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCD.ForeColor = System.Drawing.Color.White
        Me.lblTCD.Location = New System.Drawing.Point(292, 87)
        Me.lblTCD.Name = "lblTCD"
        Me.lblTCD.Size = New System.Drawing.Size(161, 13)
        Me.lblTCD.TabIndex = 24
        Me.lblTCD.Text = "Target Completion Date"
        '
        'txtPN
        '
        Me.txtPN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPN.Location = New System.Drawing.Point(134, 84)
        Me.txtPN.Name = "txtPN"
        Me.txtPN.Size = New System.Drawing.Size(152, 20)
        Me.txtPN.TabIndex = 4
        '
        'lblPN
        '
        Me.lblPN.AutoSize = True
        Me.lblPN.BackColor = System.Drawing.Color.Maroon
        Me.lblPN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPN.ForeColor = System.Drawing.Color.White
        Me.lblPN.Location = New System.Drawing.Point(7, 87)
        Me.lblPN.Name = "lblPN"
        Me.lblPN.Size = New System.Drawing.Size(104, 13)
        Me.lblPN.TabIndex = 22
        Me.lblPN.Text = "Program Name"
        '
        'txtPPC
        '
        Me.txtPPC.BackColor = System.Drawing.Color.Red
        Me.txtPPC.Location = New System.Drawing.Point(456, 58)
        Me.txtPPC.Name = "txtPPC"
        Me.txtPPC.Size = New System.Drawing.Size(129, 20)
        Me.txtPPC.TabIndex = 3
        Me.txtPPC.Text = "Mandat"
        '
        'lblPPC
        '
        Me.lblPPC.AutoSize = True
        Me.lblPPC.BackColor = System.Drawing.Color.Maroon
        Me.lblPPC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPC.ForeColor = System.Drawing.Color.White
        Me.lblPPC.Location = New System.Drawing.Point(292, 60)
        Me.lblPPC.Name = "lblPPC"
        Me.lblPPC.Size = New System.Drawing.Size(114, 13)
        Me.lblPPC.TabIndex = 20
        Me.lblPPC.Text = "Phase Plan Code"
        '
        'txtPh
        '
        Me.txtPh.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPh.Location = New System.Drawing.Point(134, 58)
        Me.txtPh.Name = "txtPh"
        Me.txtPh.Size = New System.Drawing.Size(152, 20)
        Me.txtPh.TabIndex = 2
        '
        'lblPh
        '
        Me.lblPh.AutoSize = True
        Me.lblPh.BackColor = System.Drawing.Color.Maroon
        Me.lblPh.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPh.ForeColor = System.Drawing.Color.White
        Me.lblPh.Location = New System.Drawing.Point(7, 61)
        Me.lblPh.Name = "lblPh"
        Me.lblPh.Size = New System.Drawing.Size(46, 13)
        Me.lblPh.TabIndex = 18
        Me.lblPh.Text = "Phase"
        '
        'txtPC
        '
        Me.txtPC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPC.Location = New System.Drawing.Point(456, 32)
        Me.txtPC.Name = "txtPC"
        Me.txtPC.Size = New System.Drawing.Size(129, 20)
        Me.txtPC.TabIndex = 1
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(134, 31)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(152, 21)
        Me.cmbCC.TabIndex = 0
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(7, 34)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 16
        Me.lblCC.Text = "Centre Code"
        '
        'lblPC
        '
        Me.lblPC.AutoSize = True
        Me.lblPC.BackColor = System.Drawing.Color.Maroon
        Me.lblPC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPC.ForeColor = System.Drawing.Color.White
        Me.lblPC.Location = New System.Drawing.Point(292, 34)
        Me.lblPC.Name = "lblPC"
        Me.lblPC.Size = New System.Drawing.Size(99, 13)
        Me.lblPC.TabIndex = 13
        Me.lblPC.Text = "Program Code"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Bodoni MT Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Yellow
        Me.Label25.Location = New System.Drawing.Point(202, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(204, 19)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Phase Plan Entry Form"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSave.Location = New System.Drawing.Point(272, 271)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 22)
        Me.cmdSave.TabIndex = 18
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'PhasePlanEntryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(616, 327)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PhasePlanEntryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PhasePlanEntryForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtECC As System.Windows.Forms.TextBox
    Friend WithEvents lblECC As System.Windows.Forms.Label
    Friend WithEvents txtSCC As System.Windows.Forms.TextBox
    Friend WithEvents lblSCC As System.Windows.Forms.Label
    Friend WithEvents txtBCC As System.Windows.Forms.TextBox
    Friend WithEvents lblBCC As System.Windows.Forms.Label
    Friend WithEvents txtMCC As System.Windows.Forms.TextBox
    Friend WithEvents lblMCC As System.Windows.Forms.Label
    Friend WithEvents txtCCC As System.Windows.Forms.TextBox
    Friend WithEvents lblCCC As System.Windows.Forms.Label
    Friend WithEvents txtPCC As System.Windows.Forms.TextBox
    Friend WithEvents lblPCC As System.Windows.Forms.Label
    Friend WithEvents txtEHr As System.Windows.Forms.TextBox
    Friend WithEvents lblEHr As System.Windows.Forms.Label
    Friend WithEvents txtSHr As System.Windows.Forms.TextBox
    Friend WithEvents lblSHr As System.Windows.Forms.Label
    Friend WithEvents txtBHr As System.Windows.Forms.TextBox
    Friend WithEvents lblBHr As System.Windows.Forms.Label
    Friend WithEvents txtMHr As System.Windows.Forms.TextBox
    Friend WithEvents lblMHr As System.Windows.Forms.Label
    Friend WithEvents txtCHr As System.Windows.Forms.TextBox
    Friend WithEvents lblCHr As System.Windows.Forms.Label
    Friend WithEvents txtPHr As System.Windows.Forms.TextBox
    Friend WithEvents lblPhr As System.Windows.Forms.Label
    Friend WithEvents Date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTCD As System.Windows.Forms.Label
    Friend WithEvents txtPN As System.Windows.Forms.TextBox
    Friend WithEvents lblPN As System.Windows.Forms.Label
    Friend WithEvents txtPPC As System.Windows.Forms.TextBox
    Friend WithEvents lblPPC As System.Windows.Forms.Label
    Friend WithEvents txtPh As System.Windows.Forms.TextBox
    Friend WithEvents lblPh As System.Windows.Forms.Label
    Friend WithEvents txtPC As System.Windows.Forms.TextBox
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents lblPC As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
End Class
