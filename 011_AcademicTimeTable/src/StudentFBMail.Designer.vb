<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StudentFBMail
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtRepMsg = New System.Windows.Forms.TextBox()
        Me.cmdMail = New System.Windows.Forms.Button()
        Me.txtFBMsg1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtRepMsg)
        Me.GroupBox1.Controls.Add(Me.cmdMail)
        Me.GroupBox1.Controls.Add(Me.txtFBMsg1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(995, 718)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "To Send EMail to the Student"
        '
        'txtRepMsg
        '
        Me.txtRepMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepMsg.Location = New System.Drawing.Point(6, 467)
        Me.txtRepMsg.Multiline = True
        Me.txtRepMsg.Name = "txtRepMsg"
        Me.txtRepMsg.Size = New System.Drawing.Size(983, 215)
        Me.txtRepMsg.TabIndex = 2
        Me.txtRepMsg.Text = "Please enter your Mail body here"
        '
        'cmdMail
        '
        Me.cmdMail.ForeColor = System.Drawing.Color.Maroon
        Me.cmdMail.Location = New System.Drawing.Point(426, 688)
        Me.cmdMail.Name = "cmdMail"
        Me.cmdMail.Size = New System.Drawing.Size(124, 26)
        Me.cmdMail.TabIndex = 1
        Me.cmdMail.Text = "Send EMail"
        Me.cmdMail.UseVisualStyleBackColor = True
        '
        'txtFBMsg1
        '
        Me.txtFBMsg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBMsg1.Location = New System.Drawing.Point(6, 21)
        Me.txtFBMsg1.Multiline = True
        Me.txtFBMsg1.Name = "txtFBMsg1"
        Me.txtFBMsg1.ReadOnly = True
        Me.txtFBMsg1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFBMsg1.Size = New System.Drawing.Size(983, 448)
        Me.txtFBMsg1.TabIndex = 0
        '
        'StudentFBMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 724)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StudentFBMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StudentFBMail"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdMail As System.Windows.Forms.Button
    Friend WithEvents txtRepMsg As System.Windows.Forms.TextBox
    Friend WithEvents txtFBMsg1 As System.Windows.Forms.TextBox
End Class
