' Looks up one Papers row by the allotment ID typed into txtAID, shows its columns in text boxes,
' then writes the validator's actual submission date, and an optional description, back into that
' row. Load hides the detail groups and seeds txtDatSub with today. cmdShow fills and reveals the
' groups. DatSub and OptN keep txtDatSub and txtDisc current, and cmdUpdate reads both. Each click
' builds a fresh connection and adapter in the form-level fields and closes the connection before
' it looks at the results.
Imports System.Data.SqlClient
Public Class RecValidator
    Dim st As String
    Dim con As New SqlConnection
    Dim cmd As New SqlCommand
    Dim ds As New DataSet
    Dim da As New SqlDataAdapter
    ''' <summary>
    ''' Read once from the application settings and shared by every instance of the form.
    ''' </summary>
    Public Shared ReadOnly conn1 As String = My.Settings.Sovereign
    ''' <summary>
    ''' The groups stay hidden until a row is found. txtDatSub starts at today, so an update can run
    ''' without touching the date picker.
    ''' </summary>
    Private Sub RecValidator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GB2.Visible = False
        GB3.Visible = False
        lblDisc.Visible = False
        txtDisc.Text = ""
        txtDisc.Visible = False
        txtDatSub.Text = Format(Now(), "dd-MMM-yyyy")
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        If txtAID.Text <> "" Then
            ' The later code reads these columns by position, 0 through 18, so reordering or
            ' inserting a column here shifts every text box below.
            st = "Select Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV,CentCode,DOInsert,ScheduleDatOfExam,DescripAuthor,DescripValidator from Papers Where ID=@ID"
            con = New SqlConnection
            con.ConnectionString = conn1
            ds = New DataSet
            da = New SqlDataAdapter(st, con)
            ' The ID is sent as text in a parameter, and the database converts it to the column's
            ' type.
            da.SelectCommand.Parameters.AddWithValue("@ID", txtAID.Text)
            con.Open()
            ' The connection is closed even if Fill throws, and the exception still reaches the
            ' caller.
            Try
                da.Fill(ds, "Papers")
            Finally
                con.Close()
            End Try
            ' Only the first returned row is shown; any further rows with the same ID are ignored.
            If ds.Tables(0).Rows.Count > 0 Then
                ' The details group is disabled and greyed, so it is view-only. Checking OptY
                ' keeps the description box hidden until OptN is chosen.
                GB2.Enabled = False
                GB2.Visible = True
                GB3.Visible = True
                OptY.Checked = True
                GB2.BackColor = Color.Silver
                ' Each column becomes an empty box when it is DBNull. Otherwise it is converted
                ' implicitly to a string, so dates appear in the default date format of the
                ' current culture.
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(0)) Then
                    txtBL.Text = ds.Tables(0).Rows(0).Item(0)
                Else
                    txtBL.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(1)) Then
                    txtCls.Text = ds.Tables(0).Rows(0).Item(1)
                Else
                    txtCls.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(2)) Then
                    txtPrT.Text = ds.Tables(0).Rows(0).Item(2)
                Else
                    txtPrT.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(3)) Then
                    txtPT.Text = ds.Tables(0).Rows(0).Item(3)
                Else
                    txtPT.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(4)) Then
                    txtTN.Text = ds.Tables(0).Rows(0).Item(4)
                Else
                    txtTN.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(5)) Then
                    txtSub.Text = ds.Tables(0).Rows(0).Item(5)
                Else
                    txtSub.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(6)) Then
                    txtAut.Text = ds.Tables(0).Rows(0).Item(6)
                Else
                    txtAut.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(7)) Then
                    txtDAA.Text = ds.Tables(0).Rows(0).Item(7)
                Else
                    txtDAA.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(8)) Then
                    txtDDOS.Text = ds.Tables(0).Rows(0).Item(8)
                Else
                    txtDDOS.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(9)) Then
                    txtADOS.Text = ds.Tables(0).Rows(0).Item(9)
                Else
                    txtADOS.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(10)) Then
                    txtVal.Text = ds.Tables(0).Rows(0).Item(10)
                Else
                    txtVal.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(11)) Then
                    txtDAV.Text = ds.Tables(0).Rows(0).Item(11)
                Else
                    txtDAV.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(12)) Then
                    txtDDOSV.Text = ds.Tables(0).Rows(0).Item(12)
                Else
                    txtDDOSV.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(13)) Then
                    txtADOSV.Text = ds.Tables(0).Rows(0).Item(13)
                Else
                    txtADOSV.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(14)) Then
                    txtCC.Text = ds.Tables(0).Rows(0).Item(14)
                Else
                    txtCC.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(15)) Then
                    txtDOI.Text = ds.Tables(0).Rows(0).Item(15)
                Else
                    txtDOI.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(16)) Then
                    txtSDE.Text = ds.Tables(0).Rows(0).Item(16)
                Else
                    txtSDE.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(17)) Then
                    txtAD.Text = ds.Tables(0).Rows(0).Item(17)
                Else
                    txtAD.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item(18)) Then
                    txtVD.Text = ds.Tables(0).Rows(0).Item(18)
                Else
                    txtVD.Text = ""
                End If
            Else
                MsgBox("Sorry,No data is found for your Allotment ID:" & txtAID.Text)
                txtAID.Focus()
            End If
        Else
            MsgBox("Please enter a valid Allotment ID")
            txtAID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Choosing OptN reveals the description box. Switching back clears it, so cmdUpdate then takes
    ''' the branch that leaves DescripValidator unchanged.
    ''' </summary>
    Private Sub OptN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptN.CheckedChanged
        If OptN.Checked = True Then
            lblDisc.Visible = True
            txtDisc.Text = ""
            txtDisc.Visible = True
        Else
            lblDisc.Visible = False
            txtDisc.Text = ""
            txtDisc.Visible = False
        End If
    End Sub

    Private Sub DatSub_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatSub.ValueChanged
        ' Reformats the picker value as a two-digit day, a three-letter month and a four-digit
        ' year, which is the same shape Load writes.
        txtDatSub.Text = Format(DatSub.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If txtAID.Text <> "" Then
            ' The text is converted to a Date under the current culture. Text that cannot be
            ' parsed throws here, before any database work.
            Dim dt As Date = txtDatSub.Text
            If txtDisc.Text <> "" Then
                ' The date is rewritten as yyyy-MM-dd and embedded as a literal. The description
                ' goes through @Disc only when the box is not empty.
                st = "Update  Papers set ActDOSV='" & Format(dt, "yyyy-MM-dd") & "',DescripValidator=@Disc Where ID=@ID"
            Else
                st = "Update  Papers set ActDOSV='" & Format(dt, "yyyy-MM-dd") & "' Where ID=@ID"
            End If
            con = New SqlConnection
            con.ConnectionString = conn1
            ds = New DataSet
            ' The adapter only carries the command: the UPDATE runs through ExecuteNonQuery on its
            ' SelectCommand, and Fill is never called.
            da = New SqlDataAdapter(st, con)
            da.SelectCommand.Parameters.AddWithValue("@Disc", txtDisc.Text)
            da.SelectCommand.Parameters.AddWithValue("@ID", txtAID.Text)
            ' If the execution throws, the message below is never reached, because the exception
            ' propagates after the connection closes.
            Dim n As Integer
            Try
                con.Open()
                n = da.SelectCommand.ExecuteNonQuery()
            Finally
                con.Close()
            End Try
            ' ExecuteNonQuery returns the number of affected rows, so zero means no row has this
            ' ID.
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
