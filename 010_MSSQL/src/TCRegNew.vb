' Declares the controls and the shared state of a Windows Forms form. Each control is declared
' WithEvents, so methods can take its events through Handles clauses. The public fields hold
' dates, codes, names and whole-number amounts, and any code holding a reference to the form can
' read or change them. The imports bring the OLE DB, SQL Server client and printing namespaces
' into scope.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TCRegNew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents i4 As System.Windows.Forms.TextBox
    Friend WithEvents i3 As System.Windows.Forms.TextBox
    Friend WithEvents i2 As System.Windows.Forms.TextBox
    Friend WithEvents i1 As System.Windows.Forms.TextBox
    Friend WithEvents i8 As System.Windows.Forms.TextBox
    Friend WithEvents i6 As System.Windows.Forms.TextBox
    Friend WithEvents i7 As System.Windows.Forms.TextBox
    Friend WithEvents i5 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents n6 As System.Windows.Forms.TextBox
    Friend WithEvents famount As System.Windows.Forms.TextBox
    Friend WithEvents n5 As System.Windows.Forms.TextBox
    Friend WithEvents n4 As System.Windows.Forms.TextBox
    Friend WithEvents n2 As System.Windows.Forms.TextBox
    Friend WithEvents n3 As System.Windows.Forms.TextBox
    Friend WithEvents n1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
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
    Friend WithEvents d2 As System.Windows.Forms.TextBox
    Friend WithEvents d1 As System.Windows.Forms.TextBox
    Friend WithEvents y4 As System.Windows.Forms.TextBox
    Friend WithEvents y2 As System.Windows.Forms.TextBox
    Friend WithEvents y3 As System.Windows.Forms.TextBox
    Friend WithEvents y1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A typed table adapter declared WithEvents like the controls; it is Nothing until assigned.
    ''' </summary>
    Friend WithEvents StatesTableAdapter As sovereignDataSet2TableAdapters.StatesTableAdapter
    Friend WithEvents szonecode As System.Windows.Forms.TextBox
    Friend WithEvents txtbdate As System.Windows.Forms.TextBox
    Friend WithEvents txttrno As System.Windows.Forms.TextBox
    Friend WithEvents prebno As System.Windows.Forms.TextBox
    Friend WithEvents reghis As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This field has no As clause, so it is typed Object and calls through it are late-bound.
    ''' </summary>
    Public cale
    ''' <summary>
    ''' Date fields that are never assigned hold Date.MinValue rather than Nothing, so a test for
    ''' "not set" must compare against that value.
    ''' </summary>
    Public tdate, dob, insdt As Date
    ''' <summary>
    ''' These String fields start as Nothing, not an empty string, so they need a null-safe check
    ''' before string methods are called on them.
    ''' </summary>
    Public rc, tc, sc, pc, cl, cmob, cpin, ppin, lpin, spin As String
    Public schid, insno, regno, reason As String
    ''' <summary>
    ''' Integer fields start at 0 and cannot hold fractions, so any fractional amount must be
    ''' rounded or truncated before it is stored.
    ''' </summary>
    Public amount, tamt As Integer
    Public sq1, cd, ff, tf As Integer
    Public pname, tcname, ccname, rcname, cc As String
    Public pnamef, tcnamef, rcnamef As String
    ''' <summary>
    ''' The brackets let the Visual Basic keyword Type serve as a field name.
    ''' </summary>
    Public [type], plan, acname As String
    Public ecode
    ''' <summary>
    ''' A class-level Dim is Private, so only this class can reach sid, and it is typed Object
    ''' because it has no As clause.
    ''' </summary>
    Dim sid
    ''' <summary>
    ''' With no As clause these fields are all Object, and button is a field name, not a control.
    ''' </summary>
    Public type1, regno1, wc1, button
End Class
