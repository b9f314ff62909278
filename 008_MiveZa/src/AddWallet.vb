' Validates the entries of a dialog for one wallet payment and sends them as thirteen input
' parameters to the stored procedure sp_insertwallet, then shows the value it returns. On load,
' the bank list is filled from sp_getbank and gets a blank first entry. The two date boxes show
' the text ddMMyyyy as a placeholder, which is cleared on focus and put back when the box is left
' empty. The OK handler turns typed dates into yyyy-MM-dd strings. Each check stops at the first
' missing or malformed entry with a message, so nothing is sent until all checks pass.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class AddWallet

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ''Check ref.no is given or not
        If Trim(trefno.Text) = "" Then
            MsgBox("Please enter the UNIQUE ref no")
            Exit Sub
        Else
            'creating unique ref id is a manual job don't worry

        End If

        'ADDING WALLET MODE IS MANDATORY
        If cmbmode.Text = "" Then
            MsgBox("Please select Mode") ' cash / dd / cdc / pdc
            Exit Sub
        End If

        'not a must for CASH cases
        Dim insdt As String
        ' insdt stays empty for CASH, so @insdate is sent as an empty string in that case.
        insdt = ""
        If cmbmode.Text <> "CASH" Then
            ''FOR ANY OTHER CASES.. FOLLOWING ARE MUST
            If tinsno.Text = "" Then
                MsgBox("Please enter instrument number")
                Exit Sub
            End If

            ' The placeholder ddMMyyyy is not empty, so a non-cash entry left at the placeholder
            ' reaches ParseExact and gets the conversion error; only a truly empty box skips the
            ' date.
            If tinsdate.Text <> "" Then
                'MUST FOR DD,CDC,PDC
                Try
                    ' ParseExact needs exactly eight digits in day, month, four-digit year order,
                    ' and the date is re-emitted as yyyy-MM-dd text for the varchar(10) parameter.
                    Dim temp As Date = DateTime.ParseExact(Trim(tinsdate.Text), "ddMMyyyy", CultureInfo.InvariantCulture)

                    insdt = temp.ToString("yyyy-MM-dd")
                Catch ex As Exception
                    MsgBox("Instrument Date Conversion Error.")
                    Exit Sub
                End Try
            End If

            If cmbbank.Text = "" Then
                MsgBox("Please select the Bank")
                Exit Sub
            End If
        End If


        Dim vt As String
        vt = ""
        ' Unlike the instrument date, the placeholder is excluded here, so an untouched validity
        ' box sends an empty @vtill.
        If tvalid.Text <> "" AndAlso tvalid.Text <> "ddMMyyyy" Then
            'MAY BE FOR ANY CASES AMOUNT MAY VALIDE UPTO A DATE
            Try
                Dim temp As Date = DateTime.ParseExact(Trim(tvalid.Text), "ddMMyyyy", CultureInfo.InvariantCulture)

                vt = temp.ToString("yyyy-MM-dd")
            Catch ex As Exception
                MsgBox("Validtill Date Conversion Error.")
                Exit Sub
            End Try
        End If
        Dim amount As Decimal
        ' Currency style accepts the current culture's symbol, group separators and parentheses.
        ' The Truncate comparison rejects fractions: 1500.50 truncates to 1500, which differs, so
        ' it fails, while 1500.00 passes.
        If Not Decimal.TryParse(Trim(tamount.Text), NumberStyles.Currency, CultureInfo.CurrentCulture, amount) OrElse amount <> Decimal.Truncate(amount) Then
            MsgBox("Invalid Amount")
            Exit Sub
        End If


        ' Zero and negatives are rejected; under currency style "(100)" parses as -100 and ends
        ' here.
        If amount <= 0 Then
            MsgBox("Invalid Amount")
            Exit Sub
        End If

        'SO FAR EVERY SELECTION ARE MANDATORY EXCEPT CENTER NAME AND SPECIAL FEE
        '---------------------------------------------------------------------------------------
        If cmbusedfor.Text = "" Then
            MsgBox("Please select usedfor") ' ENROLL / REGISTRATION
            Exit Sub
        End If

        'which type of payment - a) fees      b) otat       c) bookfee
        If cmbcat.Text = "" Then
            MsgBox("Please select the category")
            Exit Sub
        End If

        ''-----------------------------------------------
        'OK ALL MANDATORY FIELDS ARE POPULATED


        Dim sqlParams(12) As SqlParameter


        ' The user parameter comes from DEFAULTUSER, not from any box on the form.
        sqlParams(0) = New SqlParameter("@user", SqlDbType.VarChar, 25)
        sqlParams(0).Direction = ParameterDirection.Input
        sqlParams(0).Value = DEFAULTUSER

        sqlParams(1) = New SqlParameter("@who", SqlDbType.VarChar, 500)
        sqlParams(1).Direction = ParameterDirection.Input
        ' An empty who box is sent as "*" rather than an empty string.
        If twho.Text = "" Then
            sqlParams(1).Value = "*"
        Else
            sqlParams(1).Value = twho.Text
        End If

        sqlParams(2) = New SqlParameter("@mode", SqlDbType.VarChar, 15)
        sqlParams(2).Direction = ParameterDirection.Input
        sqlParams(2).Value = cmbmode.Text

        sqlParams(3) = New SqlParameter("@insno", SqlDbType.VarChar, 20)
        sqlParams(3).Direction = ParameterDirection.Input
        sqlParams(3).Value = tinsno.Text

        sqlParams(4) = New SqlParameter("@insdate", SqlDbType.VarChar, 10)
        sqlParams(4).Direction = ParameterDirection.Input
        sqlParams(4).Value = insdt

        sqlParams(5) = New SqlParameter("@drawn", SqlDbType.VarChar, 100)
        sqlParams(5).Direction = ParameterDirection.Input
        sqlParams(5).Value = cmbbank.Text

        sqlParams(6) = New SqlParameter("@amt", SqlDbType.Int)
        sqlParams(6).Direction = ParameterDirection.Input
        ' CInt only drops a zero fraction here, because the amount was already checked to be
        ' whole.
        sqlParams(6).Value = CInt(amount)

        sqlParams(7) = New SqlParameter("@vtill", SqlDbType.VarChar, 10)
        sqlParams(7).Direction = ParameterDirection.Input
        sqlParams(7).Value = vt

        sqlParams(8) = New SqlParameter("@usedfor", SqlDbType.VarChar, 100)
        sqlParams(8).Direction = ParameterDirection.Input
        sqlParams(8).Value = cmbusedfor.Text

        ''---------------------------------------------
        '' If the payment is done for the entire organisation --- centre is optional
        sqlParams(9) = New SqlParameter("@centre", SqlDbType.VarChar, 10)
        ' The centre is sent as typed, including empty, since it is optional.
        sqlParams(9).Direction = ParameterDirection.Input
        sqlParams(9).Value = tcentre.Text

        sqlParams(10) = New SqlParameter("@acc", SqlDbType.VarChar, 50)
        sqlParams(10).Direction = ParameterDirection.Input
        sqlParams(10).Value = cmbcat.Text

        '' Is there any special fee on the existing payment option
        sqlParams(11) = New SqlParameter("@splfee", SqlDbType.Int)
        sqlParams(11).Direction = ParameterDirection.Input
        ' A blank special fee becomes DBNull so the procedure gets SQL NULL rather than 0; a
        ' filled one follows the same whole-number rule as the amount and can still stop the save
        ' here.
        If Trim(tsplfee.Text) = "" Then
            sqlParams(11).Value = DBNull.Value
        Else
            Dim splfee As Decimal
            If Not Decimal.TryParse(Trim(tsplfee.Text), NumberStyles.Currency, CultureInfo.CurrentCulture, splfee) OrElse splfee <> Decimal.Truncate(splfee) Then
                MsgBox("Invalid Special Fee")
                Exit Sub
            End If
            sqlParams(11).Value = CInt(splfee)
        End If

        '--------------------------------
        'which wallet details I have to add.  To track it correctly
        ''NOW UNIQUE REFNO
        sqlParams(12) = New SqlParameter("@refno", SqlDbType.VarChar, 50)
        sqlParams(12).Direction = ParameterDirection.Input
        ' The same trimmed ref no that passed the first check is what the procedure receives.
        sqlParams(12).Value = Trim(trefno.Text)

        Dim ds As New DataSet
        Dim dt As New DataTable

        ' Only the first cell of the returned table is read to decide the outcome.
        dt = enrcheck4("sp_insertwallet", sqlParams)

        If dt.Rows.Count > 0 Then
            ' Any first-cell text containing "Error" is shown as is and keeps the dialog open.
            If InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox(dt.Rows(0)(0).ToString)
                Exit Sub
            ElseIf dt.Rows(0)(0).ToString = "Wallet Not Created" Then
                MsgBox("The reference id " & Trim(trefno.Text) & " is already exist. Please check your ref.id")
                Exit Sub
            Else
                ' Any other value is taken as the new wallet's ID.
                MsgBox("The wallet is created! Please note down the ID " & dt.Rows(0)(0).ToString)
            End If
        End If

        ' Reached after a success message or when the table has no rows, in which case the dialog
        ' closes with no message.
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Only Cancel sets DialogResult; the OK path closes without setting it.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub tinsdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tinsdate.GotFocus
        ' Clears the placeholder so the user types into an empty box.
        If tinsdate.Text = "ddMMyyyy" Then
            tinsdate.Text = ""
        End If
    End Sub

    Private Sub tinsdate_LostFocus(sender As Object, e As System.EventArgs) Handles tinsdate.LostFocus
        ' Puts the placeholder back so the expected format stays visible.
        If tinsdate.Text = "" Then
            tinsdate.Text = "ddMMyyyy"
        End If
    End Sub

    Private Sub tinsdate_TextChanged(sender As Object, e As System.EventArgs) Handles tinsdate.TextChanged
    End Sub
    Private Sub AddWallet_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        cmbbank.Items.Clear()
        Dim ss As SqlCommand
        Dim daa As SqlDataAdapter
        Dim dt As New DataTable

        ' The connection is assigned after the adapter is built, which works because Fill uses the
        ' command's connection when it runs.
        ss = New SqlCommand("sp_getbank")
        ss.CommandType = CommandType.StoredProcedure
        daa = New SqlDataAdapter(ss)
        ss.Connection = OpenConnection()

        Try

            daa.Fill(dt)
            Dim i As Int16

            ' Each row's first column becomes one bank name, in the order the procedure returns
            ' them.
            For i = 0 To dt.Rows.Count - 1 Step 1
                cmbbank.Items.Add(dt.Rows(i)(0).ToString)
            Next
            ' The blank entry goes in at index 0 after the loop, so the combo can show empty text,
            ' which the OK check treats as no bank chosen.
            cmbbank.Items.Insert(0, "")
        Catch ex As Exception
            MsgBox("Error loading Bank")
        End Try
        ' This sits after the Try, and the exception is caught, so the connection is closed
        ' whether or not the load succeeded.
        CloseConnection(ss.Connection)
    End Sub


    Private Sub tvalid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvalid.GotFocus
        ' Same placeholder handling as the instrument date box.
        If tvalid.Text = "ddMMyyyy" Then
            tvalid.Text = ""
        End If
    End Sub

    Private Sub tvalid_LostFocus(sender As Object, e As System.EventArgs) Handles tvalid.LostFocus
        If tvalid.Text = "" Then
            tvalid.Text = "ddMMyyyy"
        End If
    End Sub

    Private Sub tvalid_TextChanged(sender As Object, e As System.EventArgs) Handles tvalid.TextChanged

    End Sub
End Class
