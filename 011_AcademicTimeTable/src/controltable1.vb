' Holds the control and state fields of the controltable1 Windows Forms form, which is one part of
' a partial class marked as designer generated. The controls are declared WithEvents, so any
' Handles clause attaches to whichever control a field currently holds. The DataRow, flag and
' counter fields keep state that the form's members share between calls.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Exception
Imports System.Data.Common
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class controltable1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls, not only this form.
    ''' Because they are WithEvents, assigning a new control to a field moves any Handles-bound
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents dtp4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lstudy2 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents csname As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents csccode2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents clinkprev As System.Windows.Forms.ComboBox
    Friend WithEvents cconceptcode As System.Windows.Forms.ComboBox
    Friend WithEvents ctpdesc As System.Windows.Forms.ComboBox
    Friend WithEvents cclass As System.Windows.Forms.ComboBox
    Friend WithEvents csccode As System.Windows.Forms.ComboBox
    Friend WithEvents clevel As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cplot As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Lerror As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Gfindreplace As System.Windows.Forms.GroupBox
    Friend WithEvents Bfindreplace As System.Windows.Forms.Button
    Friend WithEvents treplace As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tfind As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents S5 As System.Windows.Forms.Label
    Friend WithEvents S1 As System.Windows.Forms.Label
    Friend WithEvents S4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents S3 As System.Windows.Forms.Label
    Friend WithEvents S2 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents SlotlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' At class level Dim declares a Private field. This grid is not WithEvents, so Handles clauses
    ''' cannot bind its events and only AddHandler can attach them. It is Nothing until assigned.
    ''' </summary>
    Dim DG As DataGridView

    ''' <summary>
    ''' Both flags are typed Object, so they accept a value of any type and start as Nothing.
    ''' Readers must not assume a Boolean default of False, and any test on them is checked only at
    ''' run time.
    ''' </summary>
    Dim addflag As Object
    Dim rowaddflag As Object

    ''' <summary>
    ''' Holds an Exception instance and stays Nothing until code assigns one.
    ''' </summary>
    Dim en As Exception
  
    ''' <summary>
    ''' These public Integer fields are each zero on a new instance until set. Any code holding a
    ''' reference to the form can change them.
    ''' </summary>
    Public rbcount As Integer

    Public gbcount As Integer

    Public cbcount As Integer

    ''' <summary>
    ''' These tool strip items are WithEvents too, so Handles clauses can bind their events
    ''' directly.
    ''' </summary>
    Friend WithEvents tsmenuitem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents dDButton As System.Windows.Forms.ToolStripDropDownButton

    Friend WithEvents dropDown As System.Windows.Forms.ToolStripDropDown

    Friend WithEvents buttonPrg As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Shared means one row is held for every instance of controltable1 and outlives any single
    ''' form. It stays Nothing until assigned, and every open form reads and overwrites the same
    ''' value.
    ''' </summary>
    Public Shared dsrMaster As DataRow

    ''' <summary>
    ''' Public instance rows that code outside the form can read or replace. Each starts as Nothing.
    ''' </summary>
    Public dsrMaster1 As DataRow

    Public dsrMaster2 As DataRow

    Public dsredit As DataRow

    ''' <summary>
    ''' Private rows visible only inside this class. Each starts as Nothing, so reading a column
    ''' before a row is assigned throws NullReferenceException.
    ''' </summary>
    Private dsredit1 As DataRow

    Private dsrClient1 As DataRow

    Private dsrClient2 As DataRow

    Private dsrClient3 As DataRow

    Private dsredit2 As DataRow

    Private dsredit3 As DataRow

    Private dsredit4 As DataRow

    Private dsredit5 As DataRow

End Class
