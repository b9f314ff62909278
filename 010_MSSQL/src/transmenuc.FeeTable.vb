' Builds an enrollment's payment totals split into book and course buckets, fills the study-centre
' list, and decides whether the logged-in user may act on an enrollment's centre. filltable and
' chkrights both query through mastersql and read dsMaster, so each call replaces the other's
' result. loadpc uses tempsql and dsMaster2 instead. chkrights also leaves the enrollment's centre
' code in cccode.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports MSSQL.modGlob

Partial Public Class transmenuc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped running totals. filltable resets all eight to 0 before summing into them.
    ''' </summary>
    Dim booksreg, booksadd, booksrepl, booksother
    Dim coursereg, courseadd, courserepl, courseother
    ''' <summary>
    ''' Centre code from column 11 of the enrollment that chkrights last found.
    ''' </summary>
    Dim cccode As String

    Private Sub filltable()
        Dim i As Object
        Dim [ctype] As String
        Dim iname As String
        Dim nlen As Object

        booksreg = 0
        booksadd = 0
        booksrepl = 0
        booksother = 0

        coursereg = 0
        courseadd = 0
        courserepl = 0
        courseother = 0

        ' Grouping by currentcode and receiptno gives one row per code and receipt pair. Column 0
        ' is the receipt number, column 1 the instalment sum and column 2 the admin-charge sum.
        mastersql("select receiptno,sum(insamount), sum(adminc)" & _
             " from payments where enrollmentno='" & Replace(Trim(teno.Text), "'", "''") & "' and replaced is null " & _
             " group by currentcode,receiptno", "payments")
        If dsMaster.Tables(0).Rows.Count > 0 Then

            For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                ' The receipt number picks the bucket: "Books" or "Course" anywhere in it. The
                ' character five places from its end picks the kind, A for add, B for reg and R
                ' for repl. For a 12-character receipt number that is substring(7,1), the eighth
                ' character.
                If InStr(dsMaster.Tables(0).Rows(i).Item(0), "Books") > 0 Then
                    nlen = (dsMaster.Tables(0).Rows(i).Item(0)).tostring.length
                    [ctype] = (dsMaster.Tables(0).Rows(i).Item(0)).tostring.substring(nlen - 5, 1)
                    If [ctype] = "A" Then
                        booksadd = booksadd + dsMaster.Tables(0).Rows(i).Item(1)
                    ElseIf [ctype] = "B" Then
                        booksreg = booksreg + dsMaster.Tables(0).Rows(i).Item(1)
                    ElseIf [ctype] = "R" Then
                        booksrepl = booksrepl + dsMaster.Tables(0).Rows(i).Item(1)
                    Else
                    End If

                    ' The admin-charge sum is DBNull when every grouped row lacks it, so it is
                    ' skipped. Any letter, including ones outside A/B/R, still adds to the other
                    ' total.
                    If Not IsDBNull(dsMaster.Tables(0).Rows(i).Item(2)) Then
                        booksother = booksother + (dsMaster.Tables(0).Rows(i).Item(2))
                    End If
                ElseIf InStr(dsMaster.Tables(0).Rows(i).Item(0), "Course") > 0 Then
                    nlen = (dsMaster.Tables(0).Rows(i).Item(0)).tostring.length
                    iname = (dsMaster.Tables(0).Rows(i).Item(0)).tostring.substring(nlen - 5, 1)
                    If iname = "A" Then
                        courseadd = courseadd + dsMaster.Tables(0).Rows(i).Item(1)
                    ElseIf iname = "B" Then
                        coursereg = coursereg + dsMaster.Tables(0).Rows(i).Item(1)
                    ElseIf iname = "R" Then
                        courserepl = courserepl + dsMaster.Tables(0).Rows(i).Item(1)
                    Else
                    End If

                    If Not IsDBNull(dsMaster.Tables(0).Rows(i).Item(2)) Then
                        courseother = courseother + (dsMaster.Tables(0).Rows(i).Item(2))
                    End If
                Else
                End If
            Next
        Else
        End If

    End Sub


    Private Sub loadpc()
        Dim i As Object
        ' Each entry is the short name, a space, then the centre code, sorted by short name. The
        ' list is cleared first, so repeat calls don't duplicate entries.
        tempsql("Select  shortname  + ' ' + Studycentrecode from studycentres order by shortname asc", "studys")
        cmbstudy.Items.Clear()


        For i = 0 To dsMaster2.Tables(0).Rows.Count - 1

            cmbstudy.Items.Add(dsMaster2.Tables(0).Rows(i).Item(0))
        Next

    End Sub

    ''' <summary>
    ''' Grants rights when the enrollment's centre equals DEFAULTRCCODE or occurs in
    ''' LoginForm1.controlcentres, or when controlcentres contains "%" or is exactly "*". An unknown
    ''' enrollment shows a message and returns False.
    ''' </summary>
    Function chkrights(ByVal eno)

        Dim sql As String = ""
        Dim cc As String = ""
        Dim cnt As Integer = 0
        Dim r1 As Boolean = False, r2 As Boolean = False

        mastersql("Select * from enrollments where enrollmentno= '" & Replace(eno & "", "'", "''") & "'", "enrollments")

        If dsMaster.Tables(0).Rows.Count > 0 Then

            ' This is set before any rights check, so it holds the centre even when access is
            ' refused.
            cccode = Trim(dsMaster.Tables(0).Rows(0).Item(11).ToString)

            If dsMaster.Tables(0).Rows(0).Item(11) = DEFAULTRCCODE Then
                chkrights = True

                Exit Function
            End If


            ' This is a substring test, so centre "12" also matches a controlcentres value of
            ' "112".
            If InStr(LoginForm1.controlcentres, dsMaster.Tables(0).Rows(0).Item(11).ToString) > 0 Then
                chkrights = True

                Exit Function

            ElseIf InStr(LoginForm1.controlcentres, "%") > 0 Then
                chkrights = True

                Exit Function

            ElseIf LoginForm1.controlcentres = "*" Then
                chkrights = True

                Exit Function

            Else
                chkrights = False

                Exit Function
            End If

        Else
            MsgBox("Enrollment number not found.")
            chkrights = False
        End If
    End Function

End Class
