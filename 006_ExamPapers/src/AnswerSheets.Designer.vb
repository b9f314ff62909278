Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AnswerSheets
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
        Me.DataGrid3 = New System.Windows.Forms.DataGridView
        Me.cmdShow = New System.Windows.Forms.Button
        Me.lst2 = New System.Windows.Forms.ListBox
        Me.cmbFN = New System.Windows.Forms.ComboBox
        Me.lblFO = New System.Windows.Forms.Label
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.cmdSubmit = New System.Windows.Forms.Button
        Me.DataGrid2 = New System.Windows.Forms.DataGridView
        Me.lblLoad = New System.Windows.Forms.Label
        Me.txtLoad = New System.Windows.Forms.TextBox
        Me.cmdUpdate = New System.Windows.Forms.Button
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB2.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid3
        '
        Me.DataGrid3.AllowUserToAddRows = False
        Me.DataGrid3.AllowUserToDeleteRows = False
        Me.DataGrid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid3.Location = New System.Drawing.Point(2, 82)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.Size = New System.Drawing.Size(1021, 356)
        Me.DataGrid3.TabIndex = 40
        '
        'cmdShow
        '
        Me.cmdShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.ForeColor = System.Drawing.Color.Maroon
        Me.cmdShow.Location = New System.Drawing.Point(251, 54)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(82, 22)
        Me.cmdShow.TabIndex = 38
        Me.cmdShow.Text = "Show"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'lst2
        '
        Me.lst2.FormattingEnabled = True
        Me.lst2.Location = New System.Drawing.Point(339, 7)
        Me.lst2.MultiColumn = True
        Me.lst2.Name = "lst2"
        Me.lst2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lst2.Size = New System.Drawing.Size(684, 69)
        Me.lst2.TabIndex = 37
        '
        'cmbFN
        '
        Me.cmbFN.FormattingEnabled = True
        Me.cmbFN.Items.AddRange(New Object() {"FID", "Programcode", "PaperType", "TestNo", "BatchCode", "AllotedOn", "DueDate", "ActualDateOfSumission", "NoofCopies", "Remarks", "TestID"})
        Me.cmbFN.Location = New System.Drawing.Point(76, 7)
        Me.cmbFN.Name = "cmbFN"
        Me.cmbFN.Size = New System.Drawing.Size(257, 21)
        Me.cmbFN.TabIndex = 36
        '
        'lblFO
        '
        Me.lblFO.AutoSize = True
        Me.lblFO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFO.ForeColor = System.Drawing.Color.White
        Me.lblFO.Location = New System.Drawing.Point(12, 9)
        Me.lblFO.Name = "lblFO"
        Me.lblFO.Size = New System.Drawing.Size(58, 14)
        Me.lblFO.TabIndex = 39
        Me.lblFO.Text = "Filter On"
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.cmdSubmit)
        Me.GB2.Controls.Add(Me.DataGrid2)
        Me.GB2.Controls.Add(Me.lblLoad)
        Me.GB2.Controls.Add(Me.txtLoad)
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.ForeColor = System.Drawing.Color.Yellow
        Me.GB2.Location = New System.Drawing.Point(4, 472)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(1021, 225)
        Me.GB2.TabIndex = 47
        Me.GB2.TabStop = False
        Me.GB2.Text = "Load"
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(564, 12)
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
        Me.DataGrid2.Location = New System.Drawing.Point(6, 40)
        Me.DataGrid2.Name = "DataGrid2"
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.DataGrid2.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGrid2.Size = New System.Drawing.Size(1009, 179)
        Me.DataGrid2.TabIndex = 41
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad.ForeColor = System.Drawing.Color.White
        Me.lblLoad.Location = New System.Drawing.Point(293, 16)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.Size = New System.Drawing.Size(170, 14)
        Me.lblLoad.TabIndex = 38
        Me.lblLoad.Text = "Show me the load of (FID)"
        '
        'txtLoad
        '
        Me.txtLoad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoad.Location = New System.Drawing.Point(469, 12)
        Me.txtLoad.Name = "txtLoad"
        Me.txtLoad.Size = New System.Drawing.Size(89, 22)
        Me.txtLoad.TabIndex = 40
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Maroon
        Me.cmdUpdate.Location = New System.Drawing.Point(520, 444)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(88, 22)
        Me.cmdUpdate.TabIndex = 49
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'AnswerSheets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.DataGrid3)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.lst2)
        Me.Controls.Add(Me.cmbFN)
        Me.Controls.Add(Me.lblFO)
        Me.MaximizeBox = False
        Me.Name = "AnswerSheets"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AnswerSheets"
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents lst2 As System.Windows.Forms.ListBox
    Friend WithEvents cmbFN As System.Windows.Forms.ComboBox
    Friend WithEvents lblFO As System.Windows.Forms.Label
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents lblLoad As System.Windows.Forms.Label
    Friend WithEvents txtLoad As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
End Class
