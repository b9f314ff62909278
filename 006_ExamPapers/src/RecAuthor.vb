' Windows form that looks up one row of the Papers table by the ID typed into txtAID, shows its
' columns in read-only boxes, and writes a chosen date into that row's ActDOS column. The Show
' handler fills the boxes, and the Update handler writes ActDOS, plus DescripAuthor when the note
' box has text, for the same ID. Each click builds a fresh connection from the shared connection
' string and closes it in a Finally block. The date reaches the Update handler only as text in
' txtDatSub, which is set at load and again whenever the picker changes.
Imports System.Data.SqlClient

Public Class RecAuthor
    ''' <summary>
    ''' Holds the SQL text for the current click and is overwritten by both handlers. The
    ''' connection, data set and adapter below are also replaced on each click.
    ''' </summary>
    Dim st As String
    Dim con As New SqlConnection
    Dim cmd As New SqlCommand
    Dim ds As New DataSet
    Dim da As New SqlDataAdapter
    ''' <summary>
    ''' Shared read-only connection string taken from application settings. Every connection this
    ''' form opens uses it.
    ''' </summary>
    Public Shared ReadOnly conn1 As String = My.Settings.Sovereign
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        If txtAID.Text <> "" Then
            ' The Item indexes 0 to 18 below follow this column order exactly, so adding or moving
            ' a column shifts every box assignment after it.
            st = "Select Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV,CentCode,DOInsert,ScheduleDatOfExam,DescripAuthor,DescripValidator from Papers Where ID=@ID" 'To display the data corresponding to paper id
            con = New SqlConnection
            con.ConnectionString = conn1
            ds = New DataSet
            da = New SqlDataAdapter(st, con)
            ' The typed ID is passed as a parameter rather than joined into the SQL text.
            da.SelectCommand.Parameters.AddWithValue("@ID", txtAID.Text)
            ' There is no Catch, so a failed Open or Fill raises to the caller after Finally has
            ' closed the connection.
            Try
                con.Open()
                da.Fill(ds, "Papers")
            Finally
                con.Close()
            End Try
            ' Only the first returned row is shown, and any further rows for the same ID are
            ' ignored.
            If ds.Tables(0).Rows.Count > 0 Then
                ' The group is disabled, so the values can be read but not edited. GB3, which
                ' holds the reply controls, becomes visible only after a row is found.
                GB2.Enabled = False
                GB2.Visible = True
                GB3.Visible = True
                OptY.Checked = True
                GB2.BackColor = Color.Silver
                '----To get the data out from the dataset into textboxes and datepicker---
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(0)) Then
                    txtBL.Text = CStr(ds.Tables(0).Rows(0).Item(0))
                Else
                    txtBL.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(1)) Then
                    txtCls.Text = CStr(ds.Tables(0).Rows(0).Item(1))
                Else
                    txtCls.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(2)) Then
                    txtPrT.Text = CStr(ds.Tables(0).Rows(0).Item(2))
                Else
                    txtPrT.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(3)) Then
                    txtPT.Text = CStr(ds.Tables(0).Rows(0).Item(3))
                Else
                    txtPT.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(4)) Then
                    txtTN.Text = CStr(ds.Tables(0).Rows(0).Item(4))
                Else
                    txtTN.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(5)) Then
                    txtSub.Text = CStr(ds.Tables(0).Rows(0).Item(5))
                Else
                    txtSub.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(6)) Then
                    txtAut.Text = CStr(ds.Tables(0).Rows(0).Item(6))
                Else
                    txtAut.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(7)) Then
                    txtDAA.Text = CStr(ds.Tables(0).Rows(0).Item(7))
                Else
                    txtDAA.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(8)) Then
                    txtDDOS.Text = CStr(ds.Tables(0).Rows(0).Item(8))
                Else
                    txtDDOS.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(9)) Then
                    txtADOS.Text = CStr(ds.Tables(0).Rows(0).Item(9))
                Else
                    txtADOS.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(10)) Then
                    txtVal.Text = CStr(ds.Tables(0).Rows(0).Item(10))
                Else
                    txtVal.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(11)) Then
                    txtDAV.Text = CStr(ds.Tables(0).Rows(0).Item(11))
                Else
                    txtDAV.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(12)) Then
                    txtDDOSV.Text = CStr(ds.Tables(0).Rows(0).Item(12))
                Else
                    txtDDOSV.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(13)) Then
                    txtADOSV.Text = CStr(ds.Tables(0).Rows(0).Item(13))
                Else
                    txtADOSV.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(14)) Then
                    txtCC.Text = CStr(ds.Tables(0).Rows(0).Item(14))
                Else
                    txtCC.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(15)) Then
                    txtDOI.Text = CStr(ds.Tables(0).Rows(0).Item(15))
                Else
                    txtDOI.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(16)) Then
                    txtSDE.Text = CStr(ds.Tables(0).Rows(0).Item(16))
                Else
                    txtSDE.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(17)) Then
                    txtAD.Text = CStr(ds.Tables(0).Rows(0).Item(17))
                Else
                    txtAD.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(18)) Then
                    txtVD.Text = CStr(ds.Tables(0).Rows(0).Item(18))
                Else
                    txtVD.Text = ""
                End If
            Else
                ' The boxes and groups are not reset here, so values from an earlier successful
                ' lookup stay on screen.
                MsgBox("Sorry,No data is found for your Allotment ID:" & txtAID.Text)
                txtAID.Focus()
            End If
        Else
            MsgBox("Please enter a valid Allotment ID")
            txtAID.Focus()
        End If
    End Sub

    Private Sub RecAuthor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
       ' con is created when the field is declared, so it is never Nothing here. The handler
       ' closes whichever connection was created last.
       con.Close()
    End Sub

    Private Sub RecAuthor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GB2.Visible = False
        GB3.Visible = False
        lblDisc.Visible = False
        txtDisc.Text = "" : txtDisc.Visible = False
        ' Seeding the text with today's date gives the Update handler a date it can parse even if
        ' the picker is never touched.
        txtDatSub.Text = Format(Now, "dd-MMM-yyyy")
    End Sub

    Private Sub OptN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptN.CheckedChanged
        ' Showing the box also clears it, so no earlier text carries over.
        If OptN.Checked Then
            lblDisc.Visible = True
            txtDisc.Text = ""
            txtDisc.Visible = True
        Else
            ' Hiding the box clears its text, so a note is only sent while No is chosen.
            lblDisc.Visible = False
            txtDisc.Text = ""
            txtDisc.Visible = False
        End If
    End Sub

    Private Sub DatSub_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatSub.ValueChanged
        ' The picker's value is copied as text because the Update handler reads the date back from
        ' this box with CDate.
        txtDatSub.Text = Format(DatSub.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If txtAID.Text <> "" Then
            ' CDate parses by the current culture. The month name in dd-MMM-yyyy keeps day and
            ' month from being swapped.
            Dim adt As Date = CDate(txtDatSub.Text)
            ' With an empty note, the shorter statement leaves DescripAuthor unchanged instead of
            ' clearing it.
            If txtDisc.Text <> "" Then
                st = "Update  Papers set ActDOS=@ActDOS,DescripAuthor=@DescripAuthor Where ID=@ID" 'To update the data for paper id
            Else
                st = "Update  Papers set ActDOS=@ActDOS Where ID=@ID" 'To update the data for paper id
            End If
            con = New SqlConnection
            con.ConnectionString = conn1
            ds = New DataSet
            ' The adapter only carries the UPDATE as its SelectCommand, which is run directly with
            ' ExecuteNonQuery. The data set is never filled here.
            da = New SqlDataAdapter(st, con)
            ' The date is sent as yyyy-MM-dd text, independent of the display format.
            da.SelectCommand.Parameters.AddWithValue("@ActDOS", Format(adt, "yyyy-MM-dd"))
            If txtDisc.Text <> "" Then
                da.SelectCommand.Parameters.AddWithValue("@DescripAuthor", txtDisc.Text)
            End If
            da.SelectCommand.Parameters.AddWithValue("@ID", txtAID.Text)
            Dim n As Integer
            Try
                con.Open()
                ' n receives the count of rows changed, and zero means no row has this ID. If the
                ' call throws, the exception leaves the method and the check below is skipped.
                n = da.SelectCommand.ExecuteNonQuery()
            Finally
                con.Close()
            End Try
            If n > 0 Then
                MsgBox("Updated.")
            Else
                MsgBox("Sorry,No data is found for your Allotment ID:" & txtAID.Text)
            End If
        Else
            MsgBox("Please enter your allotment ID.")
        End If
    End Sub
End Class
