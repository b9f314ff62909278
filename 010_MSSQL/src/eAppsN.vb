' Declares the fields of a Windows Forms form, eAppsN, as a partial class: its child controls and
' a set of public variables. Each control is declared WithEvents, so methods of the class can
' handle that control's events through Handles clauses on the field. The public variables have no
' initializers, so each one starts at its type's default value until code assigns it. Because they
' are Public instance fields, any code holding a reference to a form instance can read or write
' them, and each open form keeps its own copies.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class eAppsN
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the same assembly. WithEvents wraps the
    ''' field in a property, so assigning a new control to it detaches Handles-bound handlers from
    ''' the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pmob As System.Windows.Forms.TextBox
    Friend WithEvents prno As System.Windows.Forms.TextBox
    Friend WithEvents peno As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents tform As System.Windows.Forms.TextBox
    Friend WithEvents regnobox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Nineteen labels, r1 through r19, are declared here highest number first. Declaration order
    ''' alone sets neither their layout nor their tab order.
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
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The field is named s, the same as the Public field sc minus its last letter; the two are
    ''' separate members and do not share a value.
    ''' </summary>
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
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents p4 As System.Windows.Forms.TextBox
    Friend WithEvents p2 As System.Windows.Forms.TextBox
    Friend WithEvents p3 As System.Windows.Forms.TextBox
    Friend WithEvents p1 As System.Windows.Forms.TextBox
    Friend WithEvents c2 As System.Windows.Forms.TextBox
    Friend WithEvents c1 As System.Windows.Forms.TextBox
    Friend WithEvents s2 As System.Windows.Forms.TextBox
    Friend WithEvents s1 As System.Windows.Forms.TextBox
    Friend WithEvents re2 As System.Windows.Forms.TextBox
    Friend WithEvents re1 As System.Windows.Forms.TextBox
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents m2 As System.Windows.Forms.TextBox
    Friend WithEvents m1 As System.Windows.Forms.TextBox
    Friend WithEvents lp4 As System.Windows.Forms.TextBox
    Friend WithEvents lp3 As System.Windows.Forms.TextBox
    Friend WithEvents lp2 As System.Windows.Forms.TextBox
    Friend WithEvents lp1 As System.Windows.Forms.TextBox
    Friend WithEvents lp6 As System.Windows.Forms.TextBox
    Friend WithEvents lp5 As System.Windows.Forms.TextBox
    Friend WithEvents la1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cphone As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents gname As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents tbio As System.Windows.Forms.TextBox
    Friend WithEvents tmat As System.Windows.Forms.TextBox
    Friend WithEvents tche As System.Windows.Forms.TextBox
    Friend WithEvents tphy As System.Windows.Forms.TextBox
    Friend WithEvents tprince As System.Windows.Forms.TextBox
    Friend WithEvents scity As System.Windows.Forms.TextBox
    Friend WithEvents sadd As System.Windows.Forms.TextBox
    Friend WithEvents sname As System.Windows.Forms.TextBox
    ''' <summary>
    ''' cboard is one of only two ComboBox fields, the other being sstate. Unlike the TextBox
    ''' fields, a combo box can take its value either from its item list or from typed text,
    ''' depending on its DropDownStyle.
    ''' </summary>
    Friend WithEvents cboard As System.Windows.Forms.ComboBox
    Friend WithEvents sp4 As System.Windows.Forms.TextBox
    Friend WithEvents sp3 As System.Windows.Forms.TextBox
    Friend WithEvents sp2 As System.Windows.Forms.TextBox
    Friend WithEvents sp1 As System.Windows.Forms.TextBox
    Friend WithEvents sp6 As System.Windows.Forms.TextBox
    Friend WithEvents sp5 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents sstate As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents szonecode As System.Windows.Forms.TextBox

    ''' <summary>
    ''' cale has no As clause, so it is typed Object. This compiles only while Option Strict is Off,
    ''' and any use of it is late-bound.
    ''' </summary>
    Public cale
    ''' <summary>
    ''' One As clause covers all three names, so tdate, dob and insdt are each a DateTime. Until
    ''' assigned, each holds DateTime.MinValue rather than Nothing, so an unset date cannot be told
    ''' apart by a null test.
    ''' </summary>
    Public tdate, dob, insdt As DateTime
    ''' <summary>
    ''' All ten names share the String type and start as Nothing. The VB = operator treats Nothing
    ''' and a zero-length string as equal, but calling an instance method such as Trim on an
    ''' unassigned field throws NullReferenceException.
    ''' </summary>
    Public rc, tc, sc, pc, cl, cmob, cpin, ppin, lpin, spin As String
    Public schid, insno, regno, reason As String
    ''' <summary>
    ''' amount and tamt start at zero. With the default VB project setting, arithmetic on them that
    ''' passes Integer.MaxValue throws OverflowException instead of wrapping.
    ''' </summary>
    Public amount, tamt As Integer
    ''' <summary>
    ''' sq1, cd, ff and tf are four Integer fields that also start at zero. With no initializer
    ''' here, zero is also the value they keep if no code sets them.
    ''' </summary>
    Public sq1, cd, ff, tf As Integer
    Public pname, tcname, ccname, rcname, cc, pnamef, tcnamef, rcnamef As String
    Public type, plan As String
    Public acname As String
    ''' <summary>
    ''' ecode is typed Object, so it can hold a value of any type, and member calls on it are
    ''' resolved only at run time.
    ''' </summary>
    Public ecode As Object
    ''' <summary>
    ''' sid is the only Private field in this list of variables. Code outside the class cannot reach
    ''' it, unlike every Public field around it.
    ''' </summary>
    Private sid As Object
    ''' <summary>
    ''' All four names are typed Object. The field named button differs from the
    ''' System.Windows.Forms.Button type only in letter case, and VB names are case-insensitive.
    ''' Inside the class, an unqualified Button may therefore bind to this field instead of the
    ''' type, which is why the control declarations above spell out the full type name.
    ''' </summary>
    Public type1, regno1, wc1, button As Object

End Class
