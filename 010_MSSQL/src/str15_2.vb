' Collects one payment instrument (bank, mode, number, date, amount) against the record number
' held in st15collection.steno and saves it through stored procedures. On load, the form reads the
' amount and study from str15_1, fetches the record's study, category and account fields, and
' fills the bank list. The date box normalises its text when it loses focus. The save button then
' validates the inputs, checks the instrument date against a limit returned by the database, and
' inserts the record. After a successful insert it hands the record number to str15_each to
' produce the acknowledgement.
Imports System.Data.SqlClient
Public Class str15_2
    ''' <summary>
    ''' Every query in this form takes its connection from here, and each caller passes it to
    ''' newreg.CloseConnection once the fill is done.
    ''' </summary>
    Private Function openconnection() As SqlConnection
        openconnection = New SqlConnection(CN3)
        Try
            openconnection.Open()
        Catch ex As Exception

        End Try
    End Function

    Private Sub str15_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The height and width of the collection screen's first split panel set the lengths of the
        ' four thin bars below.
        Dim clp = st15collection.SplitContainer1.Panel1.Height
        Dim clpw = st15collection.SplitContainer1.Panel1.Width
        Dim panelBackColor As Object = Color.Gainsboro
        Dim panelContain As Object = Color.FromArgb(206, 0, 0)
        ' Panel1 and Panel3 are 5 pixels wide and as tall as that panel; Panel2 and Panel4 are 5
        ' pixels tall and as wide as it.
        Panel1.Size = New Size(5, clp) : Panel1.BackColor = panelBackColor
        Panel2.Size = New Size(clpw, 5) : Panel2.BackColor = panelBackColor
        Panel3.Size = New Size(5, clp) : Panel3.BackColor = panelBackColor
        Panel4.Size = New Size(clpw, 5) : Panel4.BackColor = panelBackColor
        Panel5.BackColor = Color.FromArgb(255, 255, 255) : Panel5.ForeColor = Color.FromArgb(0, 0, 0)
        ' Nothing is loaded unless the record number is exactly 13 characters long, so a shorter
        ' or longer entry leaves every field and the bank list empty.
        If Not st15collection.steno.Text.Length = 13 Then
        Else
            ' The amount due and study code come from str15_1 and later set the accepted amount
            ' range and the @study and @ccode values on save.
            lamt.Text = str15_1.totdue : lstudy.Text = str15_1.cstudy
            Dim idtr As New DataTable
            Dim selectcmd As New SqlCommand("st2015_getcompany")
            selectcmd.CommandType = CommandType.StoredProcedure
            selectcmd.Parameters.Clear()
            Dim param(0) As SqlParameter
            param(0) = New SqlParameter("@eno", SqlDbType.VarChar, 25)
            param(0).Direction = ParameterDirection.Input
            ' The record number is trimmed before it is sent, so surrounding spaces do not affect
            ' the lookup.
            param(0).Value = Trim(st15collection.steno.Text)
            selectcmd.Parameters.Add(param(0))
            Dim idta As Object = New SqlDataAdapter(selectcmd)
            selectcmd.Connection = openconnection()
            Try
                idta.Fill(idtr)
                If idtr.Rows.Count > 0 Then
                    ' Only the first returned row is read: column 0 is the study, column 1 the
                    ' category and column 2 the account, and these feed @cat and @fav on save.
                    tstudy.Text = idtr.Rows(0)(0).ToString
                    tcat.Text = idtr.Rows(0)(1).ToString
                    tacc.Text = idtr.Rows(0)(2).ToString
                Else
                    MsgBox("No details found.")
                End If
            Catch ex As Exception
                MsgBox("Error in finding details")
            End Try
            ' The first connection is closed before the bank query opens a new one, so two are
            ' never open at once here.
            newreg.CloseConnection(selectcmd.Connection)

            'Bank

            cmbbank.Items.Clear()
            idtr = New DataTable
            selectcmd = New SqlCommand("st2015_getbank")
            selectcmd.CommandType = CommandType.StoredProcedure
            selectcmd.Parameters.Clear()
            param(0) = New SqlParameter("@cat", SqlDbType.VarChar, 25)
            param(0).Direction = ParameterDirection.Input
            ' The fixed value "ALL" is passed as the category, so the list does not depend on the
            ' record's own category.
            param(0).Value = "ALL"
            selectcmd.Parameters.Add(param(0))
            idta = New SqlDataAdapter(selectcmd)
            selectcmd.Connection = openconnection()
            Try
                idta.Fill(idtr)
                If idtr.Rows.Count > 0 Then
                    Dim ri As Int16
                    For ri = 0 To idtr.Rows.Count - 1
                        ' Only column 0 of each bank row becomes an entry in the combo box.
                        cmbbank.Items.Add(idtr.Rows(ri)(0).ToString)
                    Next
                Else
                    MsgBox("No bank details found.")
                End If
            Catch ex As Exception
                MsgBox("Error in finding bank details")
            End Try
            newreg.CloseConnection(selectcmd.Connection)
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        st15collection.clearpanel12()
    End Sub

    Private Sub tdated_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdated.LostFocus
        ' An empty box is reset to the format hint, which the save button treats as no date
        ' entered.
        If tdated.Text = "" Then
            tdated.Text = "ddMMyyyy"
        End If

        If Not tdated.Text = "ddMMyyyy" Then
            Try
                ' Both day-first digits and the ISO form are accepted, so leaving the box again
                ' after it has been reformatted still parses.
                Dim mydatevar As Date = Date.ParseExact(Trim(tdated.Text), New String() {"ddMMyyyy", "yyyy-MM-dd"}, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None)
                ' The date is rewritten in ISO form; for example 05032015 becomes 2015-03-05.
                tdated.Text = Convert.ToDateTime(mydatevar).ToString("yyyy-MM-dd")
            Catch ex As Exception
                MsgBox("Invalid Instrument Date")
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub tdated_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdated.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cmbbank.Text = "" Then MsgBox("Please select a bank name.") : Exit Sub
        If cmbmode.Text = "" Then MsgBox("Please select Mode.") : Exit Sub
        If Trim(tinsno.Text) = "" Then MsgBox("Please enter Instrument Number.") : Exit Sub
        ' The placeholder or an empty box is rejected outright, and any other text must pass
        ' IsDate.
        If Not tdated.Text = "ddMMyyyy" And Not tdated.Text = "" Then
            Try
                If IsDate(tdated.Text) = True Then
                Else
                    MsgBox("Invalid Instrument Date") : Exit Sub
                End If

            Catch ex As Exception
            End Try
        Else
            MsgBox("Invalid instrument date.")
            Exit Sub
        End If
        ' The collected amount must lie between five below and ten above the amount due: with 500
        ' due, 495 to 510 are accepted, and Val reads text that is not a number as 0.
        If Val(tamt.Text) > Val(lamt.Text) + 10 Then
            MsgBox("Unable to collect amount more than 10 rupees.") : Exit Sub
        End If
        If Val(tamt.Text) < Val(lamt.Text) - 5 Then
            MsgBox("Unable to collect less amount.") : Exit Sub
        End If
        Dim outno As Object
        Dim rtr As New DataTable
        Dim selectcmd1 As New SqlCommand("st2015_checkdate")
        selectcmd1.CommandType = CommandType.StoredProcedure
        selectcmd1.Parameters.Clear()
        Dim dparam(0) As SqlParameter
        dparam(0) = New SqlParameter("@eno", SqlDbType.VarChar, 25)
        dparam(0).Direction = ParameterDirection.Input
        dparam(0).Value = Trim(st15collection.steno.Text)
        selectcmd1.Parameters.Add(dparam(0))
        Dim dta1 As Object = New SqlDataAdapter(selectcmd1)
        selectcmd1.Connection = openconnection()
        Try
            ' The connection is closed on both paths, and a failed lookup stops the save before
            ' anything is written.
            dta1.Fill(rtr)
            newreg.CloseConnection(selectcmd1.Connection)
        Catch ex As Exception
            MsgBox("Error in finding minimum date.")
            newreg.CloseConnection(selectcmd1.Connection)
            Exit Sub
        End Try
        If rtr.Rows.Count > 0 Then
            outno = DateDiff(DateInterval.Day, Convert.ToDateTime(tdated.Text), Convert.ToDateTime(rtr.Rows(0)(0).ToString))
            ' DateDiff counts days from the instrument date to the returned date, so an instrument
            ' dated three days earlier gives 3 and passes, while a later one gives a negative
            ' count and is refused.
            If DateDiff(DateInterval.Day, Convert.ToDateTime(tdated.Text), Convert.ToDateTime(rtr.Rows(0)(0).ToString)) >= 0 Then
            Else
                MsgBox("Instrument should be collected on or before " & Convert.ToDateTime(rtr.Rows(0)(0).ToString).ToString("dd MMM yyyy"))
                Exit Sub
            End If
        Else
            ' With no row returned there is no limit to compare against, so the save stops instead
            ' of skipping the check.
            MsgBox("Can not determine the minimum date for collection.")
            Exit Sub
        End If
        ' Disabled once the checks pass so a second click cannot start another insert while this
        ' one runs; it is enabled again only if the insert fails.
        Button1.Enabled = False
        Dim idtr As New DataTable
        Dim selectcmd As New SqlCommand("st2015_insertfull")
        selectcmd.CommandType = CommandType.StoredProcedure
        selectcmd.Parameters.Clear()
        Dim param(10) As SqlParameter
        param(0) = New SqlParameter("@eno", SqlDbType.VarChar, 25)
        param(0).Direction = ParameterDirection.Input
        param(0).Value = Trim(st15collection.steno.Text)
        selectcmd.Parameters.Add(param(0))

        param(1) = New SqlParameter("@study", SqlDbType.VarChar, 5)
        param(1).Direction = ParameterDirection.Input
        ' @study and @ccode both receive the study code shown on the form.
        param(1).Value = lstudy.Text
        selectcmd.Parameters.Add(param(1))

        param(2) = New SqlParameter("@mode", SqlDbType.VarChar, 10)
        param(2).Direction = ParameterDirection.Input
        param(2).Value = cmbmode.Text
        selectcmd.Parameters.Add(param(2))

        param(3) = New SqlParameter("@insno", SqlDbType.VarChar, 15)
        param(3).Direction = ParameterDirection.Input
        param(3).Value = Trim(tinsno.Text)
        selectcmd.Parameters.Add(param(3))

        param(4) = New SqlParameter("@insdated", SqlDbType.VarChar, 10)
        param(4).Direction = ParameterDirection.Input
        ' The validated date is converted again so the procedure always gets the yyyy-MM-dd text,
        ' whatever form the box holds.
        param(4).Value = Convert.ToDateTime(tdated.Text).ToString("yyyy-MM-dd")
        selectcmd.Parameters.Add(param(4))

        param(5) = New SqlParameter("@insbank", SqlDbType.VarChar, 150)
        param(5).Direction = ParameterDirection.Input
        param(5).Value = cmbbank.Text
        selectcmd.Parameters.Add(param(5))

        param(6) = New SqlParameter("@insamt", SqlDbType.Int)
        param(6).Direction = ParameterDirection.Input
        ' Val turns the amount text into a number for the integer parameter, so text such as
        ' "500abc" is sent as 500.
        param(6).Value = Val(tamt.Text)
        selectcmd.Parameters.Add(param(6))

        param(7) = New SqlParameter("@ccode", SqlDbType.VarChar, 10)
        param(7).Direction = ParameterDirection.Input
        param(7).Value = lstudy.Text
        selectcmd.Parameters.Add(param(7))

        param(8) = New SqlParameter("@cat", SqlDbType.VarChar, 50)
        param(8).Direction = ParameterDirection.Input
        param(8).Value = tcat.Text
        selectcmd.Parameters.Add(param(8))

        param(9) = New SqlParameter("@fav", SqlDbType.VarChar, 100)
        param(9).Direction = ParameterDirection.Input
        param(9).Value = tacc.Text
        selectcmd.Parameters.Add(param(9))

        param(10) = New SqlParameter("@user", SqlDbType.VarChar, 50)
        param(10).Direction = ParameterDirection.Input
        ' The user value is read from the main form's regby field.
        param(10).Value = Form1.regby.Text
        selectcmd.Parameters.Add(param(10))

        Dim dta As Object = New SqlDataAdapter(selectcmd)
        selectcmd.Connection = openconnection()
        ' The acknowledgement below is generated only when this insert succeeds.
        Try
            dta.Fill(idtr)
        Catch ex As Exception
            MsgBox("Error in saving details")
            newreg.CloseConnection(selectcmd.Connection)
            Button1.Enabled = True
            Exit Sub
        End Try
        ' On success the button stays disabled, so the same instrument cannot be saved twice from
        ' this screen.
        newreg.CloseConnection(selectcmd.Connection)

        ' The record number is stored on str15_each before the acknowledgement is generated for
        ' it.
        str15_each.current_regno = st15collection.steno.Text
        str15_each.generateFormAck(st15collection.steno.Text)

    End Sub
End Class
