' Fills a student registration form from stored records and checks its fields as the user leaves
' each one. On load it resets per-registration values, works out the financial and academic year
' from today's date, and hides the calling forms. If reg1.sidt holds a student id, it copies four
' lookup results, by column position, into the text boxes. Each LostFocus handler only shows a
' message box. It does not cancel focus or clear the field, so invalid text stays until the user
' changes it.
Imports System.Data.SqlClient


Partial Public Class Reg15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs stored procedure sp_getstudinfo4 through newreg.filldatatable with the id as a single
    ''' NVarChar(10) input. The column order of the result decides which box each value lands in
    ''' during Reg15_Load.
    ''' </summary>
    Private Function get_info4(ByVal sid) As DataTable
        Dim params(0) As SqlParameter
        params(0) = New SqlParameter("@studid", SqlDbType.NVarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = sid
        Dim dt As New DataTable
        dt = newreg.filldatatable("sp_getstudinfo4", params)
        Return dt
    End Function

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Shows reg1 again before closing, since Reg15_Load hid it when this form opened.
        reg1.Show()
        Me.Close()
    End Sub
    Private Sub sprogram_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprogram.LostFocus

        ' The program code must be exactly four characters; any other length, including empty,
        ' shows the error.
        If sprogram.Text.Length = 4 Then
            ' checktest runs only when test date, program and test centre are all filled in and
            ' none still holds its mask text ("ddMMyyyy", "9999", "999"). Leaving any of the three
            ' fields can trigger the same check.
            If (Trim(stestdate.Text) <> "ddMMyyyy") And (Trim(stestdate.Text) <> "") And (Trim(sprogram.Text) <> "9999") And (Trim(sprogram.Text) <> "") And (Trim(stestcentre.Text) <> "999") And (Trim(stestcentre.Text) <> "") Then
                Dim res As Object = checktest()
                ' An empty string from checktest means the combination passed; any other text is
                ' shown as the error.
                If res = "" Then
                Else
                    MsgBox(res)
                End If
            End If
        Else MsgBox("Invalid program code")
        End If
    End Sub
    Private Sub stestcentre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles stestcentre.LostFocus

        ' A test centre code must be exactly three characters; the combined check that follows is
        ' the same as for the program code.
        If stestcentre.Text.Length = 3 Then
            If (Trim(stestdate.Text) <> "ddMMyyyy") And (Trim(stestdate.Text) <> "") And (Trim(sprogram.Text) <> "9999") And (Trim(sprogram.Text) <> "") And (Trim(stestcentre.Text) <> "999") And (Trim(stestcentre.Text) <> "") Then
                Dim res As Object = checktest()
                If res = "" Then
                Else
                    MsgBox(res)
                End If
            End If
        Else MsgBox("Invalid Testcentre code")
        End If
    End Sub

    ''' <summary>
    ''' Returns a year span such as N-(last two digits of N+1), where the year turns in month 4. For
    ''' year N, month 3 gives "(N-1)-" plus the last two digits of N, while months 4 to 12 give "N-"
    ''' plus the last two digits of N+1.
    ''' </summary>
    Private Function finday() As String
        Dim masterfy As Object = ""
        ' The string "04" is converted to a number for the comparison, so the test means month 4
        ' through 12.
        If (Month(Today) >= "04") And (Month(Today) <= 12) Then
            masterfy = Year(Today) & "-" & Year(DateAdd(DateInterval.Year, 1, Today)).ToString.Substring(2, 2)
        Else
            masterfy = Year(DateAdd(DateInterval.Year, -1, Today)) & "-" & Year(Today).ToString.Substring(2, 2)
        End If
        Return masterfy
    End Function
    ''' <summary>
    ''' Returns only the starting year of the same April-based span as finday, as a four-digit
    ''' string.
    ''' </summary>
    Private Function findfy() As String
        Dim masterfy As Object = ""
        If (Month(Today) >= "04") And (Month(Today) <= 12) Then
            masterfy = Year(Today).ToString
        Else
            masterfy = Year(DateAdd(DateInterval.Year, -1, Today)).ToString
        End If
        Return masterfy
    End Function

    Private Sub Reg15_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Per-registration values are cleared on every load so nothing carries over from an
        ' earlier registration.
        scheduleid = 0
        remaks = "" : fname = "" : pmobile = "" : pmobileof = "" : pmail = "" : pmailof = ""

        ' The default registration number depends only on DEFAULTRCCODE, with a separate fallback
        ' for any other code.
        If DEFAULTRCCODE = "82" Then
            stregno = "ZZZZZ0001AST001"
        ElseIf DEFAULTRCCODE = "57" Then
            stregno = "ZZZZZ0002AST001"

        Else
            stregno = "ZZZZZ0003AST002"
        End If
        fy = findfy()
        sregcentre.Text = DEFAULTRCCODE
        reg1.Hide()
        selectstudent.Hide()
        Dim ryear As Object = finday()
        ' ay keeps the first four characters of the span from finday, that is, its starting year.
        ay = ryear.ToString.Substring(0, 4)
        Label20.Text = "Class in AY " & ryear
        Label28.Text = "Class in AY " & ryear

        ' The stored details are loaded only when reg1 passed a student id; otherwise the form
        ' opens blank.
        If reg1.sidt <> "" Then
            Dim st As New DataTable
            st = get_info1(reg1.sidt)
            If st.Rows.Count > 0 Then
                sname1.Text = st.Rows(0).Item(0).ToString
                fname1.Text = st.Rows(0).Item(1).ToString
                ' A null or unconvertible stored birth date leaves the date of birth box empty
                ' instead of failing the load.
                Try
                    tdob.Text = Convert.ToDateTime(st.Rows(0).Item(2)).ToString("ddMMyyyy")
                Catch ex As Exception
                    tdob.Text = ""
                End Try

                ' Item 3 equal to 1 selects male; any other value selects female.
                If st.Rows(0).Item(3) = 1 Then
                    rbmale.Checked = True
                Else : rbfemale.Checked = True
                End If
                ' The class is rolled forward by the years passed since the stored year. Val on
                ' ryear reads only the digits before the dash. For example, stored class 10 with
                ' stored year 2028 and ryear "2030-31" gives 10 + (2030 - 2028) = 12. A null or
                ' equal year keeps the stored class.
                If IsDBNull(st.Rows(0).Item(5)) OrElse Val(ryear) = Val(st.Rows(0).Item(5).ToString) Then
                    sclass.Text = Val(st.Rows(0).Item(4).ToString)
                Else
                    sclass.Text = (Val(st.Rows(0).Item(4).ToString) + (Val(ryear) - Val(st.Rows(0).Item(5).ToString)))
                End If
            End If

            st = get_info2(reg1.sidt)
            If st.Rows.Count > 0 Then
                cmobile.Text = st.Rows(0).Item(0).ToString
                fmobile.Text = st.Rows(0).Item(1).ToString
                mmobile.Text = st.Rows(0).Item(2).ToString
                cphone.Text = st.Rows(0).Item(3).ToString
                cmail.Text = st.Rows(0).Item(4).ToString
                fmail.Text = st.Rows(0).Item(5).ToString
                mmail.Text = st.Rows(0).Item(6).ToString
                ca1.Text = st.Rows(0).Item(7).ToString
                ca2.Text = st.Rows(0).Item(8).ToString
                cacity.Text = st.Rows(0).Item(9).ToString
                ' Items 10 and 15 of this result are not copied to any box, so the indexes here
                ' skip them.
                capin.Text = st.Rows(0).Item(11).ToString
                pa1.Text = st.Rows(0).Item(12).ToString
                pa2.Text = st.Rows(0).Item(13).ToString
                pacity.Text = st.Rows(0).Item(14).ToString
                papin.Text = st.Rows(0).Item(16).ToString
            End If

            st = get_info3(reg1.sidt)
            If st.Rows.Count > 0 Then
                schid.Text = st.Rows(0).Item(0).ToString
                sprince.Text = st.Rows(0).Item(1).ToString
                pteacher.Text = st.Rows(0).Item(2).ToString
                cteacher.Text = st.Rows(0).Item(3).ToString
                mteacher.Text = st.Rows(0).Item(4).ToString
                bteacher.Text = st.Rows(0).Item(5).ToString
            End If

            st = get_info4(reg1.sidt)
            If st.Rows.Count > 0 Then
                fac.Text = st.Rows(0).Item(0).ToString
                foc.Text = st.Rows(0).Item(1).ToString
                fdes.Text = st.Rows(0).Item(2).ToString
                fcn.Text = st.Rows(0).Item(3).ToString
                foa1.Text = st.Rows(0).Item(4).ToString
                foa2.Text = st.Rows(0).Item(5).ToString
                foph.Text = st.Rows(0).Item(6).ToString
                mac.Text = st.Rows(0).Item(7).ToString
                moc.Text = st.Rows(0).Item(8).ToString
                mdes.Text = st.Rows(0).Item(9).ToString
                mcn.Text = st.Rows(0).Item(10).ToString
                moa1.Text = st.Rows(0).Item(11).ToString
                moa2.Text = st.Rows(0).Item(12).ToString
                moph.Text = st.Rows(0).Item(13).ToString
            End If

        Else

        End If
    End Sub
    Private Sub rbcash_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbcash.CheckedChanged
        ' Both radio buttons raise CheckedChanged on a switch, so each acts only when it becomes
        ' the checked one. Cash disables the gpdd group and the other choice enables it.
        If rbcash.Checked = True Then
            gpdd.Enabled = False
        End If
    End Sub

    Private Sub rbdd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbdd.CheckedChanged
        If rbdd.Checked = True Then
            gpdd.Enabled = True
        End If
    End Sub

    Private Sub lmark_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lmark.LostFocus
        If Trim(lmark.Text) <> "" Then
            ' An empty mark is accepted; only non-empty text has to be alphanumeric.
            If Not IsValidalphanumeric(lmark.Text) Then
                MsgBox("Enter grade / percentage in alpha numeric")
            End If
        End If
    End Sub

    Private Sub dob_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tdob.LostFocus
        If Trim(tdob.Text) <> "" Then
            If Not IsValidnumeric(tdob.Text) Then
                MsgBox("Enter only numbers")
                ' Leaving early stops a second message about the length when the text is not
                ' numeric.
                Exit Sub
            End If
        End If
        ' The length rule also applies to empty text, so an empty date of birth still reports
        ' "Invalid Date of birth".
        If tdob.Text.Length <> 8 Then
            MsgBox("Invalid Date of birth")
        End If
    End Sub
    Private Sub sclass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sclass.LostFocus
        If sclass.Text <> "" Then
            If Not IsValidnumeric(sclass.Text) Then
                MsgBox("Enter class in numeric (e-g) 12th Pass => 13")
            Else
                ' A one-digit class is padded to two digits, so "9" becomes "09"; longer numbers
                ' are left as typed.
                If sclass.Text.Length = 1 Then
                    sclass.Text = "0" & sclass.Text
                End If
            End If
        End If
    End Sub
    Private Sub sregcentre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sregcentre.LostFocus
        ' The registration centre must be exactly two characters, the same width as DEFAULTRCCODE
        ' placed here on load.
        If sregcentre.Text.Length <> 2 Then
            MsgBox("Invalid Registration centre")
        End If
    End Sub

    Private Sub sstudycentre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sstudycentre.LostFocus
        ' Empty text and the mask "99" both count as no study centre and skip the length check.
        If (sstudycentre.Text <> "") And (sstudycentre.Text <> "99") Then
            If sstudycentre.Text.Length <> 2 Then
                MsgBox("Invalid Studycentre")
                Exit Sub
            Else
            End If
        Else
        End If
    End Sub

    Private Sub cmobile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmobile.LostFocus
        ' validatemobile returns an empty string when the number is acceptable, and a message
        ' otherwise.
        Dim mres As Object = validatemobile(cmobile.Text)
        If mres <> "" Then
            MsgBox(mres)
        End If
    End Sub

    Private Sub fmobile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fmobile.LostFocus
        Dim mres As Object = validatemobile(fmobile.Text)
        If mres <> "" Then
            MsgBox(mres)
        End If
    End Sub
    Private Sub mmobile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmobile.LostFocus
        Dim mres As Object = validatemobile(mmobile.Text)
        If mres <> "" Then
            MsgBox(mres)
        End If
    End Sub
    Private Sub cphone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cphone.LostFocus
        ' The landline box is checked with the same rule as the mobile numbers.
        Dim mres As Object = validatemobile(cphone.Text)
        If mres <> "" Then
            MsgBox(mres)
        End If
    End Sub

    Private Sub cmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmail.LostFocus
        ' validateemail follows the same convention: empty means valid, and other text is the
        ' message to show.
        Dim mres As Object = validateemail(cmail.Text)
        If mres <> "" Then
            MsgBox(mres)
        End If
    End Sub

    Private Sub fmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fmail.LostFocus
        Dim mres As Object = validateemail(fmail.Text)
        If mres <> "" Then
            MsgBox(mres)
        End If
    End Sub
    Private Sub mmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmail.LostFocus
        Dim mres As Object = validateemail(mmail.Text)
        If mres <> "" Then
            MsgBox(mres)
        End If
    End Sub

    Private Sub capin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles capin.LostFocus
        ' Both the current and permanent address PIN codes use validatepin, which returns an empty
        ' string on success.
        Dim mres As Object = validatepin(capin.Text)
        If mres <> "" Then
            MsgBox(mres)
        End If
    End Sub
    Private Sub papin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles papin.LostFocus
        Dim mres As Object = validatepin(papin.Text)
        If mres <> "" Then
            MsgBox(mres)
        End If
    End Sub


End Class
