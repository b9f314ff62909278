<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Consignment1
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
        Me.ToRegisteredStudentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToEnrolledStudentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToSOLRENOROfficesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToOthersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateUserToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchedulesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncScheduleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdmissionTestResultToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeeDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EscheduleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmsManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsignmentMgmtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SendConsignmentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToRegisteredToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToEnrolledStudentsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToSOLRENOROfficesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToOthersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DispatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToRegisteredStudentsToolStripMenuItem
        '
        Me.ToRegisteredStudentsToolStripMenuItem.Name = "ToRegisteredStudentsToolStripMenuItem"
        Me.ToRegisteredStudentsToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ToRegisteredStudentsToolStripMenuItem.Text = "To Registered Students"
        '
        'ToEnrolledStudentsToolStripMenuItem
        '
        Me.ToEnrolledStudentsToolStripMenuItem.Name = "ToEnrolledStudentsToolStripMenuItem"
        Me.ToEnrolledStudentsToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ToEnrolledStudentsToolStripMenuItem.Text = "To Enrolled Students"
        '
        'ToSOLRENOROfficesToolStripMenuItem
        '
        Me.ToSOLRENOROfficesToolStripMenuItem.Name = "ToSOLRENOROfficesToolStripMenuItem"
        Me.ToSOLRENOROfficesToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ToSOLRENOROfficesToolStripMenuItem.Text = "To SOLRENOR Offices"
        '
        'ToOthersToolStripMenuItem
        '
        Me.ToOthersToolStripMenuItem.Name = "ToOthersToolStripMenuItem"
        Me.ToOthersToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ToOthersToolStripMenuItem.Text = "To Others"
        '
        'UserManagementToolStripMenuItem
        '
        Me.UserManagementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateUserToolStripMenuItem1, Me.EditUserToolStripMenuItem})
        Me.UserManagementToolStripMenuItem.Name = "UserManagementToolStripMenuItem"
        Me.UserManagementToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.UserManagementToolStripMenuItem.Text = "User Management"
        '
        'CreateUserToolStripMenuItem1
        '
        Me.CreateUserToolStripMenuItem1.Name = "CreateUserToolStripMenuItem1"
        Me.CreateUserToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.CreateUserToolStripMenuItem1.Text = "Create User"
        '
        'EditUserToolStripMenuItem
        '
        Me.EditUserToolStripMenuItem.Name = "EditUserToolStripMenuItem"
        Me.EditUserToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.EditUserToolStripMenuItem.Text = "Edit User"
        '
        'SchedulesToolStripMenuItem
        '
        Me.SchedulesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewToolStripMenuItem2, Me.EditToolStripMenuItem1, Me.EditToolStripMenuItem2, Me.InsertMessageToolStripMenuItem, Me.SyncScheduleToolStripMenuItem})
        Me.SchedulesToolStripMenuItem.Name = "SchedulesToolStripMenuItem"
        Me.SchedulesToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SchedulesToolStripMenuItem.Text = "Test Schedules"
        '
        'ViewToolStripMenuItem2
        '
        Me.ViewToolStripMenuItem2.Name = "ViewToolStripMenuItem2"
        Me.ViewToolStripMenuItem2.Size = New System.Drawing.Size(159, 22)
        Me.ViewToolStripMenuItem2.Text = "View"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.EditToolStripMenuItem1.Text = "Add"
        '
        'EditToolStripMenuItem2
        '
        Me.EditToolStripMenuItem2.Name = "EditToolStripMenuItem2"
        Me.EditToolStripMenuItem2.Size = New System.Drawing.Size(159, 22)
        Me.EditToolStripMenuItem2.Text = "Edit"
        '
        'InsertMessageToolStripMenuItem
        '
        Me.InsertMessageToolStripMenuItem.Name = "InsertMessageToolStripMenuItem"
        Me.InsertMessageToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.InsertMessageToolStripMenuItem.Text = "Insert Message"
        '
        'SyncScheduleToolStripMenuItem
        '
        Me.SyncScheduleToolStripMenuItem.Enabled = False
        Me.SyncScheduleToolStripMenuItem.Name = "SyncScheduleToolStripMenuItem"
        Me.SyncScheduleToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SyncScheduleToolStripMenuItem.Text = "Sync. Schedule"
        Me.SyncScheduleToolStripMenuItem.Visible = False
        '
        'AdmissionTestResultToolStripMenuItem1
        '
        Me.AdmissionTestResultToolStripMenuItem1.Name = "AdmissionTestResultToolStripMenuItem1"
        Me.AdmissionTestResultToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.AdmissionTestResultToolStripMenuItem1.Text = "Admission Test Result"
        '
        'FeeDetailsToolStripMenuItem
        '
        Me.FeeDetailsToolStripMenuItem.Name = "FeeDetailsToolStripMenuItem"
        Me.FeeDetailsToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.FeeDetailsToolStripMenuItem.Text = "Fee Details"
        '
        'EscheduleToolStripMenuItem
        '
        Me.EscheduleToolStripMenuItem.Name = "EscheduleToolStripMenuItem"
        Me.EscheduleToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.EscheduleToolStripMenuItem.Text = "E Schedule"
        '
        'GToolStripMenuItem
        '
        Me.GToolStripMenuItem.Name = "GToolStripMenuItem"
        Me.GToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.GToolStripMenuItem.Text = "General"
        '
        'SmsManagementToolStripMenuItem
        '
        Me.SmsManagementToolStripMenuItem.Name = "SmsManagementToolStripMenuItem"
        Me.SmsManagementToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SmsManagementToolStripMenuItem.Text = "SMS Credit Mgmt."
        '
        'SendToolStripMenuItem
        '
        Me.SendToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SMSToolStripMenuItem})
        Me.SendToolStripMenuItem.Name = "SendToolStripMenuItem"
        Me.SendToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SendToolStripMenuItem.Text = "Send"
        Me.SendToolStripMenuItem.Visible = False
        '
        'SMSToolStripMenuItem
        '
        Me.SMSToolStripMenuItem.Name = "SMSToolStripMenuItem"
        Me.SMSToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.SMSToolStripMenuItem.Text = "SMS"
        '
        'ConsignmentMgmtToolStripMenuItem
        '
        Me.ConsignmentMgmtToolStripMenuItem.Name = "ConsignmentMgmtToolStripMenuItem"
        Me.ConsignmentMgmtToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ConsignmentMgmtToolStripMenuItem.Text = "Consignment Mgmt."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 746)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.MenuStrip1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 29)
        Me.Panel2.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendConsignmentsToolStripMenuItem, Me.DispatchToolStripMenuItem, Me.TrackToolStripMenuItem, Me.ReturnsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SendConsignmentsToolStripMenuItem
        '
        Me.SendConsignmentsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToRegisteredToolStripMenuItem, Me.ToEnrolledStudentsToolStripMenuItem1, Me.ToSOLRENOROfficesToolStripMenuItem1, Me.ToOthersToolStripMenuItem1})
        Me.SendConsignmentsToolStripMenuItem.Name = "SendConsignmentsToolStripMenuItem"
        Me.SendConsignmentsToolStripMenuItem.Size = New System.Drawing.Size(113, 20)
        Me.SendConsignmentsToolStripMenuItem.Text = "Send Consignments"
        '
        'ToRegisteredToolStripMenuItem
        '
        Me.ToRegisteredToolStripMenuItem.Name = "ToRegisteredToolStripMenuItem"
        Me.ToRegisteredToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ToRegisteredToolStripMenuItem.Text = "To Registered Candidates"
        '
        'ToEnrolledStudentsToolStripMenuItem1
        '
        Me.ToEnrolledStudentsToolStripMenuItem1.Name = "ToEnrolledStudentsToolStripMenuItem1"
        Me.ToEnrolledStudentsToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.ToEnrolledStudentsToolStripMenuItem1.Text = "To Enrolled Students"
        '
        'ToSOLRENOROfficesToolStripMenuItem1
        '
        Me.ToSOLRENOROfficesToolStripMenuItem1.Name = "ToSOLRENOROfficesToolStripMenuItem1"
        Me.ToSOLRENOROfficesToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.ToSOLRENOROfficesToolStripMenuItem1.Text = "To SOLRENOR offices"
        '
        'ToOthersToolStripMenuItem1
        '
        Me.ToOthersToolStripMenuItem1.Name = "ToOthersToolStripMenuItem1"
        Me.ToOthersToolStripMenuItem1.Size = New System.Drawing.Size(209, 22)
        Me.ToOthersToolStripMenuItem1.Text = "To others"
        '
        'DispatchToolStripMenuItem
        '
        Me.DispatchToolStripMenuItem.Name = "DispatchToolStripMenuItem"
        Me.DispatchToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.DispatchToolStripMenuItem.Text = "Dispatch"
        '
        'TrackToolStripMenuItem
        '
        Me.TrackToolStripMenuItem.Name = "TrackToolStripMenuItem"
        Me.TrackToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.TrackToolStripMenuItem.Text = "Track"
        '
        'ReturnsToolStripMenuItem
        '
        Me.ReturnsToolStripMenuItem.Name = "ReturnsToolStripMenuItem"
        Me.ReturnsToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.ReturnsToolStripMenuItem.Text = "Returns"
        '
        'Consignment1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.Controls.Add(Me.Panel1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Consignment1"
        Me.Text = "Consignments Management Screen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToRegisteredStudentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToEnrolledStudentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToSOLRENOROfficesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToOthersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateUserToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchedulesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertMessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncScheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdmissionTestResultToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeeDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EscheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmsManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsignmentMgmtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SendConsignmentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToRegisteredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToEnrolledStudentsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToSOLRENOROfficesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToOthersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DispatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReturnsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
