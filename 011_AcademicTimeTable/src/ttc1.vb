' Declares the fields of a partial Windows Forms form class: the labels, tab pages, group boxes,
' panels, list boxes, text boxes, combo boxes, grids and buttons it shows, plus tool-strip items
' and DataRow fields that each hold one record. The imports bring in Crystal Reports types and
' both the SQL Server and OLE DB data providers for the class to use. The shared DataRow fields
' hold one value common to every instance, while the other DataRow fields belong to a single form.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ttc1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field hooks up any handler whose Handles clause names it at the moment the
    ''' field is assigned. Putting a different control into the field moves those handlers to the
    ''' new control and detaches them from the old one. Friend access lets other code in the same
    ''' assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents sshort As System.Windows.Forms.Label
    Friend WithEvents scname As System.Windows.Forms.Label
    Friend WithEvents strno As System.Windows.Forms.Label
    Friend WithEvents sccode As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents S4 As System.Windows.Forms.Label
    Friend WithEvents S2 As System.Windows.Forms.Label
    Friend WithEvents S5 As System.Windows.Forms.Label
    Friend WithEvents S1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The form has two grids here, DataGridView1 and DataGridView2, and a separate DG field below.
    ''' Only these two can be targets of Handles clauses.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents S3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox17 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox18 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox56 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents cpc As System.Windows.Forms.ComboBox
    Friend WithEvents cpn As System.Windows.Forms.ComboBox
    Friend WithEvents thrs As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents ctl As System.Windows.Forms.ComboBox
    Friend WithEvents Button30 As System.Windows.Forms.Button

#End Region

    ''' <summary>
    ''' A class-level Dim is private to the form. Because DG is not declared WithEvents, events on
    ''' whatever grid it points to can be handled only through AddHandler.
    ''' </summary>
    Dim DG As DataGridView
    ''' <summary>
    ''' Both flags are typed Object, so they can hold a value of any type. Comparisons and
    ''' arithmetic on them are resolved at run time rather than checked by the compiler.
    ''' </summary>
    Dim addflag As Object
    Dim rowaddflag As Object
    ''' <summary>
    ''' Whatever exception is stored here stays referenced until the field is reassigned or the form
    ''' is released.
    ''' </summary>
    Dim en As Exception
    ''' <summary>
    ''' Shared means there is one row for all ttc1 instances, reachable as ttc1.dsrMaster without an
    ''' instance. It keeps its value after a form closes, until something reassigns it.
    ''' </summary>
    Public Shared dsrMaster As DataRow
    ''' <summary>
    ''' All three counters are Integer fields declared in one statement, and each starts at 0 when a
    ''' form is created.
    ''' </summary>
    Public rbcount, gbcount, cbcount As Integer
    ' the record source...
    ''' <summary>
    ''' A DataRow stays tied to the table it came from. If dsMaster1 is replaced by a new DataSet,
    ''' this row still belongs to the old table, and an Update on the new DataSet does not write
    ''' edits made through it.
    ''' </summary>
    Public dsrMaster1 As DataRow
    ' the record source...
    Public dsrMaster2 As DataRow
    ' the record source...
    Public dsrMaster3 As DataRow
    ' the record source...
    Public dsrMaster4 As DataRow

    ' the record source...
    Public dsredit As DataRow
    ''' <summary>
    ''' Unlike dsredit, this row is private, so only code inside ttc1 can read or replace it.
    ''' </summary>
    Private dsredit1 As DataRow
    ''' <summary>
    ''' These tool-strip fields are WithEvents but start as Nothing. Handlers bound to them by
    ''' Handles do not fire until each field is assigned an actual item.
    ''' </summary>
    Friend WithEvents tsmenuitem As ToolStripMenuItem
    Friend WithEvents dDButton As ToolStripDropDownButton
    Friend WithEvents dropDown As ToolStripDropDown
    Friend WithEvents buttonPrg As ToolStripButton

    ''' <summary>
    ''' Like dsrMaster, this row is a single shared value for every ttc1 instance and persists
    ''' across forms until reassigned.
    ''' </summary>
    Public Shared dsrClient As DataRow

End Class
