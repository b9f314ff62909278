' Settles each payment row of the dgdetails1 grid as the user finishes editing a cell, using
' column 1 as the amount due, 3 and 4 as the row's date and description, and 5 to 9 as the
' settlement (amount, mode, date, reference, source). Choosing NEFT matches the due amount against
' transfers looked up for eno, falling back to an account number the user types in. Choosing
' Wallet draws the amount from a wallet balance that is kept in walletamount, walletcode and dfrom
' between rows, so several rows can share one wallet. Any other mode unlocks the settlement cells
' for manual entry, and editing the date column turns it into yyyy-MM-dd form.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Bitmap
Imports System.Net.Mail
Imports System.Globalization


Partial Public Class enrollment3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source text from the last wallet lookup, reused in column 9 when later rows draw on the same
    ''' wallet balance.
    ''' </summary>
    Dim dfrom


    ''' <summary>
    ''' Branches on the edited column: 5 refreshes the collected total, 6 settles the row by payment
    ''' mode, and 7 normalises the date; edits to other columns do nothing here.
    ''' </summary>
    Private Sub dgdetails1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgdetails1.CellEndEdit
        ' CellEndEdit fires while the edited cell is still current, so these locate the cell that
        ' was just changed.
        Dim col = dgdetails1.CurrentCell.ColumnIndex
        Dim row = dgdetails1.CurrentCell.RowIndex

        Select Case col
            Case 5
                ' Only the label is refreshed here; the row's cells are not touched.
                Label5.Text = "Amount Collected sofar " & findcollected()

            Case 6
                If dgdetails1.Item(6, row).Value = "NEFT" Then
                    ' An empty result from NEFT_findregno means no lookup key, and the row falls
                    ' back to PDC in the final Else branch.
                    Dim ins = NEFT_findregno(eno)
                    If ins <> "" Then
                        Dim adate As DataTable
                        ' A description containing BOOKS, in any case, looks up book payments;
                        ' every other description looks up fee payments.
                        If InStr(UCase(Trim(dgdetails1.Item(4, row).Value.ToString)), "BOOKS") > 0 Then
                            adate = NEFT_findpayment(ins, "Books")
                        Else
                            adate = NEFT_findpayment(ins, "fee")
                        End If


                        ' nb tells the code below which table layout adate holds: empty means the
                        ' NEFT_findpayment layout, non-empty means the account-number lookup
                        ' layout.
                        nb = ""
                        If adate.Rows.Count > 0 Then
                            Dim s = ""
                            ' s ends up holding, as text, the index of the last row whose amount
                            ' fits the due amount; it stays empty when no row fits.
                            For i As Integer = 0 To adate.Rows.Count - 1


                                ' A row flagged as an invalid account or an error makes the user
                                ' supply an account number, and adate is replaced by that lookup's
                                ' result.
                                If adate.Rows(i)(0).ToString = "Invalid Account number" Or InStr(adate.Rows(i)(0).ToString, "Error") > 0 Then
                                    nb = InputBox("We are not able to find a valid account number, Do you have a valid account number please enter ", "Enter Account Number")
                                    If Trim(nb) <> "" Then
                                        ' From here on adate has the account-number layout: amount
                                        ' in column 1, date in column 2, reference in column 3.
                                        adate = NEFT_findmahindra(Trim(nb))
                                        s = ""
                                        If adate.Rows.Count > 0 Then
                                            For j As Short = 0 To (adate.Rows.Count - 1)
                                                ' Any error or blank row in the account-number
                                                ' result stops the whole edit, leaving the row's
                                                ' mode as NEFT with nothing filled in.
                                                If adate.Rows(j)(0).ToString = "Error" Or adate.Rows(j)(0).ToString = "" Then
                                                    MsgBox("Invalid Account Number.")
                                                    Exit Sub
                                                Else
                                                    If Trim(nb) <> "" Then
                                                        ' The same tens-based amount window as in the outer
                                                        ' loop, applied to column 1 of the account-number
                                                        ' result.
                                                        If ((Int((adate.Rows(j)(1) / 10)) - Int((dgdetails1.Item(1, row).Value / 10))) <= 5 _
                                           And (Int((adate.Rows(j)(1) / 10)) - Int((dgdetails1.Item(1, row).Value / 10))) >= 0) Then
                                                            s = j.ToString
                                                        End If
                                                    Else
                                                        If ((Int((adate.Rows(j)(2) / 10)) - Int((dgdetails1.Item(1, row).Value / 10))) <= 5 _
                                           And (Int((adate.Rows(j)(2) / 10)) - Int((dgdetails1.Item(1, row).Value / 10))) >= 0) Then
                                                            s = j.ToString
                                                        End If
                                                    End If

                                                    ' Fills and locks the row as soon as a match is
                                                    ' found; the block after the outer loop fills it
                                                    ' again from the final value of s.
                                                    If s <> "" Then
                                                        If Trim(nb) <> "" Then
                                                            dgdetails1.Item(5, row).Value = adate.Rows(s)(1).ToString
                                                        Else
                                                            dgdetails1.Item(5, row).Value = adate.Rows(s)(2).ToString
                                                        End If

                                                        dgdetails1.Item(6, row).Value = "NEFT"
                                                        If Trim(nb) <> "" Then
                                                            dgdetails1.Item(7, row).Value = Convert.ToDateTime(adate.Rows(s)(2)).ToString("yyyy-MM-dd")
                                                            dgdetails1.Item(8, row).Value = adate.Rows(s)(3).ToString
                                                        Else
                                                            dgdetails1.Item(7, row).Value = Convert.ToDateTime(adate.Rows(s)(3)).ToString("yyyy-MM-dd")
                                                            dgdetails1.Item(8, row).Value = adate.Rows(s)(1).ToString
                                                        End If

                                                        dgdetails1.Item(9, row).Value = "Axis Bank"
                                                        dgdetails1.Item(5, row).ReadOnly = True
                                                        dgdetails1.Item(7, row).ReadOnly = True
                                                        dgdetails1.Item(8, row).ReadOnly = True
                                                        dgdetails1.Item(9, row).ReadOnly = True
                                                    End If
                                                End If
                                            Next
                                        End If
                                        ' The outer loop is not resumed, because adate now refers
                                        ' to the replacement table and its rows have just been
                                        ' scanned.
                                        Exit For
                                    Else
                                        MsgBox("Invalid Account Number.")
                                        Exit Sub
                                    End If
                                End If
                                ' Match rule: both amounts are cut down to whole tens, and the
                                ' found value may be 0 to 5 tens above the due value. For a due
                                ' amount of 1000 (100 tens), 1045 gives 104 and matches, 1060
                                ' gives 106 and fails, and 995 gives 99 and fails.
                                If Trim(nb) <> "" Then
                                    If ((Int((adate.Rows(i)(1) / 10)) - Int((dgdetails1.Item(1, row).Value / 10))) <= 5 _
                                        And (Int((adate.Rows(i)(1) / 10)) - Int((dgdetails1.Item(1, row).Value / 10))) >= 0) Then

                                        s = i.ToString
                                    End If
                                Else
                                    If ((Int((adate.Rows(i)(2) / 10)) - Int((dgdetails1.Item(1, row).Value / 10))) <= 5 _
                                        And (Int((adate.Rows(i)(2) / 10)) - Int((dgdetails1.Item(1, row).Value / 10))) >= 0) Then

                                        s = i.ToString
                                    End If
                                End If

                            Next

                            ' With no fitting transfer, the mode goes back to PDC and the
                            ' settlement cells are unlocked for manual entry.
                            If s = "" Then

                                MsgBox("No matching fee found.")
                                dgdetails1.Item(6, row).Value = "PDC"
                                dgdetails1.Item(5, row).ReadOnly = False
                                dgdetails1.Item(7, row).ReadOnly = False
                                dgdetails1.Item(8, row).ReadOnly = False
                                dgdetails1.Item(9, row).ReadOnly = False
                            Else
                                ' Column layout depends on which lookup filled adate: the
                                ' account-number result holds amount, date and reference in
                                ' columns 1, 2 and 3, while the NEFT_findpayment result holds them
                                ' in columns 2, 3 and 1.
                                If Trim(nb) <> "" Then
                                    dgdetails1.Item(5, row).Value = adate.Rows(s)(1).ToString
                                Else
                                    dgdetails1.Item(5, row).Value = adate.Rows(s)(2).ToString
                                End If

                                dgdetails1.Item(6, row).Value = "NEFT"
                                If Trim(nb) <> "" Then
                                    dgdetails1.Item(7, row).Value = Convert.ToDateTime(adate.Rows(s)(2)).ToString("yyyy-MM-dd")
                                    dgdetails1.Item(8, row).Value = adate.Rows(s)(3).ToString
                                Else
                                    dgdetails1.Item(7, row).Value = Convert.ToDateTime(adate.Rows(s)(3)).ToString("yyyy-MM-dd")
                                    dgdetails1.Item(8, row).Value = adate.Rows(s)(1).ToString
                                End If

                                dgdetails1.Item(9, row).Value = "Axis Bank"
                                ' Locking the filled cells keeps the matched transfer details from
                                ' being edited by hand.
                                dgdetails1.Item(5, row).ReadOnly = True
                                dgdetails1.Item(7, row).ReadOnly = True
                                dgdetails1.Item(8, row).ReadOnly = True
                                dgdetails1.Item(9, row).ReadOnly = True

                            End If
                        End If
                    Else
                        ' Reached when NEFT_findregno returned nothing to look up.
                        MsgBox("No valid NEFT transfer found")
                        dgdetails1.Item(6, row).Value = "PDC"
                        dgdetails1.Item(5, row).ReadOnly = False
                        dgdetails1.Item(7, row).ReadOnly = False
                        dgdetails1.Item(8, row).ReadOnly = False
                        dgdetails1.Item(9, row).ReadOnly = False
                    End If
                Else
                    ' Wallet settlement takes the whole due amount from column 1 in a single draw;
                    ' part payments are not made.
                    If dgdetails1.Item(6, row).Value = "Wallet" Then
                        Dim wc = InputBox("Please enter the wallet id", "Wallet code")
                        ' The prompt is acted on only for a non-blank code that differs from the
                        ' last accepted walletcode, or while a wallet balance remains.
                        If (Trim(wc) <> "") And (walletcode <> Trim(wc) Or walletamount <> 0) Then

                            ' A zero balance means no wallet is open yet, so the code is looked up
                            ' fresh for this row's amount and date.
                            If walletamount = 0 Then
                                Dim wdr As DataTable = getwallet(wc, dgdetails1.Item(1, row).Value, Convert.ToDateTime(dgdetails1.Item(3, row).Value).ToString("yyyy-MM-dd"))
                                If wdr.Rows.Count > 0 Then
                                    If wdr.Rows(0)(0).ToString <> "" Then
                                        ' Val turns non-numeric text into 0, so such a balance
                                        ' never covers a positive due amount.
                                        walletamount = Val(wdr.Rows(0)(0).ToString)
                                        dfrom = wdr.Rows(0)(1).ToString
                                        ' For example, a balance of 5000 and a due amount of 3000
                                        ' leave 2000 in walletamount for later rows.
                                        If (walletamount - dgdetails1.Item(1, row).Value) >= 0 Then
                                            walletamount = walletamount - dgdetails1.Item(1, row).Value
                                            ' walletcode is recorded only after a successful draw,
                                            ' so later rows that give the same code skip the
                                            ' lookup.
                                            walletcode = wc
                                            dgdetails1.Item(5, row).Value = dgdetails1.Item(1, row).Value.ToString
                                            dgdetails1.Item(7, row).Value = dgdetails1.Item(3, row).Value
                                            dgdetails1.Item(8, row).Value = walletcode
                                            dgdetails1.Item(9, row).Value = dfrom
                                            dgdetails1.Item(5, row).ReadOnly = True
                                            dgdetails1.Item(7, row).ReadOnly = True
                                            dgdetails1.Item(8, row).ReadOnly = True
                                            dgdetails1.Item(9, row).ReadOnly = True

                                        Else
                                            MsgBox("Can't use this wallet, wallet value is less.")
                                        End If
                                    Else
                                        MsgBox("Not a valid Wallet code , amount or validity.")
                                        dgdetails1.Item(6, row).Value = "PDC"
                                        dgdetails1.Item(5, row).ReadOnly = False
                                        dgdetails1.Item(7, row).ReadOnly = False
                                        dgdetails1.Item(8, row).ReadOnly = False
                                        dgdetails1.Item(9, row).ReadOnly = False
                                    End If
                                Else
                                    MsgBox("Not a valid Wallet code , amount or validity.")
                                    dgdetails1.Item(6, row).Value = "PDC"
                                    dgdetails1.Item(5, row).ReadOnly = False
                                    dgdetails1.Item(7, row).ReadOnly = False
                                    dgdetails1.Item(8, row).ReadOnly = False
                                    dgdetails1.Item(9, row).ReadOnly = False
                                End If
                            Else
                                ' A different code entered while a balance remains does nothing;
                                ' the row keeps its Wallet mode and its cells stay as they were.
                                If walletcode = Trim(wc) Then
                                    ' Continuing the example, a remaining 2000 covers a second row
                                    ' of 1500 and leaves 500, and a third row of 1000 is then
                                    ' refused.
                                    If (walletamount - dgdetails1.Item(1, row).Value) >= 0 Then
                                        walletamount = walletamount - dgdetails1.Item(1, row).Value
                                        dgdetails1.Item(5, row).Value = dgdetails1.Item(1, row).Value.ToString
                                        dgdetails1.Item(7, row).Value = dgdetails1.Item(3, row).Value
                                        dgdetails1.Item(8, row).Value = walletcode
                                        dgdetails1.Item(9, row).Value = dfrom
                                        dgdetails1.Item(5, row).ReadOnly = True
                                        dgdetails1.Item(7, row).ReadOnly = True
                                        dgdetails1.Item(8, row).ReadOnly = True
                                        dgdetails1.Item(9, row).ReadOnly = True
                                    Else
                                        MsgBox("Can't use this wallet, wallet value is less.")
                                    End If
                                Else
                                End If
                            End If
                        Else
                        End If
                    Else
                        ' Any other payment mode leaves the settlement cells open for manual
                        ' entry.
                        dgdetails1.Item(5, row).ReadOnly = False
                        dgdetails1.Item(7, row).ReadOnly = False
                        dgdetails1.Item(8, row).ReadOnly = False
                        dgdetails1.Item(9, row).ReadOnly = False
                    End If
                End If

            Case 7

                ' An empty date cell is left as it is.
                If dgdetails1.Item(7, row).Value <> "" Then
                    ' Text that already reads as a date is rewritten in yyyy-MM-dd form.
                    If IsDate(dgdetails1.Item(7, row).Value) Then
                        dgdetails1.Item(7, row).Value = Convert.ToDateTime(dgdetails1.Item(7, row).Value).ToString("yyyy-MM-dd")
                    Else
                        Dim dateValue As DateTime
                        Try
                            ' Otherwise the text must be eight digits in day, month, year order;
                            ' input that does not parse only shows a message and stays in the cell
                            ' unchanged.
                            dateValue = DateTime.ParseExact(dgdetails1.Item(7, row).Value, "ddMMyyyy", CultureInfo.InvariantCulture)
                            dgdetails1.Item(7, row).Value = Convert.ToDateTime(dateValue).ToString("yyyy-MM-dd")
                        Catch ex As Exception
                            MsgBox("Date format Error.")
                        End Try
                    End If
                End If
        End Select
    End Sub
End Class
