' Transfers an employee record from one centre code to another, limited to the centres listed,
' comma-separated, in the main form's controlling-centre box. On load the from-centre combo is
' filled from that list. On Proceed, nothing else runs unless CentreChecking returns 1. The
' handler then validates the inputs, confirms both codes appear in the list, and runs two lookups
' on staffdetails. Only if both lookups find rows is CCentre updated. The click handler alone uses
' the shared connection, adapters and TF/TT flags.
#Region " Imports "

Imports System.DateTime
Imports Excel = Microsoft.Office.Interop.Excel '' add .net (Microsoft Excel 11.0 Object Library) reference in COM tab 
Imports System.Data.OleDb
Imports System.Data.SqlClient

#End Region

Public Class StaffCentreTransfer
#Region " Variables "
    Dim Str As String
    Dim Str1 As String
    Dim CC As String
    Dim tmp1 As String
    Dim x As Integer
    Dim arr1 As System.Array
    Dim ds As DataSet
    Dim da As SqlDataAdapter
    Dim ds1 As DataSet
    Dim da1 As SqlDataAdapter
    Dim sqlCon As SqlConnection
    Dim cmd As SqlCommand
    Dim TF As Boolean
    Dim TT As Boolean
#End Region
    
    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim I As Integer
        I = CentreChecking(cmbCC.Text)

        If I = 1 Then

            ' All four conditions must hold. Otherwise CheckVal reports each one that failed.
            If cmbCC.Text <> "" And txtEC.Text <> "" And txtTT.Text <> "" And cmbCC.Text <> txtTT.Text Then

                ' The flags are reset on each click. If the main form's list is empty the loop is
                ' skipped and TF stays False, so the from-centre message appears.
                TF = False : TT = False

                If Mainfrm.txtCC.Text <> "" Then
                    tmp1 = Mainfrm.txtCC.Text
                    arr1 = tmp1.Split(",")
                    For x = 0 To UBound(arr1)
                        If x = 0 Then
                            CC = "CCentre LIKE '%' + @CC" & x & " + '%'"
                        Else
                            CC = CC & " OR CCentre LIKE '%' + @CC" & x & " + '%'"
                        End If

                        ' Exact string comparison with no trimming. A list typed as "A, B" yields
                        ' " B", which does not equal "B".
                        If cmbCC.Text = arr1(x) Then
                            TF = True
                        End If
                        If txtTT.Text = arr1(x) Then
                            TT = True
                        End If

                    Next
                End If
                ' TF is tested first, so when both codes are missing from the list only the
                ' from-centre message is shown.
                If TF = False Or TT = False Then
                    If TF = False Then
                        MsgBox("Sorry, the From Centre Code:" & cmbCC.Text & " does not belong to any of your controlling centre(s).")
                        Exit Sub
                    ElseIf TT = False Then
                        MsgBox("You can not transferred to " & txtTT.Text & ", since the Centre Code:" & txtTT.Text & " does not belong to any of your controlling centre(s).")
                        Exit Sub
                    End If
                Else

                    Str = "select * from staffdetails where ecode=@ECode and (" & CC & ")"
                    sqlCon = New SqlConnection
                    sqlCon.ConnectionString = CN2
                    sqlCon.Open()

                    ds = New DataSet
                    da = New SqlDataAdapter(Str, sqlCon)
                    da.SelectCommand.Parameters.AddWithValue("@ECode", txtEC.Text)
                    For P As Integer = 0 To UBound(arr1)
                        da.SelectCommand.Parameters.AddWithValue("@CC" & P, arr1(P))
                    Next
                    da.Fill(ds, "staffdetails")
                    If ds.Tables(0).Rows.Count > 0 Then

                        Str1 = "select * from staffdetails where ecode=@ECode and CCentre=@CCentre"
                        ds1 = New DataSet
                        da1 = New SqlDataAdapter(Str1, sqlCon)
                        da1.SelectCommand.Parameters.AddWithValue("@ECode", txtEC.Text)
                        da1.SelectCommand.Parameters.AddWithValue("@CCentre", cmbCC.Text)
                        da1.Fill(ds1, "staffdetails")
                        If ds1.Tables(0).Rows.Count > 0 Then

                            ' The update matches on ECode alone, so every staffdetails row with
                            ' that code receives the new centre.
                            Str = "Update StaffDetails set CCentre=@CCentre Where ECode=@ECode"
                            cmd = New SqlCommand(Str, sqlCon)
                            cmd.Parameters.AddWithValue("@CCentre", txtTT.Text)
                            cmd.Parameters.AddWithValue("@ECode", txtEC.Text)
                            cmd.ExecuteNonQuery()
                            MsgBox("The Employee Code: " & txtEC.Text & " has successfully been transferred from " & cmbCC.Text & " to " & txtTT.Text & ".")

                        Else
                            MsgBox("Sorry, The Employee Code:" & txtEC.Text & " is not belong to " & cmbCC.Text & ".")
                            sqlCon.Close()
                            Exit Sub
                        End If

                    Else
                        MsgBox("Sorry, The Employee Code:" & txtEC.Text & " is not belong to any of your controlling centre(s).")
                        sqlCon.Close()
                        Exit Sub
                    End If

                End If
                sqlCon.Close()

            Else
                CheckVal()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Each failed check shows its own message box, so one click can show several. When both centre
    ''' codes are empty, the "same" message also appears.
    ''' </summary>
    Private Sub CheckVal()
        If cmbCC.Text = "" Then
            MsgBox("Select a centre code.")
        End If
        If txtEC.Text = "" Then
            MsgBox("Enter an Employee Code to be transferred to another centre.")
        End If
        If txtTT.Text = "" Then
            MsgBox("Enter a Centre Code to which the emploee " & txtEC.Text & " is to be transferred.")
        End If
        If cmbCC.Text = txtTT.Text Then
            MsgBox("From Centre Code and To Centre Code can not be the same.")
        End If
    End Sub

    Private Sub StaffCentreTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' The combo items come from the same comma-separated list the click handler splits, so a
        ' selected item normally passes the TF check.
        If Mainfrm.txtCC.Text <> "" Then
            Dim CC() As String
            CC = Mainfrm.txtCC.Text.Split(",")
            For Z As Integer = 0 To UBound(CC)
                cmbCC.Items.Add(CC(Z))
            Next
        End If
    End Sub
End Class
