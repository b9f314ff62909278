' Replaces one centre's rows in the Papers table of the TimeTable connection (conn) with a fresh
' copy of that centre's Papers rows read from the Sovereign connection (conn1). Loading the form
' fills cmbCC with the centre codes the user may pick. Clicking submit then deletes the target
' rows and inserts each source row inside one transaction on sqlCon, while sqlCon1 serves both the
' counting adapter and the reader. After the commit, two updates on new connections clear
' 1900-01-01 values in ActDOS and ActDOSV. The connections, commands, reader and dataset are form
' fields that each click reassigns or reopens.
Imports System.Data.SqlClient

Public Class PaperSync
    Dim Str As String
    ''' <summary>
    ''' conn is the target that the sync writes and conn1 the source it reads; both are read from
    ''' settings once, when the class is first used.
    ''' </summary>
    Private Shared ReadOnly conn As String = My.Settings.TimeTable
    Private Shared ReadOnly conn1 As String = My.Settings.Sovereign
    Dim sda As New SqlDataAdapter()
    ''' <summary>
    ''' Filled with the same query as the reader, only so its row count can size the progress bar.
    ''' </summary>
    Dim ds As New DataSet
    Dim dr As SqlDataReader
    Dim sqlCon As New SqlConnection
    Dim sqlCon1 As New SqlConnection
    Dim cmd, cmd1, cmd2 As New SqlCommand

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim id, lot, paperClass, subject, paperType, testNo, programType, Author, DatOfAllot, DueDos, ActDos, Validator, DatOfAllotV, DueDOSV, ActDOSV, CentCode, DOInsert, SQL, SQL2, ScheduleDatOfExam, Descriptauthor, Descriptvalidator, ppl As String
        Dim ChkCent As Integer
        ' The sync runs only when CentreChecking returns 1 for the chosen text; any other result
        ' ends the click with no message at all.
        ChkCent = CentreChecking(cmbCC.Text)
        If ChkCent = 1 Then
            If cmbCC.Text <> "" Then
                ' The bar starts at 1 of 100, and the delete's step moves it to 11 before the row
                ' count resets the range.
                PB1.Visible = True
                PB1.Minimum = 0
                PB1.Maximum = 100
                PB1.Value = 1
                ' Declared before Try so the Finally block can tell whether a transaction is still
                ' open. There is no Catch, so any exception reaches the caller after Finally runs.
                Dim tran As SqlTransaction = Nothing
                Try
                ' Deleting first, in the same transaction as the inserts, means a failure part way
                ' through leaves the centre's old rows in place after the rollback.
                SQL2 = "Delete From Papers where CentCode=@cc"
                sqlCon = New SqlConnection
                sqlCon.ConnectionString = conn
                cmd2.CommandText = SQL2
                cmd2 = New SqlCommand(SQL2, sqlCon)
                ' The centre code from cmbCC is passed as a parameter in every statement, so the
                ' delete, the source query and both updates all act on the same centre.
                cmd2.Parameters.AddWithValue("@cc", cmbCC.Text)
                sqlCon.Open()
                tran = sqlCon.BeginTransaction()
                cmd2.Transaction = tran
                cmd2.ExecuteNonQuery()
                PB1.PerformStep()
                Str = "Select Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV,CentCode,DOInsert,ID,ScheduleDatOfExam,DescripAuthor,DescripValidator,PhasePlanLot from Papers where centcode=@cc"
                ' sqlCon1 is the same field object on every click; it is reopened here and closed
                ' again in Finally.
                sqlCon1.ConnectionString = conn1
                cmd.CommandText = Str
                cmd = New SqlCommand(Str, sqlCon1)
                cmd.Parameters.AddWithValue("@cc", cmbCC.Text)
                sqlCon1.Open()
                ' Fill runs on the already open sqlCon1 and finishes before ExecuteReader, since a
                ' SqlConnection serves only one open reader at a time by default.
                ds = New DataSet
                sda = New SqlDataAdapter(Str, sqlCon1)
                sda.SelectCommand.Parameters.AddWithValue("@cc", cmbCC.Text)
                sda.Fill(ds, "Papers")
                cmd.Connection = sqlCon1
                ' Column indexes below follow the select list: 0 is Lot, 7 to 9 are the author
                ' dates, 11 to 13 the validator dates and 16 is ID.
                dr = cmd.ExecuteReader()
                ' HasRows chooses between the copy path and the empty path, and both of them
                ' commit the delete.
                If dr.HasRows = True Then
                    PB1.Minimum = 0
                    ' Step stays at its default of 10, so each row moves the bar by 10 out of
                    ' rows*10+1. For example, 200 rows end at 2001 of 2001.
                    PB1.Maximum = ds.Tables(0).Rows.Count * PB1.Step + 1
                    PB1.Value = 1
                    ' Each NULL text column becomes an empty string. Each NULL date becomes
                    ' Nothing and is sent as NULL. Present dates are sent as yyyy-MM-dd text, which
                    ' drops any time part.
                    Do While dr.Read()
                        'To handle NULL values
                        If Not IsDBNull(dr(0)) Then
                            lot = CType(dr(0), String)
                        Else
                            lot = ""
                        End If
                        If Not IsDBNull(dr(1)) Then
                            paperClass = CType(dr(1), String)
                        Else
                            paperClass = ""
                        End If
                        If Not IsDBNull(dr(2)) Then
                            programType = CType(dr(2), String)
                        Else
                            programType = ""
                        End If
                        If Not IsDBNull(dr(3)) Then
                            paperType = CType(dr(3), String)
                        Else
                            paperType = ""
                        End If
                        If Not IsDBNull(dr(4)) Then
                            testNo = CType(dr(4), String)
                        Else
                            testNo = ""
                        End If
                        If Not IsDBNull(dr(5)) Then
                            subject = CType(dr(5), String)
                        Else
                            subject = ""
                        End If
                        If Not IsDBNull(dr(6)) Then
                            Author = CType(dr(6), String)
                        Else
                            Author = ""
                        End If

                        If Not IsDBNull(dr(7)) Then
                            DatOfAllot = Format(dr(7), "yyyy-MM-dd")
                        Else
                            DatOfAllot = Nothing
                        End If


                        If Not IsDBNull(dr(8)) Then
                            DueDos = Format(dr(8), "yyyy-MM-dd")
                        Else
                            DueDos = Nothing
                        End If

                        If Not IsDBNull(dr(9)) Then
                            ActDos = Format(dr(9), "yyyy-MM-dd")
                        Else
                            ActDos = Nothing
                        End If

                        If Not IsDBNull(dr(10).ToString) Then
                            Validator = dr(10).ToString
                        Else
                            Validator = ""
                        End If

                        If Not IsDBNull(dr(11)) Then
                            DatOfAllotV = Format(dr(11), "yyyy-MM-dd")
                        Else
                            DatOfAllotV = Nothing
                        End If

                        If Not IsDBNull(dr(12)) Then
                            DueDOSV = Format(dr(12), "yyyy-MM-dd")
                        Else
                            DueDOSV = Nothing
                        End If


                        If Not IsDBNull(dr(13)) Then
                            ActDOSV = Format(dr(13), "yyyy-MM-dd")
                        Else
                            ActDOSV = Nothing
                        End If

                        If Not IsDBNull(dr(14)) Then
                            CentCode = CType(dr(14), String)
                        Else
                            CentCode = ""
                        End If

                        If Not IsDBNull(dr(15)) Then
                            DOInsert = Format(dr(15), "yyyy-MM-dd")
                        Else
                            DOInsert = Nothing
                        End If

                        If Not IsDBNull(dr(16)) Then
                            ' The source ID is copied unchanged, so the target row keeps the same
                            ' ID.
                            id = CType(dr(16), String)
                        Else
                            id = ""

                        End If
                        If Not IsDBNull(dr(17)) Then
                            ScheduleDatOfExam = Format(dr(17), "yyyy-MM-dd")
                        Else
                            ScheduleDatOfExam = Nothing
                        End If
                        If Not IsDBNull(dr(18)) Then
                            Descriptauthor = dr(18).ToString
                        Else
                            Descriptauthor = ""
                        End If

                        If Not IsDBNull(dr(19)) Then
                            Descriptvalidator = dr(19).ToString
                        Else
                            Descriptvalidator = ""
                        End If

                        If Not IsDBNull(dr(20)) Then
                            ppl = dr(20).ToString
                        Else
                            ppl = ""
                        End If

                        ' Values stay in reader order, so vals(i) is reader column i for i = 0 to
                        ' 20. The logged user and the current time are added as @p21 and @p22.
                        Dim vals() As String = {lot, paperClass, programType, paperType, testNo, subject, Author, DatOfAllot, DueDos, ActDos, Validator, DatOfAllotV, DueDOSV, ActDOSV, CentCode, DOInsert, id, ScheduleDatOfExam, Descriptauthor, Descriptvalidator, ppl, Mainfrm.txtLogby.Text, Format(Now, "yyyy-MM-dd HH:mm:ss")}
                        ' With no column list, the 23 values must match the target Papers columns
                        ' in count and order.
                        SQL = "Insert Into Papers Values(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22)"
                        ' Each row runs on the delete's connection and transaction.
                        cmd1 = New SqlCommand(SQL, sqlCon, tran)
                        ' pIndex ties vals(i) to @pi, so moving an entry in vals shifts the column
                        ' it lands in.
                        For pIndex As Integer = 0 To vals.Length - 1
                            ' CObj gives both branches the type Object so DBNull.Value and a
                            ' String can share one If expression; empty strings are sent as empty
                            ' strings, not as NULL.
                            cmd1.Parameters.AddWithValue("@p" & pIndex, If(vals(pIndex) Is Nothing, CObj(DBNull.Value), vals(pIndex)))
                        Next
                        cmd1.ExecuteNonQuery()
                        PB1.PerformStep()
                    Loop
                    ' Commit happens once, after every row is inserted; after it the transaction's
                    ' Connection is Nothing, so Finally does not roll back.
                    tran.Commit()
                    sqlCon.Close()
                    ' Rows can hold 1900-01-01 in ActDOS, and this update turns them back into
                    ' NULL for the centre when an author is set.
                    SQL = "update papers set ActDOS=null where centcode=@cc and author is not null and ActDOS='1900-01-01 00:00:00'"
                    ' These updates run on new connections outside the committed transaction, so
                    ' if one throws, the copied rows stay and the exception leaves the method.
                    sqlCon = New SqlConnection
                    sqlCon.ConnectionString = conn
                    cmd1 = New SqlCommand(SQL, sqlCon)
                    cmd1.Parameters.AddWithValue("@cc", cmbCC.Text)
                    sqlCon.Open()
                    cmd1.ExecuteNonQuery()
                    sqlCon.Close()
                    ' Same clean-up for the validator's actual date, again only where a validator
                    ' is set.
                    SQL = "update papers set ActDOSV=null where centcode=@cc and Validator is not null and ActDOSV='1900-01-01 00:00:00'"
                    sqlCon = New SqlConnection
                    sqlCon.ConnectionString = conn
                    cmd1 = New SqlCommand(SQL, sqlCon)
                    cmd1.Parameters.AddWithValue("@cc", cmbCC.Text)
                    sqlCon.Open()
                    cmd1.ExecuteNonQuery()
                    sqlCon.Close()
                    sqlCon1.Close()
                    PB1.Visible = False
                    ' The success message appears only after both updates have completed.
                    MsgBox("Synchronization is completed for the CentreCode:" & cmbCC.Text & ".", MsgBoxStyle.OkOnly)
                Else
                    ' With no source rows the delete is still committed, so the centre ends with
                    ' no Papers rows in the target.
                    tran.Commit()
                    sqlCon.Close()
                    PB1.Visible = False
                    MsgBox("Sorry, No record is found to be synchronized to web for the CentreCode:" & cmbCC.Text & ".", MsgBoxStyle.OkOnly)
                    sqlCon1.Close()
                End If
                Finally
                    ' True only when an exception left the transaction open, in which case the
                    ' delete and any inserts so far are undone.
                    If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then
                        tran.Rollback()
                        sqlCon.Close()
                    End If
                    ' The reader is a field, so closing it here covers both the success and the
                    ' error path; closing sqlCon1 a second time does no harm.
                    If dr IsNot Nothing Then dr.Close()
                    sqlCon1.Close()
                End Try


            Else
                ' Shown only when CentreChecking accepted the empty text.
                MsgBox("Please select your centre code.", MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    Private Sub PaperSync_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty txtCC leaves the list empty. "*" loads every distinct study centre code from
        ' conn1, trimmed. Any other value is split on commas and each piece is added trimmed, so
        ' "A, B" gives "A" and "B".
        If Mainfrm.txtCC.Text <> "" Then
            If Mainfrm.txtCC.Text <> "*" Then
                Dim CentCode As String
                Dim I As Integer
                CentCode = Mainfrm.txtCC.Text
                Dim c As Char() = {","c}

                ' Split keeps empty pieces, so "A,,B" or a trailing comma adds an empty item to
                ' the list.
                Dim s As String() = CentCode.Split(c)
                For I = 0 To UBound(s)
                    Me.cmbCC.Items.Add(s(I).Trim)
                Next
            Else
                Dim cmd As SqlCommand
                Dim drCC As SqlDataReader
                Dim str As String

                Dim sqlConCC As New SqlConnection
                sqlConCC.ConnectionString = (conn1)
                ' studycentres is read from conn1, the same source the sync copies from.
                str = "select distinct studycentrecode from studycentres"

                cmd = New SqlCommand(str, sqlConCC)
                sqlConCC.Open()
                drCC = cmd.ExecuteReader()
                If drCC.HasRows = True Then
                    Do While drCC.Read()
                        ' Each code is trimmed before it is added; no other filtering is applied.
                        cmbCC.Items.Add(drCC(0).ToString.Trim)
                    Loop
                End If
                sqlConCC.Close()

            End If
        End If

        ' The bar stays hidden until a sync starts, and each sync that ends normally hides it
        ' again.
        PB1.Visible = False
    End Sub
End Class
