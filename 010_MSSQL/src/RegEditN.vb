' Declares the state of a Windows Form: its labels, text boxes, group boxes, panels and buttons,
' plus typed datasets, table adapters, binding sources and a print document, all as Friend
' WithEvents fields. Because they are WithEvents, any method in the partial class can attach to
' their events with a Handles clause, and code elsewhere in the assembly can reach them. After the
' controls come plain dates, strings and integers, most of them Public, which hold values outside
' the controls. None of them is set here, so each keeps its type's default until other code
' assigns it.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RegEditN
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The five labels are declared out of numeric order. They are read only through these names,
    ''' so their order here has no effect.
    ''' </summary>
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each text box exposes its value through its Text property. These twelve fields hold no
    ''' separate copy of what the user typed.
    ''' </summary>
    Friend WithEvents foffa2 As System.Windows.Forms.TextBox
    Friend WithEvents foffa1 As System.Windows.Forms.TextBox
    Friend WithEvents forg As System.Windows.Forms.TextBox
    Friend WithEvents fdesig As System.Windows.Forms.TextBox
    Friend WithEvents foffa3 As System.Windows.Forms.TextBox
    Friend WithEvents focc As System.Windows.Forms.TextBox
    Friend WithEvents fphone As System.Windows.Forms.TextBox
    Friend WithEvents facd As System.Windows.Forms.TextBox
    Friend WithEvents fmob As System.Windows.Forms.TextBox
    Friend WithEvents foffextn As System.Windows.Forms.TextBox
    Friend WithEvents foffphone As System.Windows.Forms.TextBox
    Friend WithEvents femail As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents regnobox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The nineteen labels run from r19 down to r1. Code that walks them by number must name each
    ''' field, because they are not held in an array.
    ''' </summary>
    Friend WithEvents r19 As System.Windows.Forms.Label
    Friend WithEvents r18 As System.Windows.Forms.Label
    Friend WithEvents r17 As System.Windows.Forms.Label
    Friend WithEvents r16 As System.Windows.Forms.Label
    Friend WithEvents r15 As System.Windows.Forms.Label
    Friend WithEvents r14 As System.Windows.Forms.Label
    Friend WithEvents r13 As System.Windows.Forms.Label
    Friend WithEvents r12 As System.Windows.Forms.Label
    Friend WithEvents r11 As System.Windows.Forms.Label
    Friend WithEvents r10 As System.Windows.Forms.Label
    Friend WithEvents r9 As System.Windows.Forms.Label
    Friend WithEvents r8 As System.Windows.Forms.Label
    Friend WithEvents r7 As System.Windows.Forms.Label
    Friend WithEvents r6 As System.Windows.Forms.Label
    Friend WithEvents r5 As System.Windows.Forms.Label
    Friend WithEvents r4 As System.Windows.Forms.Label
    Friend WithEvents r3 As System.Windows.Forms.Label
    Friend WithEvents r2 As System.Windows.Forms.Label
    Friend WithEvents r1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents tform As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents peno As System.Windows.Forms.TextBox
    Friend WithEvents pmob As System.Windows.Forms.TextBox
    Friend WithEvents prno As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each typed dataset is a separate class. A table adapter can only fill tables of the dataset
    ''' type it was generated for, so an adapter and the dataset it fills must come from the same
    ''' numbered family.
    ''' </summary>
    Friend WithEvents SovereignDataSet8 As MSSQL.sovereignDataSet8
    Friend WithEvents RegAddressesQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SovereignDataSet9 As MSSQL.sovereignDataSet9
    ''' <summary>
    ''' The namespace of an adapter fixes its dataset. For example, StudycentresQTableAdapter
    ''' belongs to sovereignDataSet9 even though its name sits beside the sovereignDataSet7 fields.
    ''' </summary>
    Friend WithEvents RegAddressesQTableAdapter As MSSQL.sovereignDataSet8TableAdapters.RegAddressesQTableAdapter
    Friend WithEvents ProgramsQTableAdapter As MSSQL.sovereignDataSet7TableAdapters.programsQTableAdapter
    Friend WithEvents SovereignDataSet7 As MSSQL.sovereignDataSet7
    Friend WithEvents StudycentresQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProgramsQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents StudycentresQTableAdapter As MSSQL.sovereignDataSet9TableAdapters.studycentresQTableAdapter
    ''' <summary>
    ''' PrintDocument raises PrintPage once for each page. Drawing happens only in a handler for
    ''' that event.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TestcentresQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SovereignDataSet10 As MSSQL.sovereignDataSet10
    Friend WithEvents SovereignDataSet13 As MSSQL.sovereignDataSet13
    Friend WithEvents TestPlansTableAdapter As MSSQL.sovereignDataSet13TableAdapters.TestPlansTableAdapter
    Friend WithEvents TestcentresQTableAdapter As MSSQL.sovereignDataSet10TableAdapters.testcentresQTableAdapter
    Friend WithEvents TestPlansBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents StatesTableAdapter As MSSQL.sovereignDataSet2TableAdapters.StatesTableAdapter
    Friend WithEvents reghis As System.Windows.Forms.TextBox
    Friend WithEvents prebno As System.Windows.Forms.TextBox
    Friend WithEvents szonecode As System.Windows.Forms.TextBox
    Friend WithEvents txtbdate As System.Windows.Forms.TextBox
    Friend WithEvents txttrno As System.Windows.Forms.TextBox
    Friend WithEvents Button12 As System.Windows.Forms.Button

    ''' <summary>
    ''' A Dim at class level is Private. These two Booleans start False.
    ''' </summary>
    Dim v_scheduleid As Boolean
    Dim nreg As Boolean
    ''' <summary>
    ''' Date fields start at the minimum Date value, not Nothing. Checking them for Nothing cannot
    ''' tell whether they were ever set.
    ''' </summary>
    Public tdate As Date
    Public dob As Date
    Public insdt As Date
    Public rc As String
    Public tc As String
    Public sc As String
    Public pc As String
    Public cl As String
    Public cmob As String
    Public cpin As String
    Public ppin As String
    Public lpin As String
    Public spin As String
    Public schid As String
    Public insno As String
    Public regno As String
    Public reason As String
    ''' <summary>
    ''' Integer fields start at zero. A sum such as tamt stays 0 until something adds to it.
    ''' </summary>
    Public amount As Integer
    Public tamt As Integer
    Public sq1 As Integer
    Public cd As Integer
    Public ff As Integer
    Public tf As Integer
    Public pname As String
    Public tcname As String
    Public ccname As String
    Public rcname As String
    Public cc As String
    Public pnamef As String
    Public tcnamef As String
    Public rcnamef As String
    ''' <summary>
    ''' Type is a reserved word in Visual Basic, so the brackets are needed to use it as a field
    ''' name.
    ''' </summary>
    Public [type] As String
    Public plan As String
    Public acname As String
    ''' <summary>
    ''' With no As clause, sid is typed Object. Values stored in it are boxed, and calls on it are
    ''' resolved only at run time.
    ''' </summary>
    Dim sid
    ''' <summary>
    ''' All four names on this line are Public Object fields.
    ''' </summary>
    Public type1, regno1, wc1, button


End Class
