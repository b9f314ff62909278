' A data-entry form that saves one phase plan row into the PhasePlan table. The centre-code combo
' is filled on load from a comma-separated list held on the main form. The Phase Plan Code box
' shows the placeholder "Mandat" whenever it is empty, and the save treats that placeholder as a
' missing code. Saving goes through a centre check, then a parameterised insert, then clears the
' inputs for the next entry.
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class PhasePlanEntryForm
    Dim conn As String = CN1
    Dim conn1 As String = CN2
    ''' <summary>
    ''' Shared connection field; the save replaces it with a new SqlConnection each time it runs.
    ''' </summary>
    Dim sqlConn As New SqlConnection
    Private Sub txtPPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPPC.Click
        ' Clicking clears the placeholder so the user types over an empty box rather than after
        ' "Mandat".
        If txtPPC.Text = "Mandat" Then
            txtPPC.Text = ""
        End If
    End Sub


    Private Sub txtPPC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPC.GotFocus
        If txtPPC.Text = "Mandat" Then
            txtPPC.Text = ""
        End If
    End Sub

    
    Private Sub txtPPC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPC.LostFocus
        ' Puts the placeholder back when the box is left empty, which keeps the save's "Mandat"
        ' test meaning "no code entered".
        If txtPPC.Text = "" Then
            txtPPC.Text = "Mandat"
        End If
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim CCC As Integer
        ' The insert runs only when CentreChecking returns 1; any other result ends the click with
        ' no message from this method.
        CCC = CentreChecking(cmbCC.Text)
        If CCC = 1 Then
            ' A save needs both a centre code and a real Phase Plan Code, not the placeholder.
            If cmbCC.Text <> "" And txtPPC.Text <> "Mandat" Then
                Dim cmd As SqlCommand
                Dim sql As String
                CentreChecking(cmbCC.Text)
                sqlConn = New SqlConnection
                sqlConn.ConnectionString = conn
                cmd = New SqlCommand
                sql = "Insert into PhasePlan(ProgCode,Phase,PhasePlanCode,ProgName,PhyHr," & _
                        "CheHr,MatHr,EngHr,BioHr,ScoHr,TargetCompletionDate,ConceptCodeP,ConceptCodeC,ConceptCodeM," & _
                        "ConceptCodeE,ConceptCodeB,ConceptCodeS,CentCode) Values(@ProgCode,@Phase,@PhasePlanCode,@ProgName," & _
                        "@PhyHr,@CheHr,@MatHr,@EngHr,@BioHr,@ScoHr,@TargetCompletionDate,@ConceptCodeP,@ConceptCodeC,@ConceptCodeM," & _
                        "@ConceptCodeE,@ConceptCodeB,@ConceptCodeS,@CentCode)"
                ' Every value is sent as a parameter taken from the box text, so typed text is
                ' never spliced into the SQL string.
                cmd = New SqlCommand(sql, sqlConn)
                cmd.Parameters.AddWithValue("@ProgCode", txtPC.Text)
                cmd.Parameters.AddWithValue("@Phase", txtPh.Text)
                cmd.Parameters.AddWithValue("@PhasePlanCode", txtPPC.Text)
                cmd.Parameters.AddWithValue("@ProgName", txtPN.Text)
                cmd.Parameters.AddWithValue("@PhyHr", txtPHr.Text)
                cmd.Parameters.AddWithValue("@CheHr", txtCHr.Text)
                cmd.Parameters.AddWithValue("@MatHr", txtMHr.Text)
                cmd.Parameters.AddWithValue("@EngHr", txtEHr.Text)
                cmd.Parameters.AddWithValue("@BioHr", txtBHr.Text)
                cmd.Parameters.AddWithValue("@ScoHr", txtSHr.Text)
                ' The picker's date is passed as text in year-month-day order, not as a Date
                ' value.
                cmd.Parameters.AddWithValue("@TargetCompletionDate", Format(Date1.Value, "yyyy-MM-dd"))
                cmd.Parameters.AddWithValue("@ConceptCodeP", txtPCC.Text)
                cmd.Parameters.AddWithValue("@ConceptCodeC", txtCCC.Text)
                cmd.Parameters.AddWithValue("@ConceptCodeM", txtMCC.Text)
                cmd.Parameters.AddWithValue("@ConceptCodeE", txtECC.Text)
                cmd.Parameters.AddWithValue("@ConceptCodeB", txtBCC.Text)
                cmd.Parameters.AddWithValue("@ConceptCodeS", txtSCC.Text)
                cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                Try
                    sqlConn.Open()
                    cmd.ExecuteNonQuery()
                    MsgBox("Successfully Submitted.")
                Catch ex As SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                Finally
                    sqlConn.Close()
                End Try
                ' After a successful insert, every box is cleared and the placeholder restored.
                ' The centre combo keeps its value and gets focus for the next entry.
                txtPC.Text = ""
                txtPh.Text = ""
                txtPPC.Text = "Mandat"
                txtPN.Text = ""
                txtPHr.Text = ""
                txtCHr.Text = ""
                txtMHr.Text = ""
                txtEHr.Text = ""
                txtBHr.Text = ""
                txtSHr.Text = ""
                txtPCC.Text = ""
                txtCCC.Text = ""
                txtMCC.Text = ""
                txtECC.Text = ""
                txtBCC.Text = ""
                txtSCC.Text = ""
                cmbCC.Focus()
            Else
                ' The placeholder test comes first, so a missing plan code is reported even when
                ' the centre is also empty.
                If txtPPC.Text = "Mandat" Then
                    MsgBox("Phase Plan Code is Mandatory.")
                    txtPPC.Focus()
                Else
                    MsgBox("Select your Centre Code.")
                    cmbCC.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub PhasePlanEntryForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        Dim CC As String
        Dim Names() As String
        ' The main form's text holds centre codes separated by commas; "A1,B2" splits into two
        ' items, "A1" and "B2". If that text is empty, nothing is added.
        If My.Forms.Mainfrm.txtCC.Text <> "" Then
            CC = My.Forms.Mainfrm.txtCC.Text
            Names = CC.Split(","c)
            For i As Integer = 0 To UBound(Names)
                cmbCC.Items.Add(Names(i))
            Next
        End If
    End Sub

    Private Sub PhasePlanEntryForm_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Background painting is handed to formback on every repaint.
        formback(Me, e)
    End Sub
End Class
