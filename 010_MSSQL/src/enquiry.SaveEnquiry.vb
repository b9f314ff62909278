Partial Class enquiry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the enquiry of the enquirer in the left panel (its mobile number or e-mail id) at this
    ''' centre: the details typed there, and the outcome (status and the reference number of the
    ''' record found) when one is given. A new enquiry is written when the centre has none yet.
    ''' </summary>
    Private Sub saveenq(ByVal status As Object, ByVal refno As Object)
        Dim mobile As String = Trim(Tmobile.Text), mail As String = Trim(Temail.Text)
        Dim details() As Object = {Trim(Tname.Text), Trim(tal1.Text), Trim(tal2.Text), Trim(tcity.Text), Trim(tpin.Text), Trim(tocn.Text), _
                                   Trim(timport.Text), If(ckover1.Checked, 1, 0), Form1.regby.Text}
        Using cn As New OleDb.OleDbConnection(CN2)
            cn.Open()
            Dim up As New OleDb.OleDbCommand("update enquiry set name=?, address1=?, address2=?, city=?, pin=?, othercontact=?, importer=?, overseas=?, regby=?, " & _
                "status=coalesce(?, status), refno=coalesce(?, refno) where centre=? and ((mobile=? and mobile<>'') or (emailid=? and emailid<>''))", cn)
            For Each v In details
                up.Parameters.AddWithValue("?", v)
            Next
            up.Parameters.AddWithValue("?", If(status, DBNull.Value))
            up.Parameters.AddWithValue("?", If(refno, DBNull.Value))
            up.Parameters.AddWithValue("?", DEFAULTRCCODE)
            up.Parameters.AddWithValue("?", mobile)
            up.Parameters.AddWithValue("?", mail)
            If up.ExecuteNonQuery() = 0 Then
                Dim ins As New OleDb.OleDbCommand("insert into enquiry (name, address1, address2, city, pin, othercontact, importer, overseas, regby, " & _
                    "status, refno, centre, mobile, emailid, enqdate) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", cn)
                For Each p As OleDb.OleDbParameter In up.Parameters
                    ins.Parameters.AddWithValue("?", p.Value)
                Next
                ins.Parameters.AddWithValue("?", Now)
                ins.ExecuteNonQuery()
            End If
        End Using
    End Sub

    ' Found: the enquirer is the enrolled student (teconfirm) or the registered candidate (Button10)
    ' shown; the enquiry takes that status and the record's number.
    Private Sub teconfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teconfirm.Click, Button10.Click
        If sender Is teconfirm Then saveenq("Enrolled", teno.Text) Else saveenq("Registered", trno.Text)
        showgp6()
    End Sub

    ' Not Found: the record shown is not the enquirer's. Once no other record is left on screen, the
    ' enquiry is saved as an open one (no status) and the centre's enquiries are listed.
    Private Sub tecancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tecancel.Click, Button12.Click
        If sender Is tecancel Then GroupBox9.Visible = False Else GroupBox8.Visible = False
        If GroupBox8.Visible Or GroupBox9.Visible Then Exit Sub
        saveenq(Nothing, Nothing)
        showgp6()
    End Sub

    ' Update: the enquirer's details typed in the left panel are saved to the enquiry.
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        If Trim(Tmobile.Text) = "" And Trim(Temail.Text) = "" Then
            MsgBox("Enter the mobile number or e-mail id.")
            Exit Sub
        End If
        saveenq(Nothing, Nothing)
        showgp6()
        MsgBox("Updated successfully.")
    End Sub
End Class
