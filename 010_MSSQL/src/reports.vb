' The form either shows a Crystal report for one enrollment or sets up a parameter screen for
' other reports, and the Load handler picks which using the shared REPORTNO value. For reports 6
' and 11, it points the report's first data connection at the shared Ip, Db, Usr and Pas settings,
' filters the report by enrollment.ENO quoted through FormulaString, and hands it to the viewer.
' Report 10 does nothing on load. Any other number fills the date, centre, program and user lists,
' restricted by the login's controlcentres where-clause fragment unless that fragment contains
' "%". For report 5, L1 users then have the user list locked to the person named on Form1.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Office.Interop.Excel.Workbooks


Partial Public Class reports
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' scname and sccode are parallel lists: the lost-focus handler copies the code at the same
    ''' index as the chosen name, so both must be filled in the same order.
    ''' </summary>
    Friend WithEvents scname As System.Windows.Forms.ComboBox
    Friend WithEvents sccode As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents accountcat As System.Windows.Forms.ComboBox
    Friend WithEvents grptparameters As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents clregby As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbtdate As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents brefresh As System.Windows.Forms.Button
    Friend WithEvents tpc As System.Windows.Forms.TextBox
    Friend WithEvents ttcc As System.Windows.Forms.TextBox
    Friend WithEvents trcc As System.Windows.Forms.TextBox
    Friend WithEvents cmbprog As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbtest As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Cmbreg As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents enroldate As System.Windows.Forms.Label

    Private Sub reports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        If REPORTNO = 6 Then
            report6.Refresh()
            ' Only the first data connection of the report is re-pointed to the shared server
            ' settings.
            report6.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            ' The filter keeps the current enrollment's rows whose holding status is Pending. The
            ' enrollment number passes through FormulaString, so a quote inside it is doubled
            ' (O'Neil becomes O''Neil) instead of closing the formula's string literal.
            report6.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & FormulaString(enrollment.ENO) & "' and {holding.descstatus}='Pending'"
            CrystalReportViewer1.ReportSource = report6
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        ElseIf REPORTNO = 10 Then
        ElseIf REPORTNO = 11 Then

            report11.Refresh()
            report11.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
            ' This is the same enrollment filter as report 6, but without the Pending condition.
            report11.RecordSelectionFormula = "{enrollments.enrollmentno}= '" & FormulaString(enrollment.ENO) & "'"
            CrystalReportViewer1.ReportSource = report11
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()

        Else
            ' DateAdd moves back three calendar months and uses the target month's last day when
            ' the day does not exist there. The string from FormatDateTime is converted back to a
            ' Date on assignment.
            DateTimePicker1.Value = FormatDateTime(DateAdd("m", -3, Today), DateFormat.GeneralDate)
            LoadTableServer("Select distinct testdate from registration order by testdate desc", "registration1", cmbtdate)

            ' A "%" anywhere in controlcentres is treated as access to all centres, so these lists
            ' load without a where clause.
            If InStr(LoginForm1.controlcentres, "%") > 0 Then
                'Load test Centre
                LoadTableServer("Select distinct testcentrename from testcentres order by testcentrename asc", "testcentre", cmbtest)
                'Load Programs
                LoadTableServer("Select distinct programname from Programs order by programname asc", "program", cmbprog)
                'Load Registration Centre
                LoadTableServer("Select distinct regcentrename from regaddresses  order by regcentrename asc", "Regaddresses", Cmbreg)
                ' controlcentres is a where-clause fragment on rc; passpass keeps centres in a
                ' column named centres.
                Dim regcent As String = Replace(LoginForm1.controlcentres, "rc", "centres")
                ' Each user entry is built in SQL as username-sname; report 5 later looks up
                ' Form1's regby text in exactly this format.
                LoadTableServer("select distinct username+'-'+sname from passpass where " & regcent, "passpass", clregby)
            Else
                Dim ccen As String = LoginForm1.controlcentres

                ' Replace rewrites every "rc" substring in the fragment, so the fragment can
                ' filter testcentres by its controlcentre column.
                ccen = Replace(ccen, "rc", "controlcentre")

                LoadTableServer("Select distinct testcentrename from testcentres where " & ccen & " order by testcentrename asc", "testcentre", cmbtest)

                'Load Programs
                LoadTableServer("Select distinct programname from Programs order by programname asc", "program", cmbprog)

                ' This works on the already rewritten text, turning controlcentre into
                ' regcentrecode for regaddresses; it must come after the first rewrite because the
                ' original "rc" is gone by then.
                ccen = Replace(ccen, "controlcentre", "regcentrecode")
                LoadTableServer("Select distinct regcentrename from regaddresses where " & ccen & " order by regcentrename asc", "regaddresses", Cmbreg)
                Dim regcent As String = Replace(LoginForm1.controlcentres, "rc", "centres")
                ' In restricted mode the user list is filtered by PASSCENTRES rather than by the
                ' rewritten fragment.
                LoadTableServer("select distinct username+'-'+sname from passpass where  " & PASSCENTRES, "passpass", clregby)

            End If

            If REPORTNO = 5 Then
                If lev = "L1" Then
                    If Not ROAMING Then
                        clregby.SelectedItem = Form1.regby.Text
                        ' The name must be one of the loaded items; otherwise IndexOf gives -1 and
                        ' SetItemChecked throws.
                        clregby.SetItemChecked(clregby.Items.IndexOf(Form1.regby.Text), True)
                        clregby.Enabled = False

                    Else
                        ' Roaming users' regby text separates its parts with "~", which is swapped
                        ' for "-" to match the username-sname items.
                        Dim lbltext = Replace(Form1.regby.Text, "~", "-")
                        clregby.SelectedItem = lbltext
                        clregby.SetItemChecked(clregby.Items.IndexOf(lbltext), True)
                        clregby.Enabled = False

                    End If

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing into an empty string, and each single quote is doubled for
    ''' use inside a quoted formula literal.
    ''' </summary>
    Private Shared Function FormulaString(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    Private Sub scname_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scname.LostFocus
        ' Text typed without matching an item leaves SelectedIndex at -1, so sccode keeps its
        ' value.
        If Me.scname.Text <> "" AndAlso Me.scname.SelectedIndex >= 0 Then
            Me.sccode.Text = Me.sccode.Items(Me.scname.SelectedIndex)
        End If
    End Sub

    Private Sub scname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scname.SelectedIndexChanged

    End Sub
End Class
