' A Windows form that runs three date-filtered exports, each followed by a button that opens the
' resulting spreadsheet. Each export handler validates the two shared date boxes, then calls
' global1.prepareexport with the converted dates and a stored procedure name, then
' global1.prepareexcel with a sheet name, a view name, an output path and an archive name. The
' pairs are B_proceed with Button3 (sp_gettrans), Button1 with Button4 (sp_getupgdue) and Button2
' with Button5 (sp_gettranspay). Each open button stays disabled until its own export finishes
' both steps, so the export must run first in the session.
Imports System.Globalization
Imports System.Data.SqlClient

Public Class expupgd
    Private Sub B_proceed_Click(sender As Object, e As EventArgs) Handles B_proceed.Click
        ' Disabled first so the open button cannot be used while this export is running or after
        ' it fails.
        Button3.Enabled = False
        Dim fromdate As String
        Dim todate As String
        fromdate = ""
        todate = ""
        ' The outer test only checks for non-empty text, so both boxes must hold something before
        ' either date is parsed. If either box is empty, both dates stay as empty strings and the
        ' export still runs with them.
        If t_date1.Text <> "" And t_date2.Text <> "" Then
            ' Whitespace-only text passes the outer test but not this one, so that date stays
            ' empty while the other may still be set.
            If Trim(t_date1.Text) <> "" Then
                Try
                    ' The text must be exactly eight digits in day, month, year order. It is
                    ' rewritten as year-month-day with dashes. The placeholder text "ddMMyyyy"
                    ' left by LostFocus fails this parse and shows the conversion error.
                    Dim x1 As Date = Date.ParseExact(Trim(t_date1.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                    fromdate = x1.ToString("yyyy-MM-dd")
                Catch ex As Exception
                    MsgBox("From Date Conversion Error.")
                    Exit Sub
                End Try
            End If
            If Trim(t_date2.Text) <> "" Then
                Try
                    Dim x1 As Date = Date.ParseExact(Trim(t_date2.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                    todate = x1.ToString("yyyy-MM-dd")
                Catch ex As Exception
                    MsgBox("To Date Conversion Error.")
                    Exit Sub
                End Try
            End If
        End If
        ' Step one. A failure here stops the handler before the file step, so the open button
        ' stays disabled.
        Try
            global1.prepareexport(fromdate, todate, "sp_gettrans")
        Catch ex As Exception
            MsgBox("Fill Table Error")
            Exit Sub
        End Try
        Try
            ' Step two. It is reached only after step one succeeded, and any failure leaves the
            ' open button disabled.
            global1.prepareexcel("Sovereign", "transfersdatav", "F:\sovereignFTP\transferdata.xls", "[sp_exportconfirmationdata]", "transferdata.rar")
            Button3.Enabled = True
        Catch ex As Exception
            MsgBox("File create Error")
            Exit Sub
        End Try
        ' Reached only when the file was created, so Open is enabled once both steps
        ' succeeded.
        Button3.Enabled = True
    End Sub

    Private Sub expupgd_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Clears the placeholder on entry so the user types into an empty box. Text the user entered
    ''' is left unchanged.
    ''' </summary>
    Private Sub t_date1_GotFocus(sender As Object, e As EventArgs) Handles t_date1.GotFocus
        If t_date1.Text = "ddMMyyyy" Then
            t_date1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Puts the placeholder back when the box is left empty. Because of this, an untouched box is
    ''' non-empty and reaches the parse step instead of being skipped.
    ''' </summary>
    Private Sub t_date1_LostFocus(sender As Object, e As EventArgs) Handles t_date1.LostFocus
        If t_date1.Text = "" Then

            t_date1.Text = "ddMMyyyy"
        End If
    End Sub

    Private Sub t_date1_TextChanged(sender As Object, e As EventArgs) Handles t_date1.TextChanged
    End Sub

    Private Sub t_date2_GotFocus(sender As Object, e As EventArgs) Handles t_date2.GotFocus
        If t_date2.Text = "ddMMyyyy" Then
            t_date2.Text = ""
        End If
    End Sub

    Private Sub t_date2_LostFocus(sender As Object, e As EventArgs) Handles t_date2.LostFocus
        If t_date2.Text = "" Then

            t_date2.Text = "ddMMyyyy"
        End If
    End Sub

    Private Sub t_date2_TextChanged(sender As Object, e As EventArgs) Handles t_date2.TextChanged

    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim tempdir As String
        ' GetTempPath ends with a directory separator, which lets the folder name be appended
        ' directly.
        tempdir = System.IO.Path.GetTempPath
        Dim tpath As String
        ' Removes a "file:\" prefix if one is present, and otherwise leaves the path unchanged.
        tpath = Replace(tempdir, "file:\", "")
        ' This path is built under the user's temp folder. It is not the path passed to
        ' prepareexcel in the export handler.
        tpath = tpath & "SovereignFTP\transferdata.xls"
        Try
            ' Any failure, such as a missing file, shows the full exception text instead of
            ' stopping the form.
            Process.Start(tpath)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Same flow as B_proceed_Click, but with sp_getupgdue, the pfeedues1datav view and the
        ' UpgdDue output names.
        Button4.Enabled = False
        Dim fromdate As String
        Dim todate As String
        fromdate = ""
        todate = ""
        If t_date1.Text <> "" And t_date2.Text <> "" Then
            If Trim(t_date1.Text) <> "" Then
                Try
                    Dim x1 As Date = Date.ParseExact(Trim(t_date1.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                    fromdate = x1.ToString("yyyy-MM-dd")
                Catch ex As Exception
                    MsgBox("From Date Conversion Error.")
                    Exit Sub
                End Try
            End If
            If Trim(t_date2.Text) <> "" Then
                Try
                    Dim x1 As Date = Date.ParseExact(Trim(t_date2.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                    todate = x1.ToString("yyyy-MM-dd")
                Catch ex As Exception
                    MsgBox("To Date Conversion Error.")
                    Exit Sub
                End Try
            End If
        End If
        Try
            global1.prepareexport(fromdate, todate, "sp_getupgdue")
        Catch ex As Exception
            MsgBox("Fill Table Error")
            Exit Sub
        End Try
        Try
            global1.prepareexcel("Sovereign", "pfeedues1datav", "F:\sovereignFTP\UpgdDue.xls", "[sp_exportconfirmationdata]", "UpgdDue.rar")
            Button4.Enabled = True
        Catch ex As Exception
            MsgBox("File create Error")
            Exit Sub
        End Try
        ' Reached only when the file was created.
        Button4.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds UpgdDue.xls under the temp folder, the same way Button3_Click builds its path.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim tempdir As String
        tempdir = System.IO.Path.GetTempPath
        Dim tpath As String
        tpath = Replace(tempdir, "file:\", "")
        tpath = tpath & "SovereignFTP\UpgdDue.xls"
        Try
            Process.Start(tpath)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Same flow as B_proceed_Click, but with sp_gettranspay, the tpaymentsv view and the tpay
        ' output names.
        Button5.Enabled = False
        Dim fromdate As String
        Dim todate As String
        fromdate = ""
        todate = ""
        If t_date1.Text <> "" And t_date2.Text <> "" Then
            If Trim(t_date1.Text) <> "" Then
                Try
                    Dim x1 As Date = Date.ParseExact(Trim(t_date1.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                    fromdate = x1.ToString("yyyy-MM-dd")
                Catch ex As Exception
                    MsgBox("From Date Conversion Error.")
                    Exit Sub
                End Try
            End If
            If Trim(t_date2.Text) <> "" Then
                Try
                    Dim x1 As Date = Date.ParseExact(Trim(t_date2.Text), "ddMMyyyy", System.Globalization.CultureInfo.InvariantCulture)
                    todate = x1.ToString("yyyy-MM-dd")
                Catch ex As Exception
                    MsgBox("To Date Conversion Error.")
                    Exit Sub
                End Try
            End If
        End If
        Try
            global1.prepareexport(fromdate, todate, "sp_gettranspay")
        Catch ex As Exception
            MsgBox("Fill Table Error")
            Exit Sub
        End Try
        Try
            global1.prepareexcel("Sovereign", "tpaymentsv", "F:\sovereignFTP\tpay.xls", "[sp_exportconfirmationdata]", "tpay.rar")
            Button5.Enabled = True
        Catch ex As Exception
            MsgBox("File create Error")
            Exit Sub
        End Try
        ' Reached only when the file was created.
        Button5.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds tpay.xls under the temp folder, the same way Button3_Click builds its path.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim tempdir As String
        tempdir = System.IO.Path.GetTempPath
        Dim tpath As String
        tpath = Replace(tempdir, "file:\", "")
        tpath = tpath & "SovereignFTP\tpay.xls"
        Try
            Process.Start(tpath)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
