<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CrReports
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.grptparameters = New System.Windows.Forms.GroupBox
        Me.cmbprog1 = New System.Windows.Forms.ComboBox
        Me.cmbreg1 = New System.Windows.Forms.ComboBox
        Me.cmbtdate = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.brefresh = New System.Windows.Forms.Button
        Me.cmbprog = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Cmbreg = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.edate2 = New System.Windows.Forms.DateTimePicker
        Me.edate1 = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.cyear = New System.Windows.Forms.ComboBox
        Me.clstud = New System.Windows.Forms.CheckedListBox
        Me.clprogram = New System.Windows.Forms.CheckedListBox
        Me.clcentre = New System.Windows.Forms.CheckedListBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cstudy = New System.Windows.Forms.CheckedListBox
        Me.mto = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.mfrom = New System.Windows.Forms.TextBox
        Me.cmbfy = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.grptparameters.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CrystalReportViewer1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 134)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(968, 558)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(3, 16)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(962, 539)
        Me.CrystalReportViewer1.TabIndex = 0
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'grptparameters
        '
        Me.grptparameters.Controls.Add(Me.cmbprog1)
        Me.grptparameters.Controls.Add(Me.cmbreg1)
        Me.grptparameters.Controls.Add(Me.cmbtdate)
        Me.grptparameters.Controls.Add(Me.Label6)
        Me.grptparameters.Controls.Add(Me.brefresh)
        Me.grptparameters.Controls.Add(Me.cmbprog)
        Me.grptparameters.Controls.Add(Me.Label5)
        Me.grptparameters.Controls.Add(Me.Cmbreg)
        Me.grptparameters.Controls.Add(Me.Label3)
        Me.grptparameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grptparameters.Location = New System.Drawing.Point(182, 12)
        Me.grptparameters.Name = "grptparameters"
        Me.grptparameters.Size = New System.Drawing.Size(627, 111)
        Me.grptparameters.TabIndex = 32
        Me.grptparameters.TabStop = False
        Me.grptparameters.Text = "Report Parameters"
        '
        'cmbprog1
        '
        Me.cmbprog1.FormattingEnabled = True
        Me.cmbprog1.Location = New System.Drawing.Point(443, 51)
        Me.cmbprog1.Name = "cmbprog1"
        Me.cmbprog1.Size = New System.Drawing.Size(178, 23)
        Me.cmbprog1.TabIndex = 20
        Me.cmbprog1.Visible = False
        '
        'cmbreg1
        '
        Me.cmbreg1.FormattingEnabled = True
        Me.cmbreg1.Location = New System.Drawing.Point(443, 26)
        Me.cmbreg1.Name = "cmbreg1"
        Me.cmbreg1.Size = New System.Drawing.Size(178, 23)
        Me.cmbreg1.TabIndex = 19
        Me.cmbreg1.Visible = False
        '
        'cmbtdate
        '
        Me.cmbtdate.FormattingEnabled = True
        Me.cmbtdate.Location = New System.Drawing.Point(133, 24)
        Me.cmbtdate.Name = "cmbtdate"
        Me.cmbtdate.Size = New System.Drawing.Size(284, 23)
        Me.cmbtdate.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(22, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 17)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Test Date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'brefresh
        '
        Me.brefresh.BackColor = System.Drawing.Color.Lavender
        Me.brefresh.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brefresh.ForeColor = System.Drawing.Color.Navy
        Me.brefresh.Location = New System.Drawing.Point(443, 77)
        Me.brefresh.Name = "brefresh"
        Me.brefresh.Size = New System.Drawing.Size(178, 29)
        Me.brefresh.TabIndex = 13
        Me.brefresh.Text = "Refresh"
        Me.brefresh.UseVisualStyleBackColor = False
        '
        'cmbprog
        '
        Me.cmbprog.FormattingEnabled = True
        Me.cmbprog.Location = New System.Drawing.Point(133, 76)
        Me.cmbprog.Name = "cmbprog"
        Me.cmbprog.Size = New System.Drawing.Size(284, 23)
        Me.cmbprog.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(22, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Program"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmbreg
        '
        Me.Cmbreg.FormattingEnabled = True
        Me.Cmbreg.Location = New System.Drawing.Point(133, 50)
        Me.Cmbreg.Name = "Cmbreg"
        Me.Cmbreg.Size = New System.Drawing.Size(284, 23)
        Me.Cmbreg.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(11, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Controlling centre"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.grptparameters)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 742)
        Me.Panel1.TabIndex = 33
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.edate2)
        Me.GroupBox3.Controls.Add(Me.edate1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.cyear)
        Me.GroupBox3.Controls.Add(Me.clstud)
        Me.GroupBox3.Controls.Add(Me.clprogram)
        Me.GroupBox3.Controls.Add(Me.clcentre)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(60, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(867, 126)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Report Parameters"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(634, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 18)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Enrollment To"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(631, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 18)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Enrollment From"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Visible = False
        '
        'edate2
        '
        Me.edate2.Location = New System.Drawing.Point(637, 74)
        Me.edate2.Name = "edate2"
        Me.edate2.Size = New System.Drawing.Size(224, 21)
        Me.edate2.TabIndex = 31
        Me.edate2.Visible = False
        '
        'edate1
        '
        Me.edate1.Location = New System.Drawing.Point(637, 27)
        Me.edate1.Name = "edate1"
        Me.edate1.Size = New System.Drawing.Size(224, 21)
        Me.edate1.TabIndex = 30
        Me.edate1.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(430, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 42)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Year of Study"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cyear
        '
        Me.cyear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cyear.FormattingEnabled = True
        Me.cyear.Location = New System.Drawing.Point(504, 20)
        Me.cyear.Name = "cyear"
        Me.cyear.Size = New System.Drawing.Size(121, 23)
        Me.cyear.TabIndex = 28
        '
        'clstud
        '
        Me.clstud.FormattingEnabled = True
        Me.clstud.Location = New System.Drawing.Point(426, 52)
        Me.clstud.Name = "clstud"
        Me.clstud.Size = New System.Drawing.Size(199, 68)
        Me.clstud.TabIndex = 27
        '
        'clprogram
        '
        Me.clprogram.FormattingEnabled = True
        Me.clprogram.Location = New System.Drawing.Point(230, 20)
        Me.clprogram.Name = "clprogram"
        Me.clprogram.Size = New System.Drawing.Size(190, 100)
        Me.clprogram.TabIndex = 26
        '
        'clcentre
        '
        Me.clcentre.FormattingEnabled = True
        Me.clcentre.Location = New System.Drawing.Point(0, 20)
        Me.clcentre.Name = "clcentre"
        Me.clcentre.Size = New System.Drawing.Size(224, 100)
        Me.clcentre.TabIndex = 25
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Location = New System.Drawing.Point(791, 97)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 29)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Refresh"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cstudy)
        Me.GroupBox2.Controls.Add(Me.mto)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.mfrom)
        Me.GroupBox2.Controls.Add(Me.cmbfy)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(875, 111)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Report Parameters"
        '
        'cstudy
        '
        Me.cstudy.FormattingEnabled = True
        Me.cstudy.Location = New System.Drawing.Point(323, 6)
        Me.cstudy.MultiColumn = True
        Me.cstudy.Name = "cstudy"
        Me.cstudy.Size = New System.Drawing.Size(474, 100)
        Me.cstudy.TabIndex = 25
        '
        'mto
        '
        Me.mto.Location = New System.Drawing.Point(254, 40)
        Me.mto.Name = "mto"
        Me.mto.Size = New System.Drawing.Size(58, 21)
        Me.mto.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(170, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 17)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Month To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mfrom
        '
        Me.mfrom.Location = New System.Drawing.Point(112, 39)
        Me.mfrom.Name = "mfrom"
        Me.mfrom.Size = New System.Drawing.Size(56, 21)
        Me.mfrom.TabIndex = 22
        '
        'cmbfy
        '
        Me.cmbfy.FormattingEnabled = True
        Me.cmbfy.Location = New System.Drawing.Point(113, 16)
        Me.cmbfy.Name = "cmbfy"
        Me.cmbfy.Size = New System.Drawing.Size(199, 23)
        Me.cmbfy.TabIndex = 21
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(3, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 17)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Month From"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(3, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 17)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Financial Year"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Lavender
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(803, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 29)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CrReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(992, 742)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "CrReports"
        Me.Text = "CrReports"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.grptparameters.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents grptparameters As System.Windows.Forms.GroupBox
    Friend WithEvents cmbtdate As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents brefresh As System.Windows.Forms.Button
    Friend WithEvents cmbprog As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmbreg As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbprog1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbreg1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents mto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mfrom As System.Windows.Forms.TextBox
    Friend WithEvents cmbfy As System.Windows.Forms.ComboBox
    Friend WithEvents cstudy As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents clcentre As System.Windows.Forms.CheckedListBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents clstud As System.Windows.Forms.CheckedListBox
    Friend WithEvents clprogram As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cyear As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents edate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents edate1 As System.Windows.Forms.DateTimePicker
End Class
