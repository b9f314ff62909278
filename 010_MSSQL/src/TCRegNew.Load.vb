' Prepares the registration form on load by copying the registrar name and today's date, splitting
' the centre code and program class into single-character boxes, and looking up any stored value
' for the typed registration number. Each tempsql call is followed by reading dsMaster2, so the
' registration row is used before the program-class query runs.
Imports System.Data.OleDb
Imports mshtml

Partial Public Class TCRegNew
    Inherits System.Windows.Forms.Form

    Private Sub TCRegNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        trby.Text = Form1.regby.Text
        ttoday.Text = Convert.ToDateTime(Today).ToString("dd-MMM-yyyy")
        SIDOLD = ""

        ' The next split takes index 1, so a centre code shorter than two characters makes
        ' Substring throw.
        re1.Text = Form1.RegCentreCode.Text.ToString.Substring(0, 1)
        Me.ForeColor = Color.Gray

        re2.Text = Form1.RegCentreCode.Text.ToString.Substring(1, 1)
        Me.ForeColor = Color.Gray

        ' Joins the nineteen boxes in order, and empty boxes shorten the number.
        regno = r1.Text + r2.Text + r3.Text + r4.Text + r5.Text + r6.Text + r7.Text + r8.Text + r9.Text + r10.Text + r11.Text + r12.Text + r13.Text + r14.Text + r15.Text + r16.Text + r17.Text + r18.Text + r19.Text

        ' Doubling single quotes keeps a quote inside the SQL string literal.
        tempsql("select * from registration where regno='" & Replace(Trim(regno), "'", "''") & "'", "regchk")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            ' Column 101 is read by position, so this depends on the registration table's column
            ' order.
            If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(101)) Then
                prno.Text = dsMaster2.Tables(0).Rows(0).Item(101)
            End If
        Else

        End If

        tempsql("select * from progclass where programcode='" & Replace(Trim(Trim(p1.Text) & Trim(p2.Text) & Trim(p3.Text) & Trim(p4.Text)), "'", "''") & "'", "class")

        If dsMaster2.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(2)) Then

                Dim pclass = dsMaster2.Tables(0).Rows(0).Item(2).ToString
                ' A non-blank class shorter than two characters still makes the second Substring
                ' throw.
                If Trim(pclass) <> "" Then
                    c1.Text = pclass.ToString.Substring(0, 1)
                    c2.Text = pclass.ToString.Substring(1, 1)
                End If
            End If
        End If

        Button2.Enabled = False
        tform.Focus()
    End Sub
End Class
