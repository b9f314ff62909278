<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClearDomainPass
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
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.cmbSubmit = New System.Windows.Forms.Button
        Me.txtENo = New System.Windows.Forms.TextBox
        Me.lblENo = New System.Windows.Forms.Label
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.BackColor = System.Drawing.Color.Maroon
        Me.GB1.Controls.Add(Me.cmbSubmit)
        Me.GB1.Controls.Add(Me.txtENo)
        Me.GB1.Controls.Add(Me.lblENo)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(3, 2)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(382, 95)
        Me.GB1.TabIndex = 4
        Me.GB1.TabStop = False
        Me.GB1.Text = "Clear Student / Parent Passwords"
        '
        'cmbSubmit
        '
        Me.cmbSubmit.BackColor = System.Drawing.Color.White
        Me.cmbSubmit.ForeColor = System.Drawing.Color.Navy
        Me.cmbSubmit.Location = New System.Drawing.Point(12, 54)
        Me.cmbSubmit.Name = "cmbSubmit"
        Me.cmbSubmit.Size = New System.Drawing.Size(358, 23)
        Me.cmbSubmit.TabIndex = 70
        Me.cmbSubmit.Text = "&Clear my domain passwords"
        Me.cmbSubmit.UseVisualStyleBackColor = False
        '
        'txtENo
        '
        Me.txtENo.Location = New System.Drawing.Point(187, 26)
        Me.txtENo.Name = "txtENo"
        Me.txtENo.Size = New System.Drawing.Size(183, 22)
        Me.txtENo.TabIndex = 35
        '
        'lblENo
        '
        Me.lblENo.AutoSize = True
        Me.lblENo.BackColor = System.Drawing.Color.Maroon
        Me.lblENo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblENo.ForeColor = System.Drawing.Color.White
        Me.lblENo.Location = New System.Drawing.Point(9, 31)
        Me.lblENo.Name = "lblENo"
        Me.lblENo.Size = New System.Drawing.Size(172, 13)
        Me.lblENo.TabIndex = 36
        Me.lblENo.Text = "Enter your Enrollment No"
        '
        'ClearDomainPass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 103)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClearDomainPass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ClearDomainPass"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtENo As System.Windows.Forms.TextBox
    Friend WithEvents lblENo As System.Windows.Forms.Label
    Friend WithEvents cmbSubmit As System.Windows.Forms.Button
End Class
