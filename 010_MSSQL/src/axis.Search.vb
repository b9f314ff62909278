' Looks up applicant records and shows them in two ways. Picking a value in ListBox4 builds a
' query on aapps for the field stored at the same index in itemFields4. tempPub11 runs it into
' dsMaster11, and the number of rows then decides whether the detail boxes show one record, a
' multiple-match notice or a no-data message, and whether Button2, Button3, Button11 and Button12
' are enabled. Button4 runs a date-range query on axisboth, using the column chosen by the radio
' buttons, fills dgboth through viewTableMaster11 and reports the row count in Label25.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Microsoft.Office
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class axis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped counter that is reset to 0 on every selection and set to the row count only when
    ''' more than one aapps row matched.
    ''' </summary>
    Dim rcnt
    ''' <summary>
    ''' Field names kept in the same order as ListBox4's items, so the selected index of the list
    ''' picks the column that the query filters on.
    ''' </summary>
    Dim itemFields4 As New System.Collections.Generic.List(Of String)

    Friend WithEvents tmail As System.Windows.Forms.TextBox
    Friend WithEvents tdob As System.Windows.Forms.TextBox
    Friend WithEvents tfather As System.Windows.Forms.TextBox
    Friend WithEvents tcname As System.Windows.Forms.TextBox
    Friend WithEvents treg As System.Windows.Forms.TextBox
    Friend WithEvents tdtr As System.Windows.Forms.TextBox
    Friend WithEvents tmob As System.Windows.Forms.TextBox
    Friend WithEvents dgboth As System.Windows.Forms.DataGridView
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        ' An empty selection runs no query and leaves the boxes and buttons as they were.
        If ListBox4.Text <> "" Then
            ' If the index falls outside itemFields4, item keeps whatever value it held before and
            ' the query filters on that older field.
            If ListBox4.SelectedIndex >= 0 AndAlso ListBox4.SelectedIndex < itemFields4.Count Then
                item = itemFields4(ListBox4.SelectedIndex)
            End If
            ' Any field whose name contains DATEREGD is compared by day. Style 112 turns the
            ' column into an eight-digit yyyyMMdd string, which matches the format of the parsed
            ' list text, so the time of day is ignored. List text that is not a date makes
            ' Convert.ToDateTime throw.
            If InStr(item, "DATEREGD") > 0 Then
                tempPub11("select * from aapps where convert(varchar,[DATEREGD],112) = '" & Convert.ToDateTime(ListBox4.Text).ToString("yyyyMMdd") & "'", "show2")
            Else
                ' The field name goes inside brackets as a column name. Apostrophes in the value
                ' are doubled, so O'Neil becomes O''Neil inside the literal.
                tempPub11("select * from aapps where [" & item & "] = '" & ListBox4.Text.Replace("'", "''") & "'", "show2")
            End If

            rcnt = 0

            ' Exactly one match fills the boxes and disables the four buttons.
            If dsMaster11.Tables(0).Rows.Count = 1 Then
                Button2.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
                Button11.Enabled = False


                ' Columns are read by position (4, 5, 6, 10, 11, 74, 75), so these reads depend on
                ' the column order of aapps; adding or reordering columns there shifts what each
                ' box shows. A null column leaves that box empty.
                tfather.Text = ""
                tdtr.Text = ""
                tdob.Text = ""
                tmail.Text = ""
                tcname.Text = ""
                tmob.Text = ""
                treg.Text = ""
                ' ProperCase capitalises each word after trimming, so "  MAIN ROAD " is shown as
                ' "Main Road".
                If Not IsDBNull(dsMaster11.Tables(0).Rows(0).Item(4)) Then
                    tcname.Text = StrConv(Trim(dsMaster11.Tables(0).Rows(0).Item(4).ToString), VbStrConv.ProperCase)
                End If

                If Not IsDBNull(dsMaster11.Tables(0).Rows(0).Item(5)) Then
                    tfather.Text = StrConv(Trim(dsMaster11.Tables(0).Rows(0).Item(5).ToString), VbStrConv.ProperCase)
                End If

                If Not IsDBNull(dsMaster11.Tables(0).Rows(0).Item(6)) Then
                    ' The value is parsed as a date and shown as dd-MMM-yyyy. A non-date value
                    ' here makes Convert.ToDateTime throw.
                    tdob.Text = Convert.ToDateTime(dsMaster11.Tables(0).Rows(0).Item(6)).ToString("dd-MMM-yyyy")
                End If

                If Not IsDBNull(dsMaster11.Tables(0).Rows(0).Item(10)) Then
                    ' Assigned without ToString, so this relies on implicit conversion of the
                    ' column value to text.
                    tmob.Text = dsMaster11.Tables(0).Rows(0).Item(10)
                End If

                If Not IsDBNull(dsMaster11.Tables(0).Rows(0).Item(11)) Then
                    tmail.Text = dsMaster11.Tables(0).Rows(0).Item(11)
                End If

                If Not IsDBNull(dsMaster11.Tables(0).Rows(0).Item(74)) Then
                    treg.Text = dsMaster11.Tables(0).Rows(0).Item(74)
                End If

                If Not IsDBNull(dsMaster11.Tables(0).Rows(0).Item(75)) Then
                    tdtr.Text = Convert.ToDateTime(dsMaster11.Tables(0).Rows(0).Item(75)).ToString("dd-MMM-yyyy")
                End If

            ElseIf dsMaster11.Tables(0).Rows.Count > 1 Then

                ' Several matches leave the boxes empty apart from a notice. Only in this branch
                ' are the four buttons enabled and rcnt holds the number of matching rows.
                rcnt = dsMaster11.Tables(0).Rows.Count
                Button2.Enabled = True
                Button3.Enabled = True
                Button12.Enabled = True
                Button11.Enabled = True


                tfather.Text = ""
                tdtr.Text = ""
                tdob.Text = ""
                tmail.Text = ""
                tcname.Text = "More than one record matches the condition"
                tmob.Text = ""
                treg.Text = ""
            Else
                ' Zero rows: every box is cleared, a message is shown and the four buttons are
                ' disabled.
                tfather.Text = ""
                tdtr.Text = ""
                tdob.Text = ""
                tmail.Text = ""
                tcname.Text = "No data found."
                tmob.Text = ""
                treg.Text = ""
                    Button2.Enabled = False
                    Button3.Enabled = False
                    Button12.Enabled = False
                    Button11.Enabled = False
                End If

        End If


    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' RadioButton6 chooses rows with both pregnos and enrollnos null. Otherwise the rows shown
        ' have either one set, and Button7 and Button8 swap their enabled states to match.
        If RadioButton6.Checked = True Then
            Button7.Enabled = True
            Button8.Enabled = False
            If RadioButton1.Checked = True Then
                ' Both picker dates are sent as yyyy-MM-dd literals and act as inclusive bounds,
                ' so picking the same day in both pickers limits the results to that day's values.
                viewTableMaster11("Select * from axisboth where dateregd >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and dateregd <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and centdown is null and pregnos is null and enrollnos is null order by dateregd desc", "dgv1", dgboth)
            ElseIf RadioButton2.Checked = True Then
                viewTableMaster11("Select * from axisboth where transdate >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and transdate <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and centdown is null and pregnos is null and enrollnos is null order by transdate desc", "dgv1", dgboth)
            ElseIf RadioButton3.Checked = True Then
                ' Style 23 turns inserton into a yyyy-mm-dd string before comparing. The time is
                ' cut off, so a row inserted late on the end day still passes the upper bound.
                viewTableMaster11("Select * from axisboth where convert(varchar(10),inserton,23) >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and convert(varchar(10),inserton,23) <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and centdown is null and pregnos is null and enrollnos is null order by inserton desc", "dgv1", dgboth)
            ElseIf RadioButton4.Checked = True Then
                ' The registeredon and courier variants leave out the centdown filter, so rows
                ' with centdown set are included in them.
                viewTableMaster11("Select * from axisboth where registeredon >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and registeredon <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and pregnos is null and enrollnos is null order by registeredon desc ", "dgv1", dgboth)
            ElseIf RadioButton5.Checked = True Then
                viewTableMaster11("Select * from axisboth where courier >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and courier <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and pregnos is null and enrollnos is null order by courier desc ", "dgv1", dgboth)
            Else
                viewTableMaster11("Select * from axisboth where transdate='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and transdate ='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and centdown is null and pregnos is null and enrollnos is null ", "dgv1", dgboth)
            End If
        Else
            Button7.Enabled = False
            Button8.Enabled = True
            If RadioButton1.Checked = True Then
                ' Same column choices as the branch above, but a row qualifies when either pregnos
                ' or enrollnos holds a value.
                viewTableMaster11("Select * from axisboth where dateregd >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and dateregd <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and centdown is null and (pregnos is not null or enrollnos is not null) order by dateregd desc", "dgv1", dgboth)
            ElseIf RadioButton2.Checked = True Then
                viewTableMaster11("Select * from axisboth where transdate >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and transdate <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and centdown is null and (pregnos is not null or enrollnos is not null) order by transdate desc", "dgv1", dgboth)
            ElseIf RadioButton3.Checked = True Then
                viewTableMaster11("Select * from axisboth where convert(varchar(10),inserton,23) >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and convert(varchar(10),inserton,23) <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and centdown is null and (pregnos is not null or enrollnos is not null) order by inserton desc", "dgv1", dgboth)
            ElseIf RadioButton4.Checked = True Then
                viewTableMaster11("Select * from axisboth where registeredon >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and registeredon <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and (pregnos is not null or enrollnos is not null) order by registeredon desc ", "dgv1", dgboth)
            ElseIf RadioButton5.Checked = True Then
                viewTableMaster11("Select * from axisboth where courier >='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and courier <='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and (pregnos is not null or enrollnos is not null) order by courier desc ", "dgv1", dgboth)
            Else
                viewTableMaster11("Select * from axisboth where transdate='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and transdate ='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' and centdown is null and (pregnos is not null or enrollnos is not null) ", "dgv1", dgboth)
            End If
        End If

        ' The count is read from dgboth after viewTableMaster11 has refilled it, so this line must
        ' stay after the queries.
        Label25.Text = "Displaying " & dgboth.RowCount & " record(s)."
    End Sub
End Class
