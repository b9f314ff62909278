Imports System.Data.SqlClient

' The handlers of Vital's buttons and school boxes that nothing joined, written after the sibling
' screens' controls of the same names: SHOW and REFRESH as on regform and offreg, "Select Sch."
' and "Register School" of the School Details as on Reg15 and reguniv.
Partial Public Class Vital

    ''' <summary>SHOW: the hall ticket of the saved registration in the report viewer, without printing.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(regno) = "" Then
            MsgBox("Registration details not saved. Please retry the registration.")
            Exit Sub
        End If
        report1.Refresh()
        report1.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)
        report1.RecordSelectionFormula = "{offlinehallview.regno}= '" & Trim(regno) & "' "
        report1.DataDefinition.FormulaFields("webcode").Text = """" & webcode(Trim(regno)).ToString() & """"
        reprintbill.CrystalReportViewer1.ReportSource = report1
        reprintbill.Show()
    End Sub

    ''' <summary>REFRESH: clears the entry for the next candidate (a kept regno would only reprint).</summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        enable()
        MSSQL.m1.ClearAll(Me)
        regno = ""
        sid = ""
    End Sub

    ''' <summary>Select Sch.: the school search over the school PIN (reg1.schoolsearch 1, as Reg15's).</summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        szonecode.Text = ""
        szonename.Text = ""
        If Trim(sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text) <> "" Then
            reg1.schoolsearch = 1
            schoolsN.Show()
        Else
            MsgBox("Please enter the school Postal code.")
        End If
    End Sub

    ''' <summary>Register School: a school the search does not find is added through schooladd, which fills the PIN boxes.</summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        schooladd.Show()
    End Sub

    ''' <summary>
    ''' The school PIN complete (its last box left), or the school's state chosen: the zone of the
    ''' PIN (in that state, when one is chosen) fills the zone boxes the save needs, and the state
    ''' when none is chosen. A PIN of no known zone leaves them empty.
    ''' </summary>
    Private Sub schoolzone(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sp6.LostFocus, sstate.LostFocus, sstate.SelectedIndexChanged
        Dim pin As String = sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text
        If Trim(pin).Length <> 6 Then Exit Sub
        Dim t As New DataTable
        Using cn As New SqlConnection(My.Settings.schoolregisterConnectionString)
            Dim da As New SqlDataAdapter("select n.zonecode, n.zonename, z.state from schoolzones z join schzonenames n on n.zonecode = z.zonecode where z.pincode = @pin and (@state = '' or z.state = @state)", cn)
            da.SelectCommand.Parameters.AddWithValue("@pin", Trim(pin))
            da.SelectCommand.Parameters.AddWithValue("@state", Trim(sstate.Text))
            da.Fill(t)
        End Using
        If t.Rows.Count = 0 Then
            szonename.Text = ""
            MsgBox("Sorry! we are not able to identify the zone.")
            Exit Sub
        End If
        szonecode.Text = t.Rows(0)(0).ToString
        szonename.Text = t.Rows(0)(1).ToString
        If Trim(sstate.Text) = "" Then sstate.Text = t.Rows(0)(2).ToString
    End Sub

    ''' <summary>The zone code belongs to the zone named: a cleared zone name clears it too.</summary>
    Private Sub szonename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles szonename.TextChanged
        If Trim(szonename.Text) = "" Then szonecode.Text = ""
    End Sub
End Class
