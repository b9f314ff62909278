<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewUserEntry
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
        Me.cmdCreate = New System.Windows.Forms.Button
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.lblPass = New System.Windows.Forms.Label
        Me.txtEmpCode = New System.Windows.Forms.TextBox
        Me.lblEmpCode = New System.Windows.Forms.Label
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.cmdClear = New System.Windows.Forms.Button
        Me.lblNote = New System.Windows.Forms.Label
        Me.lblCC = New System.Windows.Forms.Label
        Me.txtCC = New System.Windows.Forms.TextBox
        Me.lblDept = New System.Windows.Forms.Label
        Me.txtDept = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblConPass = New System.Windows.Forms.Label
        Me.txtConPass = New System.Windows.Forms.TextBox
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCreate
        '
        Me.cmdCreate.BackColor = System.Drawing.Color.White
        Me.cmdCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreate.ForeColor = System.Drawing.Color.Brown
        Me.cmdCreate.Location = New System.Drawing.Point(167, 233)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(71, 35)
        Me.cmdCreate.TabIndex = 6
        Me.cmdCreate.Text = "Create"
        Me.cmdCreate.UseVisualStyleBackColor = False
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(235, 55)
        Me.txtPass.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(155, 24)
        Me.txtPass.TabIndex = 1
        '
        'lblPass
        '
        Me.lblPass.AutoSize = True
        Me.lblPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass.ForeColor = System.Drawing.Color.White
        Me.lblPass.Location = New System.Drawing.Point(97, 60)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(76, 16)
        Me.lblPass.TabIndex = 7
        Me.lblPass.Text = "Password"
        '
        'txtEmpCode
        '
        Me.txtEmpCode.Location = New System.Drawing.Point(235, 23)
        Me.txtEmpCode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEmpCode.Name = "txtEmpCode"
        Me.txtEmpCode.Size = New System.Drawing.Size(155, 24)
        Me.txtEmpCode.TabIndex = 0
        '
        'lblEmpCode
        '
        Me.lblEmpCode.AutoSize = True
        Me.lblEmpCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpCode.ForeColor = System.Drawing.Color.White
        Me.lblEmpCode.Location = New System.Drawing.Point(97, 28)
        Me.lblEmpCode.Name = "lblEmpCode"
        Me.lblEmpCode.Size = New System.Drawing.Size(119, 16)
        Me.lblEmpCode.TabIndex = 5
        Me.lblEmpCode.Text = "Employee Code"
        '
        'GB1
        '
        Me.GB1.BackColor = System.Drawing.Color.Maroon
        Me.GB1.Controls.Add(Me.cmdClear)
        Me.GB1.Controls.Add(Me.lblNote)
        Me.GB1.Controls.Add(Me.cmdCreate)
        Me.GB1.Controls.Add(Me.lblCC)
        Me.GB1.Controls.Add(Me.txtCC)
        Me.GB1.Controls.Add(Me.lblDept)
        Me.GB1.Controls.Add(Me.txtDept)
        Me.GB1.Controls.Add(Me.lblName)
        Me.GB1.Controls.Add(Me.txtName)
        Me.GB1.Controls.Add(Me.lblConPass)
        Me.GB1.Controls.Add(Me.txtConPass)
        Me.GB1.Controls.Add(Me.txtEmpCode)
        Me.GB1.Controls.Add(Me.lblEmpCode)
        Me.GB1.Controls.Add(Me.lblPass)
        Me.GB1.Controls.Add(Me.txtPass)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(4, 6)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(474, 274)
        Me.GB1.TabIndex = 11
        Me.GB1.TabStop = False
        Me.GB1.Text = "New User Entry"
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.White
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.Color.Brown
        Me.cmdClear.Location = New System.Drawing.Point(244, 233)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(71, 35)
        Me.cmdClear.TabIndex = 7
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Lime
        Me.lblNote.Location = New System.Drawing.Point(38, 211)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(373, 15)
        Me.lblNote.TabIndex = 13
        Me.lblNote.Text = "A comma separated Centrecode for more than one centre"
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(97, 188)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(112, 16)
        Me.lblCC.TabIndex = 15
        Me.lblCC.Text = "Centre Code(s)"
        '
        'txtCC
        '
        Me.txtCC.Location = New System.Drawing.Point(235, 183)
        Me.txtCC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(155, 24)
        Me.txtCC.TabIndex = 5
        '
        'lblDept
        '
        Me.lblDept.AutoSize = True
        Me.lblDept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDept.ForeColor = System.Drawing.Color.White
        Me.lblDept.Location = New System.Drawing.Point(97, 156)
        Me.lblDept.Name = "lblDept"
        Me.lblDept.Size = New System.Drawing.Size(88, 16)
        Me.lblDept.TabIndex = 13
        Me.lblDept.Text = "Department"
        '
        'txtDept
        '
        Me.txtDept.Location = New System.Drawing.Point(235, 151)
        Me.txtDept.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Size = New System.Drawing.Size(155, 24)
        Me.txtDept.TabIndex = 4
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(97, 124)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(123, 16)
        Me.lblName.TabIndex = 11
        Me.lblName.Text = "Employee Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(235, 119)
        Me.txtName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(155, 24)
        Me.txtName.TabIndex = 3
        '
        'lblConPass
        '
        Me.lblConPass.AutoSize = True
        Me.lblConPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConPass.ForeColor = System.Drawing.Color.White
        Me.lblConPass.Location = New System.Drawing.Point(97, 92)
        Me.lblConPass.Name = "lblConPass"
        Me.lblConPass.Size = New System.Drawing.Size(132, 16)
        Me.lblConPass.TabIndex = 9
        Me.lblConPass.Text = "Confirm Password"
        '
        'txtConPass
        '
        Me.txtConPass.Location = New System.Drawing.Point(235, 87)
        Me.txtConPass.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtConPass.Name = "txtConPass"
        Me.txtConPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConPass.Size = New System.Drawing.Size(155, 24)
        Me.txtConPass.TabIndex = 2
        '
        'NewUserEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(483, 283)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewUserEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NewUserEntry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCreate As System.Windows.Forms.Button
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents txtEmpCode As System.Windows.Forms.TextBox
    Friend WithEvents lblEmpCode As System.Windows.Forms.Label
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblConPass As System.Windows.Forms.Label
    Friend WithEvents txtConPass As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents lblDept As System.Windows.Forms.Label
    Friend WithEvents txtDept As System.Windows.Forms.TextBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents lblNote As System.Windows.Forms.Label
End Class
