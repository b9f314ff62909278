' Looks for existing student records that match a candidate's mobile number, email address, or
' name with date of birth, and lists each match as a comma-joined line in the passed list control.
' SIDcheck runs three lookups in turn, and each one reuses the shared connection, command, adapter
' and dataset held in modGlob. Each lookup opens the master connection before querying and
' disconnects afterwards. Between the first two lookups, a non-empty enrollment text also fills
' cmbsid and can reveal Studentidbox.
Imports System.Data.SqlClient

Partial Public Class regedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameters are untyped, so dg is used late bound through its text and items members. The
    ''' function returns "OK" when every lookup finishes and "No" after any exception.
    ''' </summary>
    Public Function SIDcheck(ByVal mobile, ByVal mail, ByVal name, ByVal dob, ByVal dg) As String
        Dim opt As String
        Try
            Call modGlob.connectMasterDatabase()          'check for the Existing student by Mobile
            modGlob.sqlMaster = New SqlClient.SqlCommand("select * from studentid where candidatemobile=@mobile", modGlob.conMaster)
            modGlob.sqlMaster.Parameters.AddWithValue("@mobile", Convert.ToString(mobile))
            modGlob.daMaster = New SqlClient.SqlDataAdapter
            modGlob.daMaster.SelectCommand = modGlob.sqlMaster
            modGlob.dsMaster.Clear()
            ' Reset drops the old table schema as well as its rows, so Fill rebuilds "studentid"
            ' with the columns of this query.
            modGlob.dsMaster.Reset()
            Dim tabname As Object = "studentid"
            modGlob.daMaster.Fill(modGlob.dsMaster, tabname)
            ' The list is cleared only here, so later lookups append and a student matching
            ' several criteria appears once per match.
            dg.text = ""
            dg.items.clear()
            Dim i As Integer
            For i = 0 To dsMaster.Tables(tabname).rows.count - 1
                Dim j As Object = 0
                Dim e As Object = ""
                ' This keeps zero-based columns 1, 3, 7 and 8, so a row with those values a, b, c,
                ' d becomes "a,b,c,d," with a trailing comma.
                For j = 1 To 8
                    If j = 1 Or j = 3 Or j = 7 Or j = 8 Or j = 63 Then
                        e = e & dsMaster.Tables(tabname).Rows(i).Item(j).ToString & ","
                    End If
                Next
                dg.Items.Add(e)
            Next


            Call DisconnectMasterDatabase()
            If enotext.Text <> "" Then
                ' Quotes are doubled to keep the typed text inside the literal, and the pattern
                ' matches any enrollment number containing it.
                Call LoadTableServermulti("Select studentid.candidatename,studentid.dateofbirth,studentid.candidatemailid,studentid.studid,studentid.candidatemobile from studentid,enrollment where enrollment.enrollmentno like '%" & enotext.Text.Replace("'", "''") & "%' and enrollment.SID=studentid.Studid", "Studentid1", cmbsid, 5)
                ' The box is shown only when matches exist and is never hidden here.
                If cmbsid.Items.Count > 0 Then Studentidbox.Visible = True
            End If

            Call modGlob.connectMasterDatabase()             'check for the Existing student by Email
            modGlob.sqlMaster = New SqlClient.SqlCommand("select * from studentid where candidatemailid=@mail", modGlob.conMaster)
            modGlob.sqlMaster.Parameters.AddWithValue("@mail", Convert.ToString(mail))
            modGlob.daMaster = New SqlClient.SqlDataAdapter
            modGlob.daMaster.SelectCommand = modGlob.sqlMaster
            modGlob.dsMaster.Clear()
            modGlob.dsMaster.Reset()
            modGlob.daMaster.Fill(modGlob.dsMaster, tabname)

            ' Email matches are appended after the mobile matches.
            For i = 0 To dsMaster.Tables(tabname).rows.count - 1
                Dim j As Object = 0
                Dim e As Object = ""
                For j = 1 To 8
                    If j = 1 Or j = 3 Or j = 7 Or j = 8 Or j = 63 Then
                        e = e & dsMaster.Tables(tabname).Rows(i).Item(j).ToString & ","
                    End If
                Next
                dg.Items.Add(e)
            Next

            Call DisconnectMasterDatabase()

            Call modGlob.connectMasterDatabase()          ' check for the Existing student by Name and Date of Birth
            ' Style 103 formats the date as dd/mm/yyyy, so @dob is sent in that same
            ' format. Rows with no date of birth match on name alone.
            modGlob.sqlMaster = New SqlClient.SqlCommand("select * from studentid where (candidatename like '%' + @name + ' %' or candidatename like '%' + @name) and (convert(varchar,dateofbirth,103) = @dob or dateofbirth is null )", modGlob.conMaster)
            modGlob.sqlMaster.Parameters.AddWithValue("@name", Convert.ToString(name))
            ' CDate reads dob in the current culture, and an unconvertible value throws, so the
            ' function returns "No".
            modGlob.sqlMaster.Parameters.AddWithValue("@dob", CDate(dob).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
            modGlob.daMaster = New SqlClient.SqlDataAdapter
            modGlob.daMaster.SelectCommand = modGlob.sqlMaster
            modGlob.dsMaster.Clear()
            modGlob.dsMaster.Reset()
            modGlob.daMaster.Fill(modGlob.dsMaster, tabname)

            For i = 0 To dsMaster.Tables(tabname).rows.count - 1
                Dim j As Object = 0
                Dim e As Object = ""
                For j = 1 To 8
                    If j = 1 Or j = 3 Or j = 7 Or j = 8 Or j = 63 Then
                        e = e & dsMaster.Tables(tabname).Rows(i).Item(j).ToString & ","
                    End If
                Next
                dg.Items.Add(e)
            Next

            Call DisconnectMasterDatabase()
            opt = "OK"
        Catch ex As Exception
            ' Rows already added to dg stay in place after an error.
            MsgBox(ex.Message)
            opt = "No"


        End Try
        Return opt
    End Function


End Class
