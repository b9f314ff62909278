<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StaffTransfer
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
        Me.lblCCC = New System.Windows.Forms.Label
        Me.lblStaff = New System.Windows.Forms.Label
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTCC = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdTransfer = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtEC)
        Me.Panel1.Controls.Add(Me.lblEC)
        Me.Panel1.Controls.Add(Me.lblCCC)
        Me.Panel1.Controls.Add(Me.lblStaff)
        Me.Panel1.Controls.Add(Me.cmdProceed)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(831, 91)
        Me.Panel1.TabIndex = 36
        '
        'txtEC
        '
        Me.txtEC.Location = New System.Drawing.Point(450, 28)
        Me.txtEC.MaxLength = 6
        Me.txtEC.Name = "txtEC"
        Me.txtEC.Size = New System.Drawing.Size(83, 20)
        Me.txtEC.TabIndex = 1
        '
        'lblEC
        '
        Me.lblEC.AutoSize = True
        Me.lblEC.BackColor = System.Drawing.Color.Maroon
        Me.lblEC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEC.ForeColor = System.Drawing.Color.White
        Me.lblEC.Location = New System.Drawing.Point(218, 30)
        Me.lblEC.Name = "lblEC"
        Me.lblEC.Size = New System.Drawing.Size(226, 13)
        Me.lblEC.TabIndex = 36
        Me.lblEC.Text = "Employee Code to be Transferred"
        '
        'lblCCC
        '
        Me.lblCCC.AutoSize = True
        Me.lblCCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCC.ForeColor = System.Drawing.Color.White
        Me.lblCCC.Location = New System.Drawing.Point(11, 52)
        Me.lblCCC.Name = "lblCCC"
        Me.lblCCC.Size = New System.Drawing.Size(192, 13)
        Me.lblCCC.TabIndex = 31
        Me.lblCCC.Text = "Currently the employee is in"
        '
        'lblStaff
        '
        Me.lblStaff.AutoSize = True
        Me.lblStaff.BackColor = System.Drawing.Color.Maroon
        Me.lblStaff.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStaff.ForeColor = System.Drawing.Color.Yellow
        Me.lblStaff.Location = New System.Drawing.Point(329, 0)
        Me.lblStaff.Name = "lblStaff"
        Me.lblStaff.Size = New System.Drawing.Size(182, 18)
        Me.lblStaff.TabIndex = 29
        Me.lblStaff.Text = "Staff Centre Transfer"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.White
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(539, 26)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(90, 22)
        Me.cmdProceed.TabIndex = 3
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Maroon
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Calendar1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtTCC)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.cmdTransfer)
        Me.Panel2.Location = New System.Drawing.Point(12, 91)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(831, 59)
        Me.Panel2.TabIndex = 37
        '
        'Calendar1
        '
        Me.Calendar1.Location = New System.Drawing.Point(457, 15)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(190, 20)
        Me.Calendar1.TabIndex = 41
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Maroon
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(332, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Date Of Transfer "
        '
        'txtTCC
        '
        Me.txtTCC.Location = New System.Drawing.Point(221, 15)
        Me.txtTCC.MaxLength = 20
        Me.txtTCC.Name = "txtTCC"
        Me.txtTCC.Size = New System.Drawing.Size(105, 20)
        Me.txtTCC.TabIndex = 37
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Maroon
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(11, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Transferred To Centre Code"
        '
        'cmdTransfer
        '
        Me.cmdTransfer.BackColor = System.Drawing.Color.White
        Me.cmdTransfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTransfer.ForeColor = System.Drawing.Color.Maroon
        Me.cmdTransfer.Location = New System.Drawing.Point(653, 15)
        Me.cmdTransfer.Name = "cmdTransfer"
        Me.cmdTransfer.Size = New System.Drawing.Size(171, 22)
        Me.cmdTransfer.TabIndex = 3
        Me.cmdTransfer.Text = "&Transfer Now"
        Me.cmdTransfer.UseVisualStyleBackColor = False
        '
        'StaffTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 154)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "StaffTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StaffTransfer"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtEC As System.Windows.Forms.TextBox
    Friend WithEvents lblEC As System.Windows.Forms.Label
    Friend WithEvents lblCCC As System.Windows.Forms.Label
    Friend WithEvents lblStaff As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTCC As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdTransfer As System.Windows.Forms.Button
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
End Class
