' Runs SQL text against SQL Server and loads the rows into DataSets, either into a new DataSet
' shown in a grid (viewTable188) or into shared form-level DataSets (mastersql2, mastersql3,
' mastersql4). Each query routine first reopens its connection with a fixed connection string,
' then builds a command and a new adapter and fills the target. Connections stay open after a
' fill, and the matching Disconnect routine closes them. Numbers 2 and 3 use CON1 and CON3, while
' 4 and the grid routine use CON2.
Option Strict Off
Option Explicit On

Partial Public Class ttc1

    Inherits System.Windows.Forms.Form

    '-----Displaying in DataGrid View
    Sub viewTable188(ByVal sqlst, ByVal tn, ByVal dg)
        ' Parameters are untyped, so dg is late-bound and members such as dg.readonly resolve at
        ' run time.
        Dim ds As DataSet
        Dim cmd, i
        Try
            ' SqlConnection refuses a ConnectionString change while open, so an open connection is
            ' closed before the string is set.
            If conedit.State = ConnectionState.Open Then
                conedit.Close()
            End If
            conedit.ConnectionString = CON2
            conedit.Open()
        Catch ex As Exception
            MessageBox.Show("Error connecting to the Central Server. ", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        cmd = New SqlClient.SqlCommand(sqlst, conedit)
        ' The shared adapter is replaced on every call, and each call binds a fresh DataSet, so
        ' earlier grid data is never reused.
        daedit.Dispose()
        daedit = New SqlClient.SqlDataAdapter
        ds = New DataSet
        daedit.SelectCommand = cmd
        ds.Clear()
        ds.Reset()
        Try
            ' The table name "x" must match the DataMember set below, or the grid binds nothing.
            daedit.Fill(ds, "x")
        Catch ex As Exception
            MessageBox.Show("Error retrieving data from the Central Server. " & ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        dg.DataSource = ds
        dg.DataMember = "x"
        dg.AlternatingRowsDefaultCellStyle.BackColor = Color.Beige

        ' Sets that the user cannot type directly into the DataGridView.
        dg.readonly = True
        ' With adding disabled the grid has no blank new-row placeholder, so the row count shown
        ' next equals the records retrieved.
        dg.allowusertoaddrows = False
        dg.allowusertodeleterows = False

        'Counts the number of records retrieved
        controltable1.S4.Text = "Displaying " & dg.Rows.Count & " record(s)"

        For i = 0 To dg.ColumnCount - 1
            ' Only exact header matches get the time format, so a value at five past two in the
            ' afternoon shows as 14:05.
            If dg.Columns(i).headertext = "Start At" Or dg.Columns(i).headertext = "End At" Then
                dg.Columns(i).DefaultCellStyle.Format = "HH:mm"
            End If
            ' Date format goes to any header containing Start Date or End Date, or to a date column
            ' whose header contains "on" once the header is lowercased.
            If InStr(dg.Columns(i).headertext, "Start Date") > 0 Or InStr(dg.Columns(i).headertext, "End Date") > 0 Or (InStr(LCase(dg.Columns(i).headertext), "on") > 0 And dg.Columns(i).ValueType Is GetType(Date)) Then
                ' This runs after the time check, so a column meeting both conditions ends with
                ' the date format: day, abbreviated month, four-digit year.
                dg.Columns(i).DefaultCellStyle.Format = "dd-MMM-yyyy"
            End If
        Next i
    End Sub

    Sub connectMasterDatabase2()
        Try

            ' Reconnecting on every query resets any earlier state of the shared connection before
            ' the fill.
            If conMaster2.State = ConnectionState.Open Then
                conMaster2.Close()
            End If

            conMaster2.ConnectionString = CON1
            conMaster2.Open()

        Catch ex As Exception
            MessageBox.Show("Error connecting to the Central Server. ", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Sub DisconnectMasterDatabase2()
        Try
            conMaster2.Close()
        Catch ex As SqlClient.SqlException
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub mastersql2(ByVal sqlst, ByVal tn)

        Try
            ' The connect routine handles its own error, so this routine goes on to build the
            ' command and fill even when the connection did not open.
            connectMasterDatabase2()
            sqlMaster2 = New SqlClient.SqlCommand(sqlst, conMaster2)
            daMaster2 = New SqlClient.SqlDataAdapter
            daMaster2.SelectCommand = sqlMaster2
            dsMaster2.Clear()
            ' Reset drops the old tables and schema, so a new query under the same table name
            ' rebuilds its columns and does not merge into the old ones.
            dsMaster2.Reset()
            daMaster2.Fill(dsMaster2, tn)
        Catch ex As Exception
            ' The "LF1.3" suffix tells this routine's errors apart; mastersql3 and mastersql4 both
            ' append "LF1.1".
            MsgBox(ex.Message & "LF1.3")
        End Try

    End Sub

    Sub connectMasterDatabase3()
        Try

            If conMaster3.State = ConnectionState.Open Then
                conMaster3.Close()
            End If

            conMaster3.ConnectionString = CON3
            conMaster3.Open()

        Catch ex As Exception
            MessageBox.Show("Error connecting to the Central Server. ", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Sub DisconnectMasterDatabase3()
        Try
            conMaster3.Close()
        Catch ex As SqlClient.SqlException
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub mastersql3(ByVal sqlst, ByVal tn)

        Try
            connectMasterDatabase3()
            sqlMaster3 = New SqlClient.SqlCommand(sqlst, conMaster3)
            daMaster3 = New SqlClient.SqlDataAdapter
            daMaster3.SelectCommand = sqlMaster3
            dsMaster3.Clear()
            dsMaster3.Reset()
            daMaster3.Fill(dsMaster3, tn)
        Catch ex As Exception
            MsgBox(ex.Message & "LF1.1")
        End Try

    End Sub

    Sub connectMasterDatabase4()
        Try

            If conMaster4.State = ConnectionState.Open Then
                conMaster4.Close()
            End If

            ' Number 4 shares CON2 with the grid routine but keeps its own connection object.
            conMaster4.ConnectionString = CON2
            conMaster4.Open()

        Catch ex As Exception
            MessageBox.Show("Error connecting to the Central Server. ", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Sub DisconnectMasterDatabase4()
        Try
            conMaster4.Close()
        Catch ex As SqlClient.SqlException
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub mastersql4(ByVal sqlst, ByVal tn)

        Try
            connectMasterDatabase4()
            sqlMaster4 = New SqlClient.SqlCommand(sqlst, conMaster4)
            daMaster4 = New SqlClient.SqlDataAdapter
            daMaster4.SelectCommand = sqlMaster4
            dsMaster4.Clear()
            dsMaster4.Reset()
            daMaster4.Fill(dsMaster4, tn)
        Catch ex As Exception
            MsgBox(ex.Message & "LF1.1")
        End Try

    End Sub

End Class
