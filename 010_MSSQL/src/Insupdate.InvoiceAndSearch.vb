Imports System.Data.SqlClient

Partial Public Class Insupdate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped fields. statementrow is the row index of dgstatement that Button2_Click reads, and
    ''' slno receives column 11 of that row.
    ''' </summary>
    Private statementrow, slno

    Friend WithEvents dgstatement As System.Windows.Forms.DataGridView
    Friend WithEvents dgpayments As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Numbers, account by account, every payment without an invoice number or rplgroup dated up to
    ''' the latest statement value date. Each instrument gets its own transaction, which bumps the
    ''' account's counter and stamps the instrument. A half-transparent wait form shows progress,
    ''' and a modal form reports completion.
    ''' </summary>
    Private Sub funinvoice()

        'Logic
        '*************************************************************************************************************************
        ' if year is 2018  - 2019 then Invoicenumber series would be 1718,1819
        ' account Invoice generated in 1819 go upto 004510. then next series become 1819/004511 and goes upto 999999..no reset
        ' for every account if an invoice is generated it acquires a new series
        ' year starts in April and hence there needs to be the first code. 
        '****************************************************************************************************************************

        'beginning of code block 1
        Dim Str2 As String, Str3 As String, j, fstr
        ' mynum holds the counter read from accounts. It is declared once for the whole run, not
        ' per account.
        Dim mynum As Object = 0
        ' The year runs from April. In February 2019, Str2 is "0018" and Str3 "0019", so fstr is
        ' "1819"; in May 2019 it is "1920". The "00" prefix followed by taking the last two
        ' characters keeps two digits, so 2009 gives "08".
        If Month(Now) < 4 Then
            Str2 = "00" & Val(CDbl(Year(Now).ToString.Substring(2)) - 1).ToString
            Str3 = "00" & Year(Now).ToString.Substring(2)
        Else
            Str2 = "00" & Year(Now).ToString.Substring(2)
            Str3 = "00" & (Val(Year(Now).ToString.Substring(2)) + 1).ToString
        End If
        fstr = Str2.Substring(Str2.Length - 2) & Str3.Substring(Str3.Length - 2)
        'extracting the last digits so that only the last two digits of the current year is used

        'end of code block 1

        Dim mydate = QuickMod.AssignTableServer("Select max([value date]) from dbsstatement", "df")

        ' CN2New1 carries only the 'ERR' updates below, outside any transaction.
        Dim CN2New1 As New SqlConnection()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        Dim mycb As New SqlCommandBuilder


        If CN2New1.State = ConnectionState.Open Then CN2New1.Close()
        CN2New1.ConnectionString = My.Settings.sovereignConnectionString
        CN2New1.Open()
        'beginning of code block 2
        tempsql51("Select count(*) from paymentsdummyv where rplgroup is null and invoicenumber is null and invoicedate<='" & (Convert.ToDateTime(DateAdd(DateInterval.Day, 0, mydate))).ToString("yyyy-MM-dd") & "'", "in2")
        ' ct is the total count shown in the progress label as "n out of ct".
        Dim ct As Object = dsMaster51.Tables(0).Rows(0).Item(0)
        Dim ktr As Object = 0


        Dim Form3 As New Form


        'variable declaration for fonts
        Dim archFont As String
        Dim mainfontsize As Integer

        'begining of code block 3...This form is used to display the program is searching for records.

        Form3.Size = New Size(500, 500)
        Form3.Location = New Point(600, 100)
        Form3.Name = "Sample2"
        Form3.Text = "Please wait ......... creating Invoice Number "
        Form3.StartPosition = FormStartPosition.CenterScreen
        Form3.WindowState = FormWindowState.Maximized
        Form3.ControlBox = False

        Dim lbl3 As New Label
        lbl3.AutoSize = False
        lbl3.Location = New Point(500, 400)
        lbl3.Size = New Size(500, 100)

        archFont = "Microsoft Sans Serif"
        mainfontsize = 14
        Dim mycurfont3 As New Font(archFont, mainfontsize, FontStyle.Bold)
        lbl3.Font = mycurfont3
        Form3.Controls.Add(lbl3)
        ' Show, not ShowDialog, lets the loop run while the form is up; DoEvents below keeps it
        ' painted.
        Form3.Opacity = 0.5
        Form3.Show()
        'end of code block 3
        Dim AC = ""


        tempsql("Select distinct accountname from paymentsdummyv where rplgroup is null and invoicenumber is null and invoicedate<='" & (Convert.ToDateTime(DateAdd(DateInterval.Day, 0, mydate))).ToString("yyyy-MM-dd") & "'", "in2")

        Dim i
        ' The rows read here are the distinct account names with pending payments.
        For i = 0 To dsMaster2.Tables(0).Rows.Count - 1

            Dim acname As String = dsMaster2.Tables(0).Rows(i).Item(0).ToString
            ' AC, with quotes doubled, goes into the SQL text built below; acname goes unchanged
            ' into the parameter at 668.
            AC = acname.Replace("'", "''")
            Dim myabbr = QuickMod.AssignTableServer("Select companyname from accounts where accnicname='" & AC & "'", "ac1")
            ' Takes up to 100 pending instruments at a time, oldest insdated first. Every
            ' processed instrument gets an invoice number or 'ERR' and so drops out of the next
            ' query. The loop ends when a query returns none.
            Do
                tempsql51("Select top 100 instrumentid from paymentsdummyv where rplgroup is null and invoicenumber is null and invoicedate<='" & (Convert.ToDateTime(DateAdd(DateInterval.Day, 0, mydate))).ToString("yyyy-MM-dd") & "' and accountname ='" & AC & "' order by insdated,instrumentid", "in2")
                For j = 0 To dsMaster51.Tables(0).Rows.Count - 1

                    Dim myinst = dsMaster51.Tables(0).Rows(j).Item(0).ToString
                    Dim mycommd1 As SqlCommand, trans As SqlTransaction, mycommd1n As Object, mystr1 As Object
                    ' An empty account name gets the mark 'ERR' instead of a number, which still
                    ' takes the row out of the pending set.
                    If AC <> "" Then

                        ' A new connection on CN3 for each instrument, with a transaction named
                        ' "invoice1", so each number is committed on its own.
                        Dim Cnn As New SqlConnection()
                        Cnn.ConnectionString = CN3
                        Cnn.Open()
                        mycommd1 = Cnn.CreateCommand()
                        trans = Cnn.BeginTransaction("invoice1")
                        Try
                            mycommd1.Connection = Cnn
                            mycommd1.Transaction = trans

                            mycommd1.CommandText = "Select top 1 invoice from accounts where accnicname=@accnicname"
                            mycommd1.Parameters.AddWithValue("@accnicname", acname)
                            Dim myreader As SqlDataReader = mycommd1.ExecuteReader()
                            ' The query asks for one row, so mynum becomes that account's stored
                            ' counter plus one.
                            Do While myreader.Read()
                                mynum = myreader.GetValue(0)
                                mynum = mynum + 1
                            Loop
                            myreader.Close()
                            mycommd1.Parameters.Clear()
                            mycommd1.CommandText = "update accounts set invoice=@invoice  where companyname=@companyname"
                            mycommd1.Parameters.AddWithValue("@invoice", mynum)
                            mycommd1.Parameters.AddWithValue("@companyname", Convert.ToString(myabbr))
                            mycommd1.ExecuteNonQuery()
                            ' For example, company "ABC", fstr "1819" and counter 4511 give
                            ' "ABC/1819/4511". The number is written as it is, with no padding
                            ' added.
                            mystr1 = myabbr & "/" & fstr & "/" & mynum

                            ' Bound to the same transaction, so the counter bump and the
                            ' instrument's number commit or roll back together.
                            mycommd1n = New SqlCommand("update paymentsdummyv set invoicenumber=@invoicenumber where instrumentid=@instrumentid", Cnn, trans)
                            mycommd1n.Parameters.AddWithValue("@invoicenumber", Convert.ToString(mystr1))
                            mycommd1n.Parameters.AddWithValue("@instrumentid", myinst)
                            da.Dispose()
                            da = New SqlDataAdapter
                            da.InsertCommand = mycommd1n
                            ' The command is run directly; the adapter only holds it.
                            da.InsertCommand.ExecuteNonQuery()

                            trans.Commit()
                            mycommd1.Connection.Close()

                        Catch ex As Exception
                            ' A failure rolls back only the current instrument, then closes the
                            ' connections and the wait form and leaves. Instruments numbered
                            ' before it stay committed, and Button3 still goes on to Fun3.
                            MsgBox("Error in updating the Invoice number.")
                            trans.Rollback("invoice1")
                            mycommd1.Connection.Close()
                            CN2New1.Close()
                            Form3.Close()
                            Exit Sub

                        End Try

                    Else

                        Dim mycommd2n = New SqlCommand("update paymentsdummyv set invoicenumber='ERR' where instrumentid=@instrumentid", CN2New1)
                        mycommd2n.Parameters.AddWithValue("@instrumentid", myinst)
                        da.Dispose()
                        da = New SqlDataAdapter
                        da.InsertCommand = mycommd2n
                        da.InsertCommand.ExecuteNonQuery()

                    End If
                    ' Counts numbered and 'ERR' rows alike.
                    ktr = ktr + 1
                    lbl3.Text = "Creating Invoice Number. " + ktr.ToString + " out of " & ct
                    lbl3.Refresh()
                    Form3.Refresh()
                    ' Lets the wait form repaint and take messages while the loop keeps the UI
                    ' thread busy.
                    Application.DoEvents()
                Next

            Loop Until dsMaster51.Tables(0).Rows.Count = 0

        Next

        CN2New1.Close()
        Form3.Close()

        Dim Form4 As New Form

        Form4.Size = New Size(500, 500)
        Form4.Location = New Point(600, 100)
        Form4.Name = "Sample3"
        Form4.Text = " Completed creating Invoice Number "
        Form4.StartPosition = FormStartPosition.CenterScreen
        Form4.WindowState = FormWindowState.Maximized
        Form4.ControlBox = True

        Dim lbl4 As New Label
        lbl4.AutoSize = False
        lbl4.Location = New Point(500, 400)
        lbl4.Size = New Size(500, 100)

        lbl4.Font = mycurfont3
        lbl4.Text = "Generating Invoice Number for the given date is completed."
        Form4.Controls.Add(lbl4)
        Form4.Opacity = 1

        ' ShowDialog blocks until the user closes the form, so Fun3 runs only after that.
        Form4.ShowDialog()

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Fun3 runs whether funinvoice finished or left early on an error.
        funinvoice()
        Fun3()
    End Sub

    ''' <summary>
    ''' Runs after the invoice numbers are made: lists the statement rows still to be linked again,
    ''' as LinkLabel1 does, so the screen shows the state the invoicing left.
    ''' </summary>
    Private Sub Fun3()
        LinkLabel1_LinkClicked(LinkLabel1, Nothing)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click


        ' An empty box does nothing.
        If Trim(TextBox1.Text) <> "" Then
            Dim mn
            mn = Trim(TextBox1.Text)
            ' Quotes are doubled because mn is placed inside the SQL string literals below.
            mn = Replace(mn, "'", "''")
            Dim lnkcell As DataGridViewLinkCell, celltx1 As DataGridViewTextBoxCell, celltx2 As DataGridViewTextBoxCell, celltx3 As DataGridViewTextBoxCell, celltx4 As DataGridViewTextBoxCell, celltx5 As DataGridViewTextBoxCell, celltx6 As DataGridViewTextBoxCell, celltx7 As DataGridViewTextBoxCell, celltx8 As DataGridViewTextBoxCell, celltx9 As DataGridViewTextBoxCell, celltx11 As DataGridViewTextBoxCell
            Dim newRow As DataGridViewRow

            Dim Form3 As New Form


            'begining of code block 3...This form is used to display the program is searching for records.

            Form3.Size = New Size(500, 500)
            Form3.Location = New Point(600, 100)
            Form3.Name = "Sample2"
            Form3.Text = "Please wait ......... Searching ........ "
            Form3.StartPosition = FormStartPosition.CenterScreen
            Form3.WindowState = FormWindowState.Maximized
            Form3.ControlBox = False
            Form3.Opacity = 0.5
            Form3.Show()
            'end of code block 3
            dgpayments.Columns.Clear()

            ' Needs statementrow to be a valid row of dgstatement; reading the cell otherwise
            ' throws.
            slno = dgstatement.Item(11, statementrow).Value

            ' Text that parses as a date also matches insdated or collectedon exactly, besides the
            ' LIKE searches that both branches share.
            If IsDate(mn) = True Then
                Tempsql("Select 'Link this' as 'Click here',[Instrumentno],[insdated],[insamount],[currentcode],[drawnfrom],[enrollmentno],[depositedon],[slipno],[mode],[instrumentid] from paymentsdummyv where (instrumentid like  '%" & mn & "%' or " & _
                        "enrollmentno like '%" & mn & "%' or mode like '%" & mn & "%'  or instrumentno like '%" & mn & "%' or drawnfrom like '%" & _
                        mn & "%' or insamount like '%" & mn & "%'  or accountcat like '%" & mn & "%'  or status like '%" & mn & "%'  or enteredby like '%" & mn & "%' or " & _
                        "currentcode like '%" & mn & "%' or parentcode like '%" & mn & "%' or slipno like '%" & mn & "%'  or insdated = '" & mn & "'  or collectedon = '" & mn & "') and (rplgroup is null and invoicenumber is null)", "xy9")
            Else
                Tempsql("Select 'Link this' as 'Click here',[Instrumentno],[insdated],[insamount],[currentcode],[drawnfrom],[enrollmentno],[depositedon],[slipno],[mode],[instrumentid] from paymentsdummyv where " & _
                       "(instrumentid like  '%" & mn & "%' or enrollmentno like '%" & mn & "%' or mode like '%" & mn & "%'  or instrumentno like '%" & mn & "%' or drawnfrom like '%" & _
                       mn & "%' or insamount like '%" & mn & "%'  or accountcat like '%" & mn & "%'  or status like '%" & mn & "%'  or enteredby like '%" & mn & "%' or " & _
                       "currentcode like '%" & mn & "%' or parentcode like '%" & mn & "%' or slipno like '%" & mn & "%') and (rplgroup is null and invoicenumber is null)", "xy9")
            End If



            ' Grid columns are built from the result's column names only when rows came back. With
            ' no rows, the grid is left without columns and Label7 keeps its old text.
            If dsMaster2.Tables(0).Rows.Count > 0 Then
                Dim c
                For c = 0 To dsMaster2.Tables(0).Columns.Count - 1
                    dgpayments.Columns.Add(dsMaster2.Tables(0).Columns.Item(c).columnname, dsMaster2.Tables(0).Columns.Item(c).columnname)
                Next
                For c = 0 To dsMaster2.Tables(0).Rows.Count - 1

                    ' Cells are added in the query's column order: the link cell first, under
                    ' "Click here", and instrumentid last.
                    newRow = New DataGridViewRow()
                    lnkcell = New DataGridViewLinkCell()
                    celltx6 = New DataGridViewTextBoxCell()
                    celltx2 = New DataGridViewTextBoxCell()
                    celltx3 = New DataGridViewTextBoxCell()
                    celltx4 = New DataGridViewTextBoxCell()
                    celltx5 = New DataGridViewTextBoxCell()
                    celltx7 = New DataGridViewTextBoxCell()
                    celltx8 = New DataGridViewTextBoxCell()
                    celltx9 = New DataGridViewTextBoxCell()
                    celltx11 = New DataGridViewTextBoxCell()
                    celltx1 = New DataGridViewTextBoxCell()
                    lnkcell.Value = dsMaster2.Tables(0).Rows(c).Item(0)
                    celltx6.Value = dsMaster2.Tables(0).Rows(c).Item(1)
                    ' insdated is shown as day, short month name and year, for example
                    ' 05-Apr-2019.
                    celltx2.Value = Convert.ToDateTime(dsMaster2.Tables(0).Rows(c).Item(2)).ToString("dd-MMM-yyyy")
                    celltx3.Value = dsMaster2.Tables(0).Rows(c).Item(3)
                    celltx4.Value = dsMaster2.Tables(0).Rows(c).Item(4)
                    celltx5.Value = dsMaster2.Tables(0).Rows(c).Item(5)
                    celltx7.Value = dsMaster2.Tables(0).Rows(c).Item(6)
                    celltx8.Value = dsMaster2.Tables(0).Rows(c).Item(7)
                    celltx9.Value = dsMaster2.Tables(0).Rows(c).Item(8)
                    celltx11.Value = dsMaster2.Tables(0).Rows(c).Item(9)
                    celltx1.Value = dsMaster2.Tables(0).Rows(c).Item(10)

                    newRow.Cells.Add(lnkcell)
                    newRow.Cells.Add(celltx6)
                    newRow.Cells.Add(celltx2)
                    newRow.Cells.Add(celltx3)
                    newRow.Cells.Add(celltx4)
                    newRow.Cells.Add(celltx5)
                    newRow.Cells.Add(celltx7)
                    newRow.Cells.Add(celltx8)
                    newRow.Cells.Add(celltx9)
                    newRow.Cells.Add(celltx11)
                    newRow.Cells.Add(celltx1)

                    dgpayments.Rows.Add(newRow)

                Next
                ' One is taken off Rows.Count. For example, if the grid shows its blank new-row
                ' line, 5 records give 6 rows and the label reads 5.
                Label7.Text = "Displaying " & (dgpayments.Rows.Count - 1) & " records."

            End If


            ' The wait form closes whether or not rows were found.
            Form3.Close()

        End If
    End Sub

End Class
