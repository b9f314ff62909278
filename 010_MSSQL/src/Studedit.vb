' Declares the controls of a Windows Forms dialog as Friend WithEvents fields of a
' designer-generated partial class. The controls include labels, two tab pages with group boxes, a
' table layout, numbered text and combo boxes, a pair of radio buttons, a date picker, buttons and
' panels. The constructor runs InitializeComponent before anything else. Dispose releases the
' components container and then lets the base Form release its own resources.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class studedit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, handlers declared with Handles attach to whatever
    ''' control a field currently holds. Assigning a new control to one of them moves those handlers
    ''' to it.
    ''' </summary>
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The TextBoxes p5 to p12 and the ComboBoxes c5 to c12 use the same range of suffixes, 5
    ''' through 12, so code that walks them by number must stay within that range.
    ''' </summary>
    Friend WithEvents p12 As System.Windows.Forms.TextBox
    Friend WithEvents p11 As System.Windows.Forms.TextBox
    Friend WithEvents p10 As System.Windows.Forms.TextBox
    Friend WithEvents p9 As System.Windows.Forms.TextBox
    Friend WithEvents p8 As System.Windows.Forms.TextBox
    Friend WithEvents c8 As System.Windows.Forms.ComboBox
    Friend WithEvents p7 As System.Windows.Forms.TextBox
    Friend WithEvents p6 As System.Windows.Forms.TextBox
    Friend WithEvents c6 As System.Windows.Forms.ComboBox
    Friend WithEvents c5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents p5 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents c7 As System.Windows.Forms.ComboBox
    Friend WithEvents c9 As System.Windows.Forms.ComboBox
    Friend WithEvents c10 As System.Windows.Forms.ComboBox
    Friend WithEvents c11 As System.Windows.Forms.ComboBox
    Friend WithEvents c12 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbt As System.Windows.Forms.TextBox
    Friend WithEvents tmt As System.Windows.Forms.TextBox
    Friend WithEvents tct As System.Windows.Forms.TextBox
    Friend WithEvents tpt As System.Windows.Forms.TextBox
    Friend WithEvents tregby As System.Windows.Forms.TextBox
    Friend WithEvents tschcity As System.Windows.Forms.TextBox
    Friend WithEvents tschadd As System.Windows.Forms.TextBox
    Friend WithEvents tschname As System.Windows.Forms.TextBox
    Friend WithEvents tschid As System.Windows.Forms.TextBox
    ''' <summary>
    ''' WinForms keeps RadioButtons mutually exclusive only within the same parent container, so
    ''' these two give a single choice only while they share one.
    ''' </summary>
    Friend WithEvents Female As System.Windows.Forms.RadioButton
    Friend WithEvents male As System.Windows.Forms.RadioButton
    Friend WithEvents dob1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Leno As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel

    ''' <summary>
    ''' At class level Dim makes this field Private to the form. Its Object type means any member
    ''' access on it is late-bound and checked only at run time.
    ''' </summary>
    Dim rights As Object

    ''' <summary>
    ''' Fields declared above start as Nothing, so code that reads the controls belongs after the
    ''' InitializeComponent call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call, which is the only time
        ' managed objects may be touched. The components field can be Nothing, so it is checked
        ' before use.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs on every path, whether or not components existed, so the form's own
        ' handle and child controls are always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
