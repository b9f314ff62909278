' Keeps shared SQL Server and OLE DB connections, adapters and datasets, plus helpers that reload
' those datasets, stamp rows and copy rows from one database to another. tempserver, tempclient,
' tempclient1 and tempmaster each empty a shared DataSet and fill it under the given table name,
' so callers read the result from the module field afterwards, and each call replaces what the
' previous call loaded. con1 to con3 come from application settings, while con4 starts empty.
' addclientmaster reads rows through SqlClient, appends them over OLE DB and stamps updatedon on
' both sides for each row. Errors show up as message boxes rather than being thrown to the caller.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlException
Public Module pmodule
    Public MACHINEID As String = ""
    Public machinename As String = ""
    Public regby As String = ""
    Public RECD As Integer
    Public MREC As Integer
    Public sqlcon As String = ""
    ''' <summary>
    ''' Used by both tempmaster (con4) and attachmaster (con1), so whichever of them ran last
    ''' decides which database this connection points to.
    ''' </summary>
    Public conMaster As New SqlClient.SqlConnection
    Public daMaster As New SqlClient.SqlDataAdapter
    Public sqlMaster As New SqlClient.SqlCommand
    Public cmdBuilderMaster As New SqlClient.SqlCommandBuilder
    Public dsMaster As New DataSet
    ''' <summary>
    ''' Used by tempserver and tempserverstamp with con3, and by tempclient1 with con4. The first
    ''' two assign con3 only when the connection is closed, so an already open connection keeps
    ''' whatever string it has.
    ''' </summary>
    Public offconMaster2 As New OleDb.OleDbConnection
    Public offdaMaster2 As New OleDb.OleDbDataAdapter
    Public offsqlMaster2 As New OleDb.OleDbCommand
    Public offdsMaster2 As New DataSet
    Public offcb2 As New OleDb.OleDbCommandBuilder
    ''' <summary>
    ''' Used only by tempclient and tempclientstamp, which reopen it with con4 on every call.
    ''' </summary>
    Public offconMaster3 As New OleDb.OleDbConnection
    Public offdaMaster3 As New OleDb.OleDbDataAdapter
    Public offsqlMaster3 As New OleDb.OleDbCommand
    Public offdsMaster3 As New DataSet
    Public offcb3 As New OleDb.OleDbCommandBuilder
    Public defaultsccode As String
    Public controlsc As String = ""
    ''' <summary>
    ''' These settings are read once, when the module is first initialized.
    ''' </summary>
    Public con1 As String = My.Settings.AcademicsSql
    Public con2 As String = My.Settings.CentralDb
    Public con3 As String = My.Settings.CentralAcademics
    ''' <summary>
    ''' tempclient, tempclient1, tempclientstamp and tempmaster all connect with this value, so it
    ''' must hold a connection string before any of them is called.
    ''' </summary>
    Public con4 As String = ""
    ''' <summary>
    ''' TypeName gives the exact runtime class name, so a subclass of TextBox falls through to Case
    ''' Else. That branch recurses into containers such as panels, which clears nested controls at
    ''' any depth.
    ''' </summary>
    Public Sub ClearAll(ByVal C As Control)
        Dim ctrl As Control
        For Each ctrl In C.Controls
            Select Case TypeName(ctrl)
                Case "TextBox"
                    ctrl.Text = ""
                Case "ComboBox"
                    ctrl.Text = ""
                Case "MaskedTextBox"
                    ctrl.Text = ""
                Case "CheckBox"
                    Dim ch As CheckBox
                    ch = CType(ctrl, CheckBox)
                    ch.Checked = False
                Case Else
                    If ctrl.Controls.Count > 0 Then
                        ClearAll(ctrl)
                    ElseIf ctrl.HasChildren Then
                        ClearAll(ctrl)
                    End If
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Leaves the connection open after filling. When sqlst is an UPDATE statement, as
    ''' addclientmaster passes, Fill simply executes it and adds no table.
    ''' </summary>
    Public Sub tempserver(ByVal sqlst As String, ByVal tn As String)

        Try

            If offconMaster2.State = ConnectionState.Closed Then
                offconMaster2.ConnectionString = con3
                offconMaster2.Open()
            End If
            offdaMaster2 = New OleDb.OleDbDataAdapter(sqlst, offconMaster2)

            ' Reset drops the old tables and schema, so table tn is rebuilt from this query's
            ' columns without clashing with an earlier table.
            offdsMaster2.Clear()
            offdsMaster2.Reset()
            offdaMaster2.Fill(offdsMaster2, tn)
            ' The builder lets a later Update call on offdaMaster2 generate insert, update and
            ' delete commands from the select text.
            offcb2 = New OleDb.OleDbCommandBuilder(offdaMaster2)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The connection is closed and reopened on each call so that a changed con4 takes effect. It
    ''' is closed again after filling, and the filled dataset stays usable offline.
    ''' </summary>
    Public Sub tempclient(ByVal sqlst As String, ByVal tn As String)
        Try
10:
            If offconMaster3.State = ConnectionState.Open Then
                offconMaster3.Close()
            End If
            offconMaster3.ConnectionString = con4
            offconMaster3.Open()
            offdaMaster3 = New OleDb.OleDbDataAdapter(sqlst, offconMaster3)

            offdsMaster3.Clear()
            offdsMaster3.Reset()
            offdaMaster3.Fill(offdsMaster3, tn)
            offconMaster3.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as tempclient, but it uses offconMaster2 and offdsMaster2, so it overwrites
    ''' what tempserver loaded. Because it leaves the connection closed, the next tempserver call
    ''' applies con3 again.
    ''' </summary>
    Public Sub tempclient1(ByVal sqlst As String, ByVal tn As String)
        Try
10:
            If offconMaster2.State = ConnectionState.Open Then
                offconMaster2.Close()
            End If
            offconMaster2.ConnectionString = con4
            offconMaster2.Open()
            offdaMaster2 = New OleDb.OleDbDataAdapter(sqlst, offconMaster2)

            offdsMaster2.Clear()
            offdsMaster2.Reset()
            offdaMaster2.Fill(offdsMaster2, tn)
            offconMaster2.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' OLE DB binds parameters by position, so sqlst must contain exactly one ? placeholder, which
    ''' receives studentid.
    ''' </summary>
    Private Sub tempserverstamp(ByVal sqlst As String, ByVal studentid As String)
        Try
            If offconMaster2.State = ConnectionState.Closed Then
                offconMaster2.ConnectionString = con3
                offconMaster2.Open()
            End If
            Using cmd As New OleDb.OleDbCommand(sqlst, offconMaster2)
                cmd.Parameters.AddWithValue("?", studentid)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub tempclientstamp(ByVal sqlst As String, ByVal studentid As String)
        Try
            If offconMaster3.State = ConnectionState.Open Then
                offconMaster3.Close()
            End If
            offconMaster3.ConnectionString = con4
            offconMaster3.Open()
            Using cmd As New OleDb.OleDbCommand(sqlst, offconMaster3)
                cmd.Parameters.AddWithValue("?", studentid)
                cmd.ExecuteNonQuery()
            End Using
            offconMaster3.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clear without Reset keeps the schema of table tn in dsMaster. Fill then merges rows by
    ''' primary key if the table has one, and otherwise appends them. The connection is left open.
    ''' </summary>
    Public Sub tempmaster(ByVal sqlst As String, ByVal tn As String)
        Try
            If conMaster.State = ConnectionState.Open Then
                conMaster.Close()
            End If

            conMaster.ConnectionString = con4
            conMaster.Open()
            sqlMaster = New SqlClient.SqlCommand(sqlst, conMaster)
            daMaster = New SqlClient.SqlDataAdapter
            daMaster.SelectCommand = sqlMaster
            dsMaster.Clear()
            daMaster.Fill(dsMaster, tn)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Points conMaster at con1 and leaves it open for the caller.
    ''' </summary>
    Public Sub attachmaster()
        Try
            If conMaster.State = ConnectionState.Open Then
                conMaster.Close()
            End If
            conMaster.ConnectionString = con1
            conMaster.Open()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Copies every row returned by sqlst (read with con1) into table tn1 (on con3) one row at a
    ''' time, showing progress on the progressb form as it goes.
    ''' </summary>
    Public Sub addclientmaster(ByVal sqlst As String, ByVal tn As String, ByVal sqlst1 As String, ByVal tn1 As String)
        Dim err As Integer = 0
        Dim conserver As OleDb.OleDbConnection = Nothing
        Try

            Dim connectionString As String = con1
            Dim olecon As New SqlClient.SqlConnection(connectionString)
            Dim datas As New DataSet
            Dim olda As SqlClient.SqlDataAdapter
            Dim cb1 As SqlClient.SqlCommandBuilder
            olda = New SqlClient.SqlDataAdapter(sqlst, connectionString)
            cb1 = New SqlClient.SqlCommandBuilder(olda)
            olda.Fill(datas, tn)

            Dim datas1 As DataSet
            Dim olda1 As OleDb.OleDbDataAdapter
            Dim cb2 As OleDb.OleDbCommandBuilder
            conserver = New OleDb.OleDbConnection
            conserver.ConnectionString = con3
            conserver.Open()
            datas1 = New DataSet
            olda1 = New OleDb.OleDbDataAdapter(sqlst1, conserver)
            olda1.Fill(datas1, tn1)
            ' olda1.Update relies on this builder for its insert command, so sqlst1 must select
            ' the table's key columns.
            cb2 = New OleDb.OleDbCommandBuilder(olda1)

            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim dr As DataRow
            progressb.ProgressBar1.Minimum = 0
            ' datas was filled only with tn, so Tables(0) is the same table the loop walks.
            progressb.ProgressBar1.Maximum = datas.Tables(0).Rows.Count
            progressb.ProgressBar1.Value = 0
            progressb.Show()
            For i = 0 To datas.Tables(tn).Rows.Count - 1
                progressb.Show()
                progressb.Label1.Refresh()
                progressb.ProgressBar1.Value += 1
                progressb.ProgressBar1.Refresh()
                progressb.Refresh()
                dr = datas1.Tables(tn1).NewRow
                ' Values are copied by column position, so the source query's column order must
                ' match tn1, and tn1 needs at least as many columns.
                For j = 0 To datas.Tables(tn).Columns.Count - 1
                    dr(j) = datas.Tables(tn).Rows(i).Item(j)
                Next
                Try

                    datas1.Tables(tn1).Rows.Add(dr)
                    ' Updating after each Add commits every row on its own, so a failure affects
                    ' only that row.
                    olda1.Update(datas1, tn1)

                    ' Both stamps pass column 0 as studentid, so the source's first column must be
                    ' the student id. The null check stops earlier stamps from being overwritten;
                    ' a 2:05 pm run writes 14:05 in the HH:mm part.
                    tempserverstamp("Update " & tn & " set updatedon='" & System.Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "'" & " where updatedon is null and studentid=?", System.Convert.ToString(datas.Tables(tn).Rows(i).Item(0)))

                    tempclientstamp("Update " & tn & " set updatedon='" & System.Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "'" & " where updatedon is null and studentid=?", System.Convert.ToString(dr.Item(0)))

                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' Rejecting an Added row removes it from the table; otherwise every later
                    ' Update call would retry the failed insert.
                    If dr.RowState = DataRowState.Added Then dr.RejectChanges()
                    err = 1
                End Try

            Next
            ' Both branches run the same bulk stamp through tempserver, which executes the UPDATE
            ' on con3 for any tn rows still unstamped; only the message differs.
            If err = 0 Then
                MsgBox("Completed.")
                tempserver("Update " & tn & " set updatedon='" & System.Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "'" & " where updatedon is null", tn1)

            ElseIf err = 1 Then
                MsgBox("Completed with some errors.")
                tempserver("Update " & tn & " set updatedon='" & System.Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "'" & " where updatedon is null", tn1)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Only conserver is disposed here; the progress form is left showing.
            If conserver IsNot Nothing Then conserver.Dispose()
        End Try
    End Sub


End Module
