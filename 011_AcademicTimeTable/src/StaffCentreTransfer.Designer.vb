<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StaffCentreTransfer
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
        Me.txtEC = New System.Windows.Forms.TextBox
        Me.lblEC = New System.Windows.Forms.Label
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.txtTT = New System.Windows.Forms.TextBox
        Me.lblTT = New System.Windows.Forms.Label
        Me.lblStaff = New System.Windows.Forms.Label
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtEC)
        Me.Panel1.Controls.Add(Me.lblEC)
        Me.Panel1.Controls.Add(Me.cmbCC)
        Me.Panel1.Controls.Add(Me.lblCC)
        Me.Panel1.Controls.Add(Me.txtTT)
        Me.Panel1.Controls.Add(Me.lblTT)
        Me.Panel1.Controls.Add(Me.lblStaff)
        Me.Panel1.Controls.Add(Me.cmdProceed)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1004, 89)
        Me.Panel1.TabIndex = 35
        '
        'txtEC
        '
        Me.txtEC.Location = New System.Drawing.Point(505, 32)
        Me.txtEC.Name = "txtEC"
        Me.txtEC.Size = New System.Drawing.Size(97, 20)
        Me.txtEC.TabIndex = 1
        '
        'lblEC
        '
        Me.lblEC.AutoSize = True
        Me.lblEC.BackColor = System.Drawing.Color.Maroon
        Me.lblEC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEC.ForeColor = System.Drawing.Color.White
        Me.lblEC.Location = New System.Drawing.Point(273, 34)
        Me.lblEC.Name = "lblEC"
        Me.lblEC.Size = New System.Drawing.Size(226, 13)
        Me.lblEC.TabIndex = 36
        Me.lblEC.Text = "Employee Code to be Transferred"
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(184, 30)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(83, 21)
        Me.cmbCC.TabIndex = 0
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(54, 34)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(124, 13)
        Me.lblCC.TabIndex = 35
        Me.lblCC.Text = "From Centre Code"
        '
        'txtTT
        '
        Me.txtTT.Location = New System.Drawing.Point(802, 32)
        Me.txtTT.Name = "txtTT"
        Me.txtTT.Size = New System.Drawing.Size(56, 20)
        Me.txtTT.TabIndex = 2
        '
        'lblTT
        '
        Me.lblTT.AutoSize = True
        Me.lblTT.BackColor = System.Drawing.Color.Maroon
        Me.lblTT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTT.ForeColor = System.Drawing.Color.White
        Me.lblTT.Location = New System.Drawing.Point(608, 33)
        Me.lblTT.Name = "lblTT"
        Me.lblTT.Size = New System.Drawing.Size(188, 13)
        Me.lblTT.TabIndex = 31
        Me.lblTT.Text = "Transferred To Centre Code"
        '
        'lblStaff
        '
        Me.lblStaff.AutoSize = True
        Me.lblStaff.BackColor = System.Drawing.Color.Maroon
        Me.lblStaff.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStaff.ForeColor = System.Drawing.Color.Yellow
        Me.lblStaff.Location = New System.Drawing.Point(303, 0)
        Me.lblStaff.Name = "lblStaff"
        Me.lblStaff.Size = New System.Drawing.Size(397, 18)
        Me.lblStaff.TabIndex = 29
        Me.lblStaff.Text = "Staff Centre Transfer within Controlling Centres"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.White
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(864, 29)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(90, 22)
        Me.cmdProceed.TabIndex = 3
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'StaffCentreTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 529)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "StaffCentreTransfer"
        Me.Text = "StaffCentreTransfer"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents txtTT As System.Windows.Forms.TextBox
    Friend WithEvents lblTT As System.Windows.Forms.Label
    Friend WithEvents lblStaff As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents txtEC As System.Windows.Forms.TextBox
    Friend WithEvents lblEC As System.Windows.Forms.Label
End Class
