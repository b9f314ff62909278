' Declares the fields of a Windows Forms form: the labels, text boxes, group boxes, panels, combo
' boxes, buttons and picture box of its layout, plus a block of public Date, String, Integer and
' Object variables. Because the class is Partial, every Partial Public Class regform declaration
' in the assembly merges into this one type, so code in any part reads and writes these fields
' directly. The DesignerGenerated attribute marks the class as one the Windows Forms Designer
' maintains. The OLE DB and SQL Server client imports apply only to this file, so other parts of
' the class need their own Imports to name those provider types unqualified.
Imports System.Data.OleDb
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class regform
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend, so any code in the same assembly can reach it through a
    ''' regform instance. Each is also WithEvents, so a Handles clause on a method of this class
    ''' binds to whichever control the field currently holds; assigning a new control to a field
    ''' moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' regnobox is declared as a GroupBox, a container control, so its Text is a caption rather
    ''' than text the user types.
    ''' </summary>
    Friend WithEvents regnobox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The r-numbered labels are declared out of numeric order; field declaration order has no
    ''' effect on layout or tab order, which come from properties such as Location and TabIndex.
    ''' </summary>
    Friend WithEvents r1 As System.Windows.Forms.Label
    Friend WithEvents r4 As System.Windows.Forms.Label
    Friend WithEvents r3 As System.Windows.Forms.Label
    Friend WithEvents r2 As System.Windows.Forms.Label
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents peno As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents prno As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pmob As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents fname As System.Windows.Forms.TextBox
    Friend WithEvents cname As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like every TextBox here, these hold their contents only as strings, so any numeric use needs
    ''' an explicit conversion, and an empty box makes CInt throw InvalidCastException.
    ''' </summary>
    Friend WithEvents y2 As System.Windows.Forms.TextBox
    Friend WithEvents y3 As System.Windows.Forms.TextBox
    Friend WithEvents y1 As System.Windows.Forms.TextBox
    Friend WithEvents b4 As System.Windows.Forms.TextBox
    Friend WithEvents b3 As System.Windows.Forms.TextBox
    Friend WithEvents b2 As System.Windows.Forms.TextBox
    Friend WithEvents b1 As System.Windows.Forms.TextBox
    Friend WithEvents b8 As System.Windows.Forms.TextBox
    Friend WithEvents b6 As System.Windows.Forms.TextBox
    Friend WithEvents b7 As System.Windows.Forms.TextBox
    Friend WithEvents b5 As System.Windows.Forms.TextBox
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
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents p4 As System.Windows.Forms.TextBox
    Friend WithEvents p2 As System.Windows.Forms.TextBox
    Friend WithEvents p3 As System.Windows.Forms.TextBox
    Friend WithEvents p1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents email As System.Windows.Forms.TextBox
    ''' <summary>
    ''' mob1 through mob10 are ten separate TextBox fields rather than an array, so any code that
    ''' gathers their values has to name each field, and adding or removing a box means changing
    ''' every such place.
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
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ap4 As System.Windows.Forms.TextBox
    Friend WithEvents ap3 As System.Windows.Forms.TextBox
    Friend WithEvents ap2 As System.Windows.Forms.TextBox
    Friend WithEvents ap1 As System.Windows.Forms.TextBox
    Friend WithEvents ap6 As System.Windows.Forms.TextBox
    Friend WithEvents ap5 As System.Windows.Forms.TextBox
    Friend WithEvents phone As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents add2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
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
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' None of these buttons is wired up in its declaration; a Click handler attaches through a
    ''' Handles ButtonN.Click clause, which works only because the field is WithEvents.
    ''' </summary>
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents ttelno As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents scity As System.Windows.Forms.TextBox
    Friend WithEvents sadd As System.Windows.Forms.TextBox
    Friend WithEvents sname As System.Windows.Forms.TextBox
    Friend WithEvents tphy As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents tprince As System.Windows.Forms.TextBox
    Friend WithEvents tbio As System.Windows.Forms.TextBox
    Friend WithEvents tmat As System.Windows.Forms.TextBox
    Friend WithEvents tche As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    ''' <summary>
    ''' While nothing is chosen in either combo box, SelectedIndex is -1 and SelectedItem is
    ''' Nothing, so reading a choice before the user makes one needs a check first.
    ''' </summary>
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
    ''' <summary>
    ''' famount is separate from the Integer fields amount and tamt below, so a value typed here
    ''' reaches them only through a conversion; CInt rounds half to even, so "12.5" becomes 12 and
    ''' "13.5" becomes 14.
    ''' </summary>
    Friend WithEvents famount As System.Windows.Forms.TextBox
    Friend WithEvents n6 As System.Windows.Forms.TextBox
    Friend WithEvents n5 As System.Windows.Forms.TextBox
    Friend WithEvents n4 As System.Windows.Forms.TextBox
    Friend WithEvents n2 As System.Windows.Forms.TextBox
    Friend WithEvents n3 As System.Windows.Forms.TextBox
    Friend WithEvents n1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button

    ''' <summary>
    ''' Calling members on cale, ecode, sid or the fields on the last line needs late binding, which
    ''' Option Strict On forbids; with it off, a misspelt member name fails only at run time. All of
    ''' these start as Nothing.
    ''' </summary>
    Public cale As Object
    ''' <summary>
    ''' One As clause covers every name in the list, so all three are Date; until assigned, each
    ''' holds Date.MinValue rather than Nothing, so an unset value is detected only by comparing
    ''' with Date.MinValue.
    ''' </summary>
    Public tdate, dob, insdt As Date
    ''' <summary>
    ''' These strings start as Nothing; concatenating one with &amp; treats it as empty, but calling
    ''' a member such as Length or Trim on one that was never assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Public rc, tc, sc, pc, cl, spin, cmob, cpin, ppin, insno, regno, reason As String
    ''' <summary>
    ''' Integer is 32-bit, and VB checks integer overflow by default, so adding 1 to an amount of
    ''' 2,147,483,647 raises OverflowException instead of wrapping to a negative number.
    ''' </summary>
    Public amount, tamt As Integer
    ''' <summary>
    ''' Like amount and tamt, these start at 0; while one is still 0, integer division 10 \ it
    ''' throws DivideByZeroException, whereas 10 / it converts to Double and yields Infinity.
    ''' </summary>
    Public sq1, cd, ff, schid, tf As Integer
    ''' <summary>
    ''' Public fields offer no validation or change notification, so any holder of this form
    ''' instance can overwrite them at any moment, and a reader sees whatever value was assigned
    ''' last.
    ''' </summary>
    Public pname, tcname, ccname, rcname, cc As String
    Public pnamef, tcnamef, rcnamef, type, plan, acname As String
    Public ecode As Object
    ''' <summary>
    ''' sid is the only Private field in this block; it remains visible to every Partial part of
    ''' regform but to no other class.
    ''' </summary>
    Private sid As Object
    ''' <summary>
    ''' The field button differs from the Button control type only in case, and VB compares
    ''' identifiers without regard to case, so inside this class an unqualified button in an
    ''' expression means this Object field.
    ''' </summary>
    Public type1, regno1, wc1, button As Object

End Class
