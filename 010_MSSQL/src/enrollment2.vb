' Designer half of a partial Windows Forms class: it declares the form's controls as WithEvents
' fields, keeps a few untyped form-level values and financial-year integers, and releases its
' component container on disposal. The constructor calls InitializeComponent first, so the control
' fields are set before any other code on the form touches them. Fields declared here are shared
' by every part of the partial class.
Imports Microsoft.Office.Interop.Excel
Imports MSSQL.classdata
Imports System.Windows.Forms.DataVisualization.Charting
Imports MySql.Data.MySqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class enrollment2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call, not during finalization, so
        ' managed components are released only in that case; components stays Nothing when no
        ' component registered a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not components existed, so the base Form still releases its window
        ' handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgcollections As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents groupbox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Input boxes and combo boxes from here on are read and written by name elsewhere in the
    ''' class, so renaming one means updating every reference.
    ''' </summary>
    Friend WithEvents insno As System.Windows.Forms.TextBox
    Friend WithEvents receipt As System.Windows.Forms.TextBox
    Friend WithEvents insid As System.Windows.Forms.TextBox
    Friend WithEvents cc As System.Windows.Forms.TextBox
    Friend WithEvents eby As System.Windows.Forms.TextBox
    Friend WithEvents insstat As System.Windows.Forms.TextBox
    Friend WithEvents instax As System.Windows.Forms.TextBox
    Friend WithEvents insdue As System.Windows.Forms.TextBox
    Friend WithEvents insamt As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Two grids are declared, dgcollections and payments, each inside its own group box.
    ''' </summary>
    Friend WithEvents payments As System.Windows.Forms.DataGridView
    Friend WithEvents dated As System.Windows.Forms.DateTimePicker
    Friend WithEvents clearing As System.Windows.Forms.ComboBox
    Friend WithEvents insmode As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents feeheadsdg As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents atb As System.Windows.Forms.Label
    Friend WithEvents ab As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ac As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents stt As System.Windows.Forms.TextBox
    Friend WithEvents accname As System.Windows.Forms.ComboBox
    Friend WithEvents acccat As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents drawn As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cfhead As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lrefund As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Lrefund1 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel

#Region "variables"
    ''' <summary>
    ''' These fields have no As clause, so they are typed Object and accept any value; that compiles
    ''' only while Option Strict is Off, and every use relies on late binding.
    ''' </summary>
    Public startingpt
    Public RECEIVE
    Dim pdcno
    Dim drfrom
    Dim refnd
    Dim WC

    ''' <summary>
    ''' Created once when the form instance is built and kept for the form's lifetime, not recreated
    ''' per call.
    ''' </summary>
    Dim report1 As New Instruments

    ''' <summary>
    ''' Being a field, it gets no type inference: it is an Object holding a boxed False, so
    ''' comparisons against it are late-bound.
    ''' </summary>
    Dim addused = False

#End Region

#Region "List Financial Year"
    ''' <summary>
    ''' These Integer fields start at 0 until assigned, so 0 is what code sees before any
    ''' financial-year value is stored.
    ''' </summary>
    Private currentFY As Integer
    Private calculatedFY As Integer
    Private FYerrorcode As Integer

#End Region

    ''' <summary>
    ''' InitializeComponent must run before anything reads the WithEvents fields, which are Nothing
    ''' until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
