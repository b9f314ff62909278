' Records an additional fee collection for the current enrolment. On load the form fills the
' course, category and bank lists, and it switches to the NEFT screen when that mode is chosen. On
' submit, bend_Click writes the due, calls savepaymentsn to write the payment, then runs stored
' procedures that generate the instrument id and the receipt id and copy the payments, stopping at
' the first step that reports failure. The shared fields Ainsno, Ainsdate and neft_amt carry NEFT
' details between this form and the NEFT form. dtr is filled on load and read by the index that
' cmbco has selected, so its row order must match the order of that list.
Imports System.Globalization

Public Class Additional
    ''' <summary>
    ''' Instrument number returned from the NEFT screen; returnneft copies it and Ainsdate into the
    ''' form when it is nonzero.
    ''' </summary>
    Public Shared Ainsno = ""
    Public Shared Ainsdate = ""
    ''' <summary>
    ''' Whole-number amount set by cmbmode_LostFocus before the NEFT form is shown, and set back to
    ''' 0 by returnneft when a NEFT payment was found.
    ''' </summary>
    Public Shared neft_amt = 0


    ''' <summary>
    ''' Saves in a fixed order: due, payment, instrument id, receipt id, copy of payments. Every
    ''' failure returns at once, and steps that already ran are not undone in this method.
    ''' </summary>
    Private Sub bend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bend.Click
        Dim insdate As String = ""
        ' The date is optional, and an empty box sends an empty string. Text must be exactly eight
        ' digits in ddMMyyyy order, which becomes yyyy-MM-dd. The placeholder text "ddMMyyyy" is
        ' not empty, so it reaches ParseExact, fails, and stops the save with the message.
        If Not tinsdate.Text = "" Then
            Try
                ' InvariantCulture keeps the parse independent of the machine's regional settings.
                Dim Idate As DateTime = DateTime.ParseExact(Trim(tinsdate.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                insdate = Idate.ToString("yyyy-MM-dd")
            Catch ex As Exception
                MsgBox("Date Conversion Error.")
                Exit Sub
            End Try

        End If
        ' Disabled before any database call so a second click cannot submit twice. Nothing in this
        ' method enables it again, so every later exit leaves it disabled.
        bend.Enabled = False
        Dim sqlparam(12) As SqlClient.SqlParameter
        sqlparam(0) = New SqlClient.SqlParameter("@regno", SqlDbType.VarChar, 25)
        sqlparam(0).Direction = ParameterDirection.Input
        sqlparam(0).Value = current_eno

        sqlparam(1) = New SqlClient.SqlParameter("@scholtype", SqlDbType.VarChar, 500)
        sqlparam(1).Direction = ParameterDirection.Input
        sqlparam(1).Value = "Additional - " & cmbreason.Text


        sqlparam(2) = New SqlClient.SqlParameter("@feehead", SqlDbType.VarChar, 15)
        sqlparam(2).Direction = ParameterDirection.Input
        sqlparam(2).Value = lfhead.Text

        sqlparam(3) = New SqlClient.SqlParameter("@amount", SqlDbType.BigInt)
        sqlparam(3).Direction = ParameterDirection.Input
        ' Val reads only the leading numeric part of the text, so an empty or non-numeric amount
        ' becomes 0 and gives a due of 0.
        Dim amt As Double = Val(tamount.Text)
        ' The due is the amount without its tax: amt / (1 + STRATE / 100), rounded to a whole
        ' number. With amt 1180 and STRATE 18 it is 1000. Math.Round rounds halves to even.
        ' savepaymentsn repeats this formula for @insdue, so the two must change together.
        sqlparam(3).Value = Math.Round(amt / (1 + (STRATE / 100)), 0)

        sqlparam(4) = New SqlClient.SqlParameter("@strate", SqlDbType.Decimal, 15, 2)
        sqlparam(4).Direction = ParameterDirection.Input
        sqlparam(4).Value = STRATE

        sqlparam(5) = New SqlClient.SqlParameter("@insdate", SqlDbType.VarChar, 50)
        sqlparam(5).Direction = ParameterDirection.Input
        sqlparam(5).Value = insdate

        sqlparam(6) = New SqlClient.SqlParameter("@mode", SqlDbType.VarChar, 15)
        sqlparam(6).Direction = ParameterDirection.Input
        sqlparam(6).Value = cmbmode.Text


        sqlparam(7) = New SqlClient.SqlParameter("@feecategory", SqlDbType.VarChar, 500)
        sqlparam(7).Direction = ParameterDirection.Input
        ' The same fixed category is sent as @cat by savepaymentsn.
        sqlparam(7).Value = "Course Fee"

        sqlparam(8) = New SqlClient.SqlParameter("@scholper", SqlDbType.Decimal)
        sqlparam(8).Direction = ParameterDirection.Input
        sqlparam(8).Value = DBNull.Value

        sqlparam(9) = New SqlClient.SqlParameter("@favour", SqlDbType.VarChar, 1000)
        sqlparam(9).Direction = ParameterDirection.Input
        ' Both combo texts are joined with no separator. savepaymentsn sends the same value as
        ' @fav.
        sqlparam(9).Value = cmbco.Text & cmbcat.Text

        sqlparam(10) = New SqlClient.SqlParameter("@refundable", SqlDbType.VarChar, 15)
        sqlparam(10).Direction = ParameterDirection.Input
        sqlparam(10).Value = DBNull.Value

        sqlparam(11) = New SqlClient.SqlParameter("@clubid", SqlDbType.Int)
        sqlparam(11).Direction = ParameterDirection.Input
        sqlparam(11).Value = DBNull.Value

        sqlparam(12) = New SqlClient.SqlParameter("@splitid", SqlDbType.Int)
        sqlparam(12).Direction = ParameterDirection.Input
        sqlparam(12).Value = DBNull.Value

        Dim Ds As New DataSet
        Dim dt1 As New DataTable

        ' Only a first cell containing "Error" aborts. An empty result or any other text counts as
        ' success.
        dt1 = enrcheck("sp_insertduesRe", sqlparam)
        If dt1.Rows.Count > 0 Then
            If InStr(dt1.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dt1.Rows(0).Item(0).ToString)
                Exit Sub
            End If
        End If

        ' An empty string means the payment was written; any other text is shown as the error.
        Dim response As String = savepaymentsn()

        If Not response = "" Then
            MsgBox(response)
            Exit Sub
        End If

        Dim sqlparam3(0) As SqlClient.SqlParameter
        sqlparam3(0) = New SqlClient.SqlParameter
        sqlparam3(0) = New SqlClient.SqlParameter("@regno", SqlDbType.VarChar, 25)
        sqlparam3(0).Direction = ParameterDirection.Input
        sqlparam3(0).Value = current_eno

        dt1 = New DataTable
        ' Unlike the other calls, any returned row counts as failure here, so success means an
        ' empty result.
        dt1 = enrcheck("sp_generateinsidA", sqlparam3)
        If dt1.Rows.Count > 0 Then
            MsgBox("Error in generating Instrument ID")
            Exit Sub
        End If


        Dim sqlparam4(0) As SqlClient.SqlParameter
        sqlparam4(0) = New SqlClient.SqlParameter
        sqlparam4(0) = New SqlClient.SqlParameter("@regno", SqlDbType.VarChar, 25)
        sqlparam4(0).Direction = ParameterDirection.Input
        sqlparam4(0).Value = current_eno
        dt1 = New DataTable
        ' Uses the same rule as the instrument id step: a row means the receipt id was not
        ' generated.
        dt1 = enrcheck("sp_generatereceiptidA", sqlparam4)
        If dt1.Rows.Count > 0 Then
            MsgBox("Error in generating receipt ID")
            Exit Sub
        End If

        Dim sqlparam5(0) As SqlClient.SqlParameter
        sqlparam5(0) = New SqlClient.SqlParameter("@regno", SqlDbType.VarChar, 25)
        sqlparam5(0).Direction = ParameterDirection.Input
        sqlparam5(0).Value = current_eno
        dt1 = New DataTable
        ' A non-error row counts as success and triggers the message. An empty result ends
        ' silently, with no message.
        dt1 = enrcheck("sp_copypaymentsA", sqlparam5)
        If dt1.Rows.Count > 0 Then
            If InStr(dt1.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox(dt1.Rows(0).Item(0).ToString)
                Exit Sub
            End If

            MsgBox("Please go to Enrollment Report to view this collection. ")

        End If
    End Sub

    Private Sub tamount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tamount.LostFocus
        ' The accepted range is 0 to 3000 inclusive. The check only warns: the text is kept as
        ' typed, and bend_Click does not repeat the check.
        If Val(tamount.Text) < 0 Or Val(tamount.Text) > 3000 Then
            MsgBox("Invalid Amount, Please enter the amount less than 3000")

        Else

        End If
    End Sub

    Private Sub tamount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tamount.TextChanged

    End Sub

    ''' <summary>
    ''' Clears the format hint when the user enters the box, so typing starts from empty.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tinsdate.GotFocus
        If tinsdate.Text = "ddMMyyyy" Then
            tinsdate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Puts the format hint back when the box is left empty.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tinsdate.LostFocus
        If tinsdate.Text = "" Then
            tinsdate.Text = "ddMMyyyy"
        End If

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tinsdate.TextChanged

    End Sub

    ''' <summary>
    ''' Column 0 fills cmbco, column 1 of row 0 fills cmbcat, and column 2 holds the fee head that
    ''' is looked up by cmbco's selected index.
    ''' </summary>
    Dim dtr As New DataTable
    Private Sub Additional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dtr = enrcheck1("sp_getadditional")
        If dtr.Rows.Count > 0 Then
            cmbco.Items.Clear()
            cmbcat.Items.Clear()
            Dim i As Int16

            For i = 0 To dtr.Rows.Count - 1
                cmbco.Items.Add(dtr.Rows(i).Item(0).ToString)
            Next
            ' Only the first row's category is added, so cmbcat always has at most one entry.
            cmbcat.Items.Add(dtr.Rows(0).Item(1).ToString)
        End If

        cmbbank.Items.Clear()
        Dim dtc As New DataTable
        Dim cmdc As New SqlClient.SqlCommand("sp_getbank")
        cmdc.CommandType = CommandType.StoredProcedure
        Dim adp1 As New SqlClient.SqlDataAdapter(cmdc)
        cmdc.Connection = OpenConnection()
        Try
            adp1.Fill(dtc)
            Dim i As Int16
            For i = 0 To dtc.Rows.Count - 1
                cmbbank.Items.Add(dtc.Rows(i).Item(0).ToString)
            Next
            ' The blank entry at index 0 lets the bank be left unchosen.
            cmbbank.Items.Insert(0, "")
        Catch ex As Exception
            dtr.Columns.Add("desc", Type.GetType("System.String"))
            dtr.Rows.Add("Error " & ex.ToString)
        End Try
        ' Runs after both the success path and the catch path, so the connection is closed either
        ' way.
        CloseConnection(cmdc.Connection)

    End Sub

    Private Sub cmbcat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcat.LostFocus
        ' The fee head needs a selection in both combos; otherwise it is cleared. cmbco_LostFocus
        ' repeats this logic, so the result does not depend on which box is left last.
        If cmbco.SelectedItem <> "" And cmbcat.SelectedItem <> "" Then
            lfhead.Text = dtr.Rows(cmbco.SelectedIndex).Item(2).ToString

        Else
            lfhead.Text = ""
        End If
    End Sub
    Private Sub cmbcat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbcat.SelectedIndexChanged



    End Sub
    Private Sub cmbco_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbco.LostFocus
        If cmbco.SelectedItem <> "" And cmbcat.SelectedItem <> "" Then
            lfhead.Text = dtr.Rows(cmbco.SelectedIndex).Item(2).ToString

        Else
            lfhead.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' When neft_payment_found is 1 and Ainsno is nonzero, fills the instrument number, the date
    ''' and a fixed bank name. In every other case the mode becomes PDC. The flag and neft_amt are
    ''' reset only on the found branch.
    ''' </summary>
    Sub returnneft()

        If neft_payment_found = 1 Then
            If Ainsno <> 0 Then
                tinsno.Text = Ainsno
                tinsdate.Text = Ainsdate
                cmbbank.Text = "Axis Bank"
            Else
                cmbmode.Text = "PDC"
            End If
            neft_payment_found = 0
            neft_amt = 0
        Else
            cmbmode.Text = "PDC"
        End If
    End Sub
    ''' <summary>
    ''' Choosing NEFT stores the amount, clears the panel and hosts a NEFT form inside it. TopLevel
    ''' must be False before the form can be added to another control's Controls.
    ''' </summary>
    Private Sub cmbmode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbmode.LostFocus
        If cmbmode.Text = "NEFT" Then
            ' Set before the NEFT form is shown.
            current_screen = "Additional"
            neft_amt = Int(tamount.Text)
            clearpanel21()
            Dim pf As New NEFT
            pf.TopLevel = False
            Eform1.SplitContainer2.Panel1.Controls.Add(pf)
            pf.FormBorderStyle = FormBorderStyle.None
            pf.Dock = DockStyle.Fill
            pf.Show()
        End If
    End Sub

    Private Sub cmbmode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbmode.SelectedIndexChanged

    End Sub

    Private Function updateusedforremark(ByVal sno) As String
        Dim response As String = ""
        Dim sqlparam(2) As SqlClient.SqlParameter
        sqlparam(0) = New SqlClient.SqlParameter("@regno", SqlDbType.NVarChar, 50)
        sqlparam(0).Direction = ParameterDirection.Input
        sqlparam(0).Value = current_eno


        sqlparam(1) = New SqlClient.SqlParameter("@amt", SqlDbType.BigInt)
        sqlparam(1).Direction = ParameterDirection.Input
        sqlparam(1).Value = Int(tamount.Text)

        sqlparam(2) = New SqlClient.SqlParameter("@slno", SqlDbType.BigInt)
        sqlparam(2).Direction = ParameterDirection.Input
        sqlparam(2).Value = tinsno.Text

        Dim dt As New DataTable
        Try
            dt = enrcheck("[NEFT_update_usedforremark]", sqlparam)
        Catch ex As Exception
            response = "Error"
        End Try
        If dt.Rows.Count > 0 Then
            If InStr(dt.Rows(0).Item(0).ToString, "Error") > 0 Then
                response = "Error:" & dt.Rows(0).Item(0).ToString
            Else
                response = dt.Rows(0).Item(0).ToString
            End If
        End If
        Return response

    End Function
    Private Function savepaymentsn() As String
        Dim response As String = ""
        Dim sqlparam(15) As SqlClient.SqlParameter
        sqlparam(0) = New SqlClient.SqlParameter("@eno", SqlDbType.NVarChar, 25)
        sqlparam(0).Direction = ParameterDirection.Input
        sqlparam(0).Value = current_eno

        sqlparam(1) = New SqlClient.SqlParameter("@mode", SqlDbType.VarChar, 10)
        sqlparam(1).Direction = ParameterDirection.Input
        sqlparam(1).Value = cmbmode.Text
        If cmbmode.Text = "NEFT" Then
            ' The returned text is not checked, so the payment insert goes ahead whatever this
            ' call reports.
            updateusedforremark("")
        End If
        sqlparam(2) = New SqlClient.SqlParameter("@insno", SqlDbType.VarChar, 10)
        sqlparam(2).Direction = ParameterDirection.Input
        sqlparam(2).Value = tinsno.Text
        Dim insdate As String = ""
        If Not tinsdate.Text = "" Then
            Try
                Dim Idate As DateTime = DateTime.ParseExact(Trim(tinsdate.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                insdate = Idate.ToString("yyyy-MM-dd")
            Catch ex As Exception
                response = "Date Conversion Error."

            End Try
        End If

        If response = "" Then
            sqlparam(3) = New SqlClient.SqlParameter("@dated", SqlDbType.VarChar, 50)
            sqlparam(3).Direction = ParameterDirection.Input
            sqlparam(3).Value = insdate

            sqlparam(4) = New SqlClient.SqlParameter("@drawnfrom", SqlDbType.VarChar, 200)
            sqlparam(4).Direction = ParameterDirection.Input
            sqlparam(4).Value = cmbbank.Text

            sqlparam(5) = New SqlClient.SqlParameter("@insamount", SqlDbType.BigInt)
            sqlparam(5).Direction = ParameterDirection.Input
            ' Int rounds the parsed value down, so text of 1180.75 is sent as 1180, while @insdue
            ' and @instax are worked out from the unrounded 1180.75 that Val returns.
            sqlparam(5).Value = Int(tamount.Text)


            sqlparam(6) = New SqlClient.SqlParameter("@insdue", SqlDbType.BigInt)
            sqlparam(6).Direction = ParameterDirection.Input
            Dim amt As Double = Val(tamount.Text)
            ' Uses the same rounding as @amount in bend_Click, so the due written here matches the
            ' due written there.
            Dim insdue = Math.Round(amt / (1 + (STRATE / 100)), 0)
            sqlparam(6).Value = Math.Round(amt / (1 + (STRATE / 100)), 0)

            sqlparam(7) = New SqlClient.SqlParameter("@instax", SqlDbType.Decimal, 10, 2)
            sqlparam(7).Direction = ParameterDirection.Input
            ' The tax is the remainder, so @instax plus @insdue always equals the amount read by
            ' Val. In the example above it is 1180 - 1000 = 180.
            sqlparam(7).Value = Val(amt) - Val(insdue)


            sqlparam(8) = New SqlClient.SqlParameter("@cat", SqlDbType.VarChar, 200)
            sqlparam(8).Direction = ParameterDirection.Input
            sqlparam(8).Value = "Course Fee"

            sqlparam(9) = New SqlClient.SqlParameter("@grem", SqlDbType.VarChar, 200)
            sqlparam(9).Direction = ParameterDirection.Input
            sqlparam(9).Value = "Additional"

            sqlparam(10) = New SqlClient.SqlParameter("@eby", SqlDbType.VarChar, 100)
            sqlparam(10).Direction = ParameterDirection.Input
            sqlparam(10).Value = DEFAULTUSER

            sqlparam(11) = New SqlClient.SqlParameter("@ccode", SqlDbType.VarChar, 10)
            sqlparam(11).Direction = ParameterDirection.Input
            sqlparam(11).Value = current_centre


            sqlparam(12) = New SqlClient.SqlParameter("@enteron", SqlDbType.VarChar, 10)
            sqlparam(12).Direction = ParameterDirection.Input
            ' Entry date from the local clock, formatted yyyy-MM-dd to match @dated.
            sqlparam(12).Value = Today.ToString("yyyy-MM-dd")

            sqlparam(13) = New SqlClient.SqlParameter("@payid", SqlDbType.Int)
            sqlparam(13).Direction = ParameterDirection.Input
            sqlparam(13).Value = DBNull.Value

            sqlparam(14) = New SqlClient.SqlParameter("@splitid", SqlDbType.Int)
            sqlparam(14).Direction = ParameterDirection.Input
            sqlparam(14).Value = DBNull.Value

            sqlparam(15) = New SqlClient.SqlParameter("@fav", SqlDbType.VarChar, 200)
            sqlparam(15).Direction = ParameterDirection.Input
            sqlparam(15).Value = cmbco.Text & cmbcat.Text


            Dim dt1 As New DataTable

            ' As in bend_Click, only a first cell containing "Error" is treated as failure.
            dt1 = enrcheck("sp_insertpaymentsn", sqlparam)
            If dt1.Rows.Count > 0 Then
                If InStr(dt1.Rows(0).Item(0).ToString, "Error") > 0 Then
                    response = dt1.Rows(0).Item(0).ToString
                Else

                End If

            End If

        End If

        Return response

    End Function

    Private Sub cmbreason_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbreason.SelectedIndexChanged

    End Sub

    Private Sub cmbco_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbco.SelectedIndexChanged

    End Sub
End Class
