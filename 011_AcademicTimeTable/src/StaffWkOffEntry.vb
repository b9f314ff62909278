' Builds and edits the weekly-off leave rows for the staff of one centre, for one week. On load
' the form fills the centre, year and month lists. Picking a month lists that month's Mondays,
' which act as week-start keys. Submit first looks for existing weekly-off rows for that centre
' and week. If there are none, it inserts one row for each active employee on the date of that
' employee's weekday off, then calls view to load the rows into the grid. Update saves grid edits
' through a command builder that reuses the select text stored in s3 by view, so view must run
' before Update can work.
Imports System.Data.SqlClient

Public Class StaffWkOffEntry

    ''' <summary>
    ''' s, s1 and s2 hold SQL text built in cmbSubmit_Click. s3 keeps the last select issued by
    ''' view, and cmdUpdate_Click reuses it. dat holds the current insert date as yyyy-MM-dd text.
    ''' </summary>
    Dim s, s1, s2, s3, dat As String
    Dim d1 As Date

    Private Sub StaffWkOffEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        If Mainfrm.txtCC.Text <> "" Then
            Dim s() As String
            ' Items are added exactly as split, so "A01, B02" yields " B02" with a leading space.
            s = Mainfrm.txtCC.Text.Split(",")
            For i = 0 To UBound(s)
                cmbCC.Items.Add(s(i))
            Next
        End If

        ' Adds the years 2009 through 2050 inclusive, 42 entries.
        For int1 As Integer = 2009 To 2050
            cmbYr.Items.Add(int1)
        Next

        ' These exact upper-case names are what cmbMon_SelectedIndexChanged compares against to
        ' get the month number, so they must stay in step.
        cmbMon.Items.Add("JANUARY")
        cmbMon.Items.Add("FEBRUARY")
        cmbMon.Items.Add("MARCH")
        cmbMon.Items.Add("APRIL")
        cmbMon.Items.Add("MAY")
        cmbMon.Items.Add("JUNE")
        cmbMon.Items.Add("JULY")
        cmbMon.Items.Add("AUGUST")
        cmbMon.Items.Add("SEPTEMBER")
        cmbMon.Items.Add("OCTOBER")
        cmbMon.Items.Add("NOVEMBER")
        cmbMon.Items.Add("DECEMBER")

    End Sub

    Private Sub cmbDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDat.Click
        ' The warning does not stop the handler; the loaded rows are cleared either way, so no
        ' pending grid changes remain from the previous selection.
        If cmbYr.Text = "" Or cmbMon.Text = "" Then
            MsgBox("Both Year and Month are Mandatory.", MsgBoxStyle.Information)
        End If
        dsMaster3.Clear()
    End Sub

    Private Sub cmbMon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMon.SelectedIndexChanged
        Dim att1 As Integer
        cmbDat.Items.Clear()
        Dim x1, x2, x3 As Date
        ' Picking a month before a year falls to the else branch and only shows the message.
        If cmbYr.Text <> "" And cmbMon.Text <> "" Then
            If cmbMon.Text = "JANUARY" Then
                att1 = 1
            End If
            If cmbMon.Text = "FEBRUARY" Then
                att1 = 2
            End If
            If cmbMon.Text = "MARCH" Then
                att1 = 3
            End If
            If cmbMon.Text = "APRIL" Then
                att1 = 4
            End If
            If cmbMon.Text = "MAY" Then
                att1 = 5
            End If
            If cmbMon.Text = "JUNE" Then
                att1 = 6
            End If
            If cmbMon.Text = "JULY" Then
                att1 = 7
            End If
            If cmbMon.Text = "AUGUST" Then
                att1 = 8
            End If
            If cmbMon.Text = "SEPTEMBER" Then
                att1 = 9
            End If
            If cmbMon.Text = "OCTOBER" Then
                att1 = 10
            End If
            If cmbMon.Text = "NOVEMBER" Then
                att1 = 11
            End If
            If cmbMon.Text = "DECEMBER" Then
                att1 = 12
            End If
            ' x1 is the first day of the month; adding one month and then subtracting one day
            ' gives the last day. For 2024 FEBRUARY: 01-Mar-2024 minus a day is 29-Feb-2024.
            x1 = DateSerial(Val(cmbYr.Text), att1, 1)
            x2 = DateAdd("M", 1, x1)
            x2 = DateAdd("d", -1, x2)
            x3 = x1
            Do While x3 <= x2
                ' With the default Sunday-first week, Weekday 2 means Monday. February 2024 lists
                ' 05, 12, 19 and 26 in dd-MMM-yyyy form, and that text becomes the WkStartOn key.
                If Weekday(x3) = 2 Then
                    cmbDat.Items.Add(Format(x3, "dd-MMM-yyyy"))
                End If
                x3 = DateAdd("d", 1, x3)
            Loop
        Else
            MsgBox("Both Year and Month are Mandatory.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' HasChanges is false when nothing was edited, or after a click on the centre or date list
        ' has cleared dsMaster3.
        If dsMaster3.HasChanges Then
            Dim SqlConn1 As New SqlConnection
            SqlConn1.ConnectionString = CN1
            ' The command builder derives its insert, update and delete commands from s3. This
            ' needs key column information from the selected table.
            Dim sda As New SqlDataAdapter(s3, SqlConn1)
            ' The mapping name matches the table name that view passes to mastersql3, so the
            ' adapter writes back the rows shown in the grid.
            sda.TableMappings.Add("Table", "StaffWHLeave")
            Dim scb As New SqlCommandBuilder(sda)
            Debug.WriteLine(scb.GetUpdateCommand().CommandText)
            sda.Update(dsMaster3)
            MsgBox("Successfully Updated.")
        Else
            MsgBox("Sorry, No Changes has been made.")
        End If
    End Sub

    Private Function SqlText(ByVal value As String) As String
        ' Doubles each single quote so the value can sit inside a quoted SQL literal.
        Return Replace(value, "'", "''")
    End Function

    Private Sub view()
        DataGrid1.DataSource = Nothing
        DataGrid1.Visible = True
        ' WkStartOn is matched against the list text in dd-MMM-yyyy form, the same text the
        ' inserts store.
        s3 = "Select * from Staffwhleave where centcode='" & SqlText(cmbCC.Text) & "' and WkStartOn='" & SqlText(cmbDat.Text) & "' Order by Dates Asc"
        mastersql3(s3, "StaffWHLeave")

        ' Columns are addressed by position, so the select must return at least 11 columns. The
        ' eleventh column is hidden and made read-only.
        DataGrid1.DataSource = dsMaster3.Tables(0).DefaultView
        DataGrid1.Columns(0).Width = 100
        DataGrid1.Columns(1).Width = 60
        DataGrid1.Columns(2).Width = 100
        DataGrid1.Columns(3).Width = 70
        DataGrid1.Columns(4).Width = 70
        DataGrid1.Columns(5).Width = 80
        DataGrid1.Columns(6).Width = 200
        DataGrid1.Columns(7).Width = 100
        DataGrid1.Columns(8).Width = 60
        DataGrid1.Columns(10).ReadOnly = True
        DataGrid1.Columns(10).Visible = False
    End Sub

    Private Sub cmbSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubmit.Click
        Dim centcheck As Integer
        ' Only a result of 1 proceeds; any other value leaves the handler without a message.
        centcheck = CentreChecking(cmbCC.Text)

        If centcheck = 1 Then
            If cmbCC.Text <> "" And cmbYr.Text <> "" And cmbMon.Text <> "" And cmbDat.Text <> "" Then
                ' If weekly-off rows already exist for this centre and week, they are only shown.
                ' This keeps a second Submit from inserting duplicates.
                s = "Select * from Staffwhleave where centcode='" & SqlText(cmbCC.Text) & "' and WkStartOn='" & SqlText(cmbDat.Text) & "' AND OffType='Weekly Off'"
                mastersql(s, "StaffWHLeave")
                If dsMaster.Tables(0).Rows.Count > 0 Then
                    view()

                Else
                    ' CCentre may be a single code or a comma list. Stripping spaces and wrapping
                    ' it in commas turns "A01, B02" into ",A01,B02,", which matches '%,B02,%' but
                    ' does not match a partial code such as B0.
                    s1 = "select distinct WeekOff from staffdetails where (CCentre='" & SqlText(cmbCC.Text) & "' or ','+REPLACE(CCentre,' ','')+',' LIKE '%," & SqlText(cmbCC.Text) & ",%') and WeekOff<>'' and WeekOff IS NOT NULL and ContinueF='Yes'"
                    mastersql1_2(s1, "staffdetails")
                    If dsMaster1_2.Tables(0).Rows.Count > 0 Then
                        Dim l As Integer
                        For l = 0 To (dsMaster1_2.Tables(0).Rows.Count - 1)
                            ' d1 restarts at the selected Monday for each weekday value. The text
                            ' is converted to a date using the current culture.
                            d1 = cmbDat.Text
                            ' Each day name, or its split form, maps to an offset from Monday of 0
                            ' to 6. For week 05-Feb-2024 and THURSDAY, d1 becomes 08-Feb-2024 and
                            ' dat becomes "2024-02-08".
                            If dsMaster1_2.Tables(0).Rows(l).Item(0) = "MONDAY" Or dsMaster1_2.Tables(0).Rows(l).Item(0) = "MON DAY" Then
                                s2 = "Select EmpId,cat from staffdetails where weekoff='Monday' and (CCentre='" & SqlText(cmbCC.Text) & "' or ','+REPLACE(CCentre,' ','')+',' LIKE '%," & SqlText(cmbCC.Text) & ",%' ) and ContinueF='Yes'"
                                d1 = d1
                            ElseIf dsMaster1_2.Tables(0).Rows(l).Item(0) = "TUESDAY" Or dsMaster1_2.Tables(0).Rows(l).Item(0) = "TUES DAY" Then
                                s2 = "Select EmpId,Cat from staffdetails where weekoff='Tuesday' and (CCentre='" & SqlText(cmbCC.Text) & "' or ','+REPLACE(CCentre,' ','')+',' LIKE '%," & SqlText(cmbCC.Text) & ",%' ) and ContinueF='Yes'"
                                d1 = d1.AddDays(1)
                            ElseIf dsMaster1_2.Tables(0).Rows(l).Item(0) = "WEDNESDAY" Or dsMaster1_2.Tables(0).Rows(l).Item(0) = "WEDNES DAY" Then
                                s2 = "Select EmpId,Cat from staffdetails where weekoff='Wednesday' and (CCentre='" & SqlText(cmbCC.Text) & "' or ','+REPLACE(CCentre,' ','')+',' LIKE '%," & SqlText(cmbCC.Text) & ",%' ) and ContinueF='Yes'"
                                d1 = d1.AddDays(2)
                            ElseIf dsMaster1_2.Tables(0).Rows(l).Item(0) = "THURSDAY" Or dsMaster1_2.Tables(0).Rows(l).Item(0) = "THURS DAY" Then
                                s2 = "Select EmpId,Cat from staffdetails where weekoff='Thursday' and (CCentre='" & SqlText(cmbCC.Text) & "' or ','+REPLACE(CCentre,' ','')+',' LIKE '%," & SqlText(cmbCC.Text) & ",%' ) and ContinueF='Yes'"
                                d1 = d1.AddDays(3)
                            ElseIf dsMaster1_2.Tables(0).Rows(l).Item(0) = "FRIDAY" Or dsMaster1_2.Tables(0).Rows(l).Item(0) = "FRI DAY" Then
                                s2 = "Select EmpId,Cat from staffdetails where weekoff='Friday' and (CCentre='" & SqlText(cmbCC.Text) & "' or ','+REPLACE(CCentre,' ','')+',' LIKE '%," & SqlText(cmbCC.Text) & ",%') and ContinueF='Yes'"
                                d1 = d1.AddDays(4)
                            ElseIf dsMaster1_2.Tables(0).Rows(l).Item(0) = "SATURDAY" Or dsMaster1_2.Tables(0).Rows(l).Item(0) = "SATUR DAY" Then
                                s2 = "Select EmpId,Cat from staffdetails where weekoff='Saturday' and (CCentre='" & SqlText(cmbCC.Text) & "' or ','+REPLACE(CCentre,' ','')+',' LIKE '%," & SqlText(cmbCC.Text) & ",%') and ContinueF='Yes'"
                                d1 = d1.AddDays(5)
                            ElseIf dsMaster1_2.Tables(0).Rows(l).Item(0) = "SUNDAY" Or dsMaster1_2.Tables(0).Rows(l).Item(0) = "SUN DAY" Then
                                s2 = "Select EmpId,Cat from staffdetails where weekoff='Sunday' and (CCentre='" & SqlText(cmbCC.Text) & "' or ','+REPLACE(CCentre,' ','')+',' LIKE '%," & SqlText(cmbCC.Text) & ",%') and ContinueF='Yes'"
                                d1 = d1.AddDays(6)
                            End If
                            dat = Format(d1, "yyyy-MM-dd")
                            ' Fetches the employee IDs and categories for the current weekday into
                            ' dsMaster1_1 before the insert loop reads them.
                            mastersql1_1(s2, "staffdetails")
                            Dim m As Integer
                            If dsMaster1_1.Tables(0).Rows.Count > 0 Then
                                For m = 0 To (dsMaster1_1.Tables(0).Rows.Count - 1)
                                    ' Each employee gets a separate insert with OffType 'Weekly
                                    ' Off', a full day, and Category taken from the Cat column.
                                    s = "Insert into StaffWHLeave(Dates,EmpID,OffType,IsFulDay,WkStartOn,CentCode,Category) values('" & dat & "','" & SqlText(dsMaster1_1.Tables(0).Rows(m).Item(0).ToString()) & "','Weekly Off','Yes','" & SqlText(cmbDat.Text) & "','" & SqlText(cmbCC.Text) & "','" & SqlText(dsMaster1_1.Tables(0).Rows(m).Item(1).ToString()) & "')"
                                    mastersql2(s, "StaffWHLeave")
                                Next
                            End If

                        Next

                    Else

                    End If
                    ' view runs even when no staff matched, so the grid shows whatever rows exist,
                    ' possibly none.
                    view()

                End If
            Else
                ' Shown whenever any of the four selections is blank.
                MsgBox("Please check Centre Code and Select Year,Month and Date.")
            End If
        End If

    End Sub

    Private Sub cmbCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCC.Click
        ' Changing the centre drops the loaded rows so they cannot be saved under the new
        ' selection.
        dsMaster3.Clear()
    End Sub

    Private Sub StaffWkOffEntry_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' On every repaint the form and its paint arguments are handed to the shared formback
        ' routine.
        formback(Me, e)
    End Sub
End Class
