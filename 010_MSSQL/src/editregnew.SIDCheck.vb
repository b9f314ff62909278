' Searches the studentid table three times: by mobile number, by mail address, and by name with
' birth date. Each matching row is listed in dg as one comma-joined string. Each search opens the
' master connection, refills the shared dsMaster under the table name "studentid", appends its
' rows and disconnects. dg is emptied only before the first search, so a row matched by several
' criteria appears once per match. The function returns "OK", or shows the error and returns "No".
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class editregnew
    Inherits System.Windows.Forms.Form

    Public Function SIDcheck(mobile, mail, name, dob, dg) As String
        Dim newr As Integer
        Dim s As Object
        Try
            connectMasterDatabase()
            sqlMaster = New SqlCommand("select * from studentid where candidatemobile=@mobile", conMaster)
            sqlMaster.Parameters.AddWithValue("@mobile", Convert.ToString(mobile))
            daMaster = New SqlDataAdapter
            daMaster.SelectCommand = sqlMaster
            ' Clear and Reset drop the previous query's tables and schema, so Fill rebuilds table
            ' s from this query's columns alone.
            dsMaster.Clear()
            dsMaster.Reset()
            s = "studentid"
            daMaster.Fill(dsMaster, s)
            dg.text = ""
            dg.items.clear()
            ' Each row yields columns 1, 3, 7 and 8, each followed by a comma, so values a, b, c,
            ' d give "a,b,c,d,". With no rows nothing is added.
            For newr = 0 To dsMaster.Tables(s).rows.count - 1
                Dim re As Object = 0
                Dim msg As Object = ""
                For re = 1 To 8 Step 1
                    If re = 1 Or re = 3 Or re = 7 Or re = 8 Or re = 63 Then
                        msg = msg & dsMaster.Tables(s).Rows(newr).Item(re).ToString & ","
                    End If
                Next
                dg.Items.Add(msg)

            Next
            DisconnectMasterDatabase()
            If enotext.Text <> "" Then
                ' The enrollment number is matched anywhere within enrollmentno, and quotes are
                ' doubled so the text stays inside the SQL literal.
                LoadTableServermulti("Select studentid.candidatename,studentid.dateofbirth,studentid.candidatemailid,studentid.studid,studentid.candidatemobile from studentid,enrollment where enrollment.enrollmentno like '%" & enotext.Text.Replace("'", "''") & "%' and enrollment.SID=studentid.Studid", "Studentid1", cmbsid, 5)
                ' The box is shown only when the lookup filled cmbsid; nothing here hides it
                ' again.
                If cmbsid.Items.Count > 0 Then
                    Studentidbox.Visible = True
                End If
            End If
            connectMasterDatabase()
            sqlMaster = New SqlCommand("select * from studentid where candidatemailid=@mail", conMaster)
            sqlMaster.Parameters.AddWithValue("@mail", Convert.ToString(mail))
            daMaster = New SqlDataAdapter
            daMaster.SelectCommand = sqlMaster
            dsMaster.Clear()
            dsMaster.Reset()
            daMaster.Fill(dsMaster, s)
            For newr = 0 To dsMaster.Tables(s).rows.count - 1
                Dim re As Object = 0
                Dim mssg As Object = ""
                For re = 1 To 8 Step 1
                    If re = 1 Or re = 3 Or re = 7 Or re = 8 Or re = 63 Then
                        mssg = mssg & dsMaster.Tables(s).Rows(newr).Item(re).ToString & ","
                    End If
                Next
                dg.Items.Add(mssg)
            Next
            DisconnectMasterDatabase()
            connectMasterDatabase()
            ' The pattern matches where the given name is followed by a space in the stored
            ' name or ends it; rows with no birth date match any date.
            sqlMaster = New SqlCommand("select * from studentid where (candidatename like '%' + @name + ' %' or candidatename like '%' + @name) and (convert(varchar,dateofbirth,103) = @dob or dateofbirth is null )", conMaster)
            ' An empty name turns the patterns into '% %' and '%', so every row passing the date
            ' test matches.
            sqlMaster.Parameters.AddWithValue("@name", Convert.ToString(name))
            ' Style 103 gives dd/mm/yyyy, for example 05/03/2001, so the date is formatted in
            ' that same form.
            sqlMaster.Parameters.AddWithValue("@dob", CDate(dob).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
            daMaster = New SqlDataAdapter
            daMaster.SelectCommand = sqlMaster
            dsMaster.Clear()
            dsMaster.Reset()
            daMaster.Fill(dsMaster, s)
            For newr = 0 To dsMaster.Tables(s).rows.count - 1
                Dim re As Object = 0
                Dim k As Object = ""
                For re = 1 To 8 Step 1
                    If re = 1 Or re = 3 Or re = 7 Or re = 8 Or re = 63 Then
                        k = k & dsMaster.Tables(s).Rows(newr).Item(re).ToString & ","
                    End If
                Next
                dg.Items.Add(k)
            Next
            DisconnectMasterDatabase()
            Return "OK"
        Catch ex As Exception
            MsgBox(ex.Message)
            Return "No"
        End Try
    End Function

End Class
