' Looks up online payment records through a stored procedure and shows them in a grid when the
' button is clicked. The filters are a date range and optional reference, name and receipt text.
' The click handler calls the query method. That method builds the parameters from the form
' controls, gets a connection from the open helper, fills a table and hands the connection back to
' the close helper.
Imports System.Data.SqlClient
Public Class checkOnline

    Dim cN4 As String = My.Settings.OnlinetransactionsConnectionString
    ''' <summary>
    ''' Any exception from Open is discarded, so the returned connection may not be open.
    ''' </summary>
    Public Function OpenConnection4() As SqlConnection
        Dim connection4 As New SqlConnection(cN4)

        Try
            connection4.Open()
        Catch e As Exception
        End Try
        Return connection4
    End Function

    ''' <summary>
    ''' A connection that is not open is left untouched, so calling this twice does nothing the
    ''' second time.
    ''' </summary>
    Public Sub CloseConnection4(ByVal conn As SqlConnection)
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
    End Sub

    Private Sub checkOnline_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Function getonlinepaymentdetails() As DataTable
        Dim dataTable As New DataTable()

        Dim cm As New SqlCommand("sp_getonlinepaymentstatus")
        Dim da As Object
        cm.CommandType = CommandType.StoredProcedure

        cm.Parameters.Clear()
        Dim p3 As SqlParameter = New SqlParameter("@date1", SqlDbType.NVarChar, 10)
        p3.Direction = ParameterDirection.Input
        ' The yyyy-MM-dd form is always exactly ten characters for four-digit years, matching the
        ' declared parameter length.
        p3.Value = Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd")
        cm.Parameters.Add(p3)

        Dim p7 As SqlParameter = New SqlParameter("@date2", SqlDbType.NVarChar, 10)
        p7.Direction = ParameterDirection.Input
        p7.Value = Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd")
        cm.Parameters.Add(p7)

        Dim p13 As SqlParameter = New SqlParameter("@fref", SqlDbType.NVarChar, 100)
        p13.Direction = ParameterDirection.Input
        ' Blank or whitespace-only text is sent as DBNull rather than an empty string; the name
        ' and receipt boxes below follow the same rule.
        If Trim(tref.Text) = "" Then
            p13.Value = DBNull.Value
        Else
            p13.Value = Trim(tref.Text)
        End If
        cm.Parameters.Add(p13)

        Dim p14 As SqlParameter = New SqlParameter("@cname", SqlDbType.NVarChar, 100)
        p14.Direction = ParameterDirection.Input
        If Trim(tname.Text) = "" Then
            p14.Value = DBNull.Value
        Else
            p14.Value = Trim(tname.Text)
        End If
        cm.Parameters.Add(p14)
        Dim p15 As SqlParameter = New SqlParameter("@receiptno", SqlDbType.NVarChar, 50)
        p15.Direction = ParameterDirection.Input
        If Trim(treceipt.Text) = "" Then
            p15.Value = DBNull.Value
        Else
            p15.Value = Trim(treceipt.Text)
        End If
        cm.Parameters.Add(p15)
        da = New SqlDataAdapter(cm)

        cm.Connection = OpenConnection4()
        Try
            da.Fill(dataTable)
            dgdetails.DataSource = dataTable
        Catch ex As Exception
            ' On failure the returned table holds a single desc column with one error row, and the
            ' grid is not rebound.
            dataTable.Columns.Add("desc", Type.GetType("System.String"))
            dataTable.Rows.Add("Error " & ex.ToString)
            MessageBox.Show("Could not load online payment details: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        CloseConnection4(cm.Connection)
        Return dataTable
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The returned table is discarded; the grid binding inside the function is the visible
        ' result.
        Call getonlinepaymentdetails()

    End Sub
End Class
