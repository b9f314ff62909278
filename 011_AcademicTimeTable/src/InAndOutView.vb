''' <summary>
''' Queries time-in and time-out rows for one centre code over a date range and shows them in a
''' read-only grid. On load the centre list is filled from arr after CentreCodes runs. The two
''' calendars write formatted dates into the start and end text boxes. Changing the centre or either
''' date clears dsMaster, which the submit handler refills through mastersql.
''' </summary>
Public Class InAndOutView

    Private Sub cmbSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSubmit.Click
        DataGrid1.DataSource = Nothing
        Dim dts, dte As String
        dts = txtSD.Text
        dte = txtTD.Text

        Dim k As Integer
        ' Nothing happens unless CentreChecking returns 1.
        k = CentreChecking(cmbCC.Text)
        If k = 1 Then
            If cmbCC.Text <> "" And txtSD.Text <> "" And txtTD.Text <> "" Then
                Dim str11 As String
                ' Single quotes in each value are doubled so they stay inside the SQL literals,
                ' and both date bounds are inclusive.
                str11 = "Select Empcode,Venue,Dates,TimeIn,TimeOut,Centcode,Type from InAndOut where CentCode='" & Replace(cmbCC.Text, "'", "''") & "' and (Dates>='" & Replace(dts, "'", "''") & "' And Dates<='" & Replace(dte, "'", "''") & "')"
                mastersql(str11, "InAndOut")
                If dsMaster.Tables(0).Rows.Count = 0 Then
                    MsgBox("Data is not available for your Request Date Parameters or Check your date/CentreCode parameters")
                    Exit Sub
                End If
                DataGrid1.DataSource = dsMaster.Tables(0).DefaultView
                ' By the select order, column 0 is Empcode and column 5 is Centcode.
                DataGrid1.Columns(0).Width = 80
                DataGrid1.Columns(5).Width = 50

                DataGrid1.Visible = True
                DataGrid1.ReadOnly = True
                DataGrid1.AllowUserToAddRows = False
                DataGrid1.AllowUserToDeleteRows = False
            Else
                MsgBox("Start Date/End Date/Center Code(s) should not be empty")
            End If
        End If
    End Sub

    Private Sub cmbCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCC.Click
        dsMaster.Clear()
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        dsMaster.Clear()
        ' Dates are stored as text, such as 05-Mar-2021, and compared that way in the query.
        txtSD.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub Calendar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        dsMaster.Clear()
        txtTD.Text = Format(Calendar2.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub InAndOutView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        CentreCodes()
        Dim i As Integer
        ' UBound is the last index, so every element of arr is added.
        For i = 0 To UBound(arr)
            cmbCC.Items.Add((arr(i)))
        Next
    End Sub
    Private Sub InAndOutView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
