' Declares the fields of a Windows Forms form class: labels, text boxes, combo boxes, buttons,
' panels and group boxes, a print document, several typed data sets with their table adapters and
' binding sources, and a block of public working fields. The controls are Friend WithEvents, so
' any code in the assembly can reach them, and handler methods can attach to their events through
' Handles clauses. The data components come in sets: a typed data set holds tables, a table
' adapter of the matching generated namespace fills them, and a binding source can link a table to
' controls. The fields at the end carry no logic; each holds its type's default value until some
' code assigns it.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class offreg
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one of them detaches
    ''' Handles-bound handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lmark As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lclass As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents s As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.TextBox
    Friend WithEvents b3 As System.Windows.Forms.TextBox
    Friend WithEvents b2 As System.Windows.Forms.TextBox
    Friend WithEvents b1 As System.Windows.Forms.TextBox
    Friend WithEvents b8 As System.Windows.Forms.TextBox
    Friend WithEvents b6 As System.Windows.Forms.TextBox
    Friend WithEvents b7 As System.Windows.Forms.TextBox
    Friend WithEvents b5 As System.Windows.Forms.TextBox
    Friend WithEvents fname As System.Windows.Forms.TextBox
    Friend WithEvents cname As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ccity As System.Windows.Forms.TextBox
    Friend WithEvents state As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents pcity As System.Windows.Forms.TextBox
    Friend WithEvents pstate As System.Windows.Forms.ComboBox
    Friend WithEvents pa2 As System.Windows.Forms.TextBox
    Friend WithEvents pphone As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents pp4 As System.Windows.Forms.TextBox
    Friend WithEvents pp3 As System.Windows.Forms.TextBox
    Friend WithEvents pp2 As System.Windows.Forms.TextBox
    Friend WithEvents pp1 As System.Windows.Forms.TextBox
    Friend WithEvents pp6 As System.Windows.Forms.TextBox
    Friend WithEvents pp5 As System.Windows.Forms.TextBox
    Friend WithEvents pa1 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents add2 As System.Windows.Forms.TextBox
    Friend WithEvents phone As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ap4 As System.Windows.Forms.TextBox
    Friend WithEvents ap3 As System.Windows.Forms.TextBox
    Friend WithEvents ap2 As System.Windows.Forms.TextBox
    Friend WithEvents ap1 As System.Windows.Forms.TextBox
    Friend WithEvents ap6 As System.Windows.Forms.TextBox
    Friend WithEvents ap5 As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The fields mob1 to mob10 are ten separate TextBox controls. They are declared out of numeric
    ''' order, but declaration order sets neither tab order nor layout; both come from each
    ''' control's own properties.
    ''' </summary>
    Friend WithEvents mob10 As System.Windows.Forms.TextBox
    Friend WithEvents mob9 As System.Windows.Forms.TextBox
    Friend WithEvents mob8 As System.Windows.Forms.TextBox
    Friend WithEvents mob6 As System.Windows.Forms.TextBox
    Friend WithEvents mob7 As System.Windows.Forms.TextBox
    Friend WithEvents mob5 As System.Windows.Forms.TextBox
    Friend WithEvents mob4 As System.Windows.Forms.TextBox
    Friend WithEvents mob2 As System.Windows.Forms.TextBox
    Friend WithEvents mob3 As System.Windows.Forms.TextBox
    Friend WithEvents mob1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents cboard As System.Windows.Forms.ComboBox
    Friend WithEvents sp4 As System.Windows.Forms.TextBox
    Friend WithEvents sp3 As System.Windows.Forms.TextBox
    Friend WithEvents sp2 As System.Windows.Forms.TextBox
    Friend WithEvents sp1 As System.Windows.Forms.TextBox
    Friend WithEvents sp6 As System.Windows.Forms.TextBox
    Friend WithEvents sp5 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents sname As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cbank As System.Windows.Forms.ComboBox
    Friend WithEvents cmode As System.Windows.Forms.ComboBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents i4 As System.Windows.Forms.TextBox
    Friend WithEvents i3 As System.Windows.Forms.TextBox
    Friend WithEvents i2 As System.Windows.Forms.TextBox
    Friend WithEvents i1 As System.Windows.Forms.TextBox
    Friend WithEvents i8 As System.Windows.Forms.TextBox
    Friend WithEvents i6 As System.Windows.Forms.TextBox
    Friend WithEvents i7 As System.Windows.Forms.TextBox
    Friend WithEvents i5 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents famount As System.Windows.Forms.TextBox
    Friend WithEvents n10 As System.Windows.Forms.TextBox
    Friend WithEvents n9 As System.Windows.Forms.TextBox
    Friend WithEvents n8 As System.Windows.Forms.TextBox
    Friend WithEvents n6 As System.Windows.Forms.TextBox
    Friend WithEvents n7 As System.Windows.Forms.TextBox
    Friend WithEvents n5 As System.Windows.Forms.TextBox
    Friend WithEvents n4 As System.Windows.Forms.TextBox
    Friend WithEvents n2 As System.Windows.Forms.TextBox
    Friend WithEvents n3 As System.Windows.Forms.TextBox
    Friend WithEvents n1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each sovereignDataSetN type is a separate typed data set class, and each field is its own
    ''' in-memory copy, so rows loaded into one instance are not visible through another.
    ''' </summary>
    Friend WithEvents SovereignDataSet2 As sovereignDataSet2
    Friend WithEvents StatesBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The adapter type comes from sovereignDataSet4TableAdapters, so its Fill works on a table of
    ''' the sovereignDataSet4 type (SovereignDataSet4 below), not the sovereignDataSet2 instance
    ''' declared just above.
    ''' </summary>
    Friend WithEvents BanksTableAdapter As sovereignDataSet4TableAdapters.banksTableAdapter
    ''' <summary>
    ''' There are two binding sources for states. A BindingSource keeps one current position, so two
    ''' controls bound to the same source would change selection together.
    ''' </summary>
    Friend WithEvents StatesBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents SovereignDataSet3 As sovereignDataSet3
    ''' <summary>
    ''' StatesTableAdapter and StatesTableAdapter1 come from different generated namespaces,
    ''' sovereignDataSet2 and sovereignDataSet3, so each fills only the States table of its own data
    ''' set type.
    ''' </summary>
    Friend WithEvents StatesTableAdapter As sovereignDataSet2TableAdapters.StatesTableAdapter
    Friend WithEvents SovereignDataSet4 As sovereignDataSet4
    Friend WithEvents StatesTableAdapter1 As sovereignDataSet3TableAdapters.StatesTableAdapter
    Friend WithEvents SovereignDataSet5 As sovereignDataSet5
    Friend WithEvents BoardsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BoardsTableAdapter As sovereignDataSet5TableAdapters.boardsTableAdapter
    Friend WithEvents SovereignDataSet7 As sovereignDataSet7
    Friend WithEvents ProgramsQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TestPlansTableAdapter As sovereignDataSet13TableAdapters.TestPlansTableAdapter
    Friend WithEvents TestPlansBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SovereignDataSet13 As sovereignDataSet13
    ''' <summary>
    ''' Calling Print on a PrintDocument raises PrintPage once per page for as long as the handler
    ''' leaves e.HasMorePages True, so a handler that never sets it False keeps printing pages.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' ProgramsDataSet1 is of type programsDataSet, a different class from sovereignDataSet7, the
    ''' data set that ProgramsQTableAdapter's namespace ties it to.
    ''' </summary>
    Friend WithEvents ProgramsDataSet1 As programsDataSet
    ''' <summary>
    ''' The adapters follow the same pairing: testcentresQ belongs to sovereignDataSet10,
    ''' studycentresQ to sovereignDataSet9, RegAddressesQ to sovereignDataSet8, TestPlans to
    ''' sovereignDataSet13 and boards to sovereignDataSet5.
    ''' </summary>
    Friend WithEvents TestcentresQTableAdapter As sovereignDataSet10TableAdapters.testcentresQTableAdapter
    Friend WithEvents TestcentresQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SovereignDataSet10 As sovereignDataSet10
    Friend WithEvents BanksBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents StudycentresQTableAdapter As sovereignDataSet9TableAdapters.studycentresQTableAdapter
    Friend WithEvents StudycentresQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SovereignDataSet9 As sovereignDataSet9
    Friend WithEvents RegAddressesQTableAdapter As sovereignDataSet8TableAdapters.RegAddressesQTableAdapter
    Friend WithEvents RegAddressesQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SovereignDataSet8 As sovereignDataSet8
    Friend WithEvents ProgramsQTableAdapter As sovereignDataSet7TableAdapters.programsQTableAdapter

    ''' <summary>
    ''' An Object field can hold any value. Member calls on it bind at run time, which is allowed
    ''' only with Option Strict Off, so a misspelled member fails with MissingMemberException only
    ''' when the line runs.
    ''' </summary>
    Public cale As Object
    ''' <summary>
    ''' A Date field starts at Date.MinValue, not today, so reading it before any assignment
    ''' compares against that minimum.
    ''' </summary>
    Public tdate As Date
    ''' <summary>
    ''' In a VB.NET declaration list, the As clause applies to every name before it, so dob and
    ''' insdt are both Date.
    ''' </summary>
    Public dob, insdt As Date
    ''' <summary>
    ''' All twelve names are String and start as Nothing. Joining with &amp; treats Nothing as an
    ''' empty string, but calling a member such as Trim or Length on one that was never assigned
    ''' throws NullReferenceException.
    ''' </summary>
    Public rc, tc, sc, pc, cl, spin, cmob, cpin, ppin, insno, regno, reason As String
    ''' <summary>
    ''' Integer is 32-bit and starts at 0. With the default overflow checks, tamt = 2,000,000,000
    ''' plus amount = 200,000,000 gives 2,200,000,000, which is above 2,147,483,647, so VB throws
    ''' OverflowException. Assigning a String such as "12.5" converts with banker's rounding to 12,
    ''' while "13.5" becomes 14.
    ''' </summary>
    Public amount, tamt, sq1, cd, ff, schid, tf As Integer
    ''' <summary>
    ''' These are also Strings that stay Nothing until assigned. Each is public, so another form
    ''' holding an offreg reference can set it before this form reads it.
    ''' </summary>
    Public pname, tcname, ccname, rcname, cc As String
    Public pnamef, tcnamef, rcnamef As String
    Public type, plan As String
    Public acname As String
    Public ecode As Object
    ''' <summary>
    ''' Private, unlike the fields around it, so only code inside offreg can read or change sid.
    ''' </summary>
    Private sid As Object
    ''' <summary>
    ''' VB names are case-insensitive, so inside this class an unqualified button or Button resolves
    ''' to this Object field. The controls above name their type in full as
    ''' System.Windows.Forms.Button.
    ''' </summary>
    Public type1, regno1, wc1, button As Object
    ''' <summary>
    ''' Private Object field, so only code inside offreg can reach samples, and any member access on
    ''' it is late-bound.
    ''' </summary>
    Private samples As Object

End Class
