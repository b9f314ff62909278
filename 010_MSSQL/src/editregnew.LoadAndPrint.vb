' eApps: the screen takes the next online application (regentry) as it opens, its number in ein,
' which saveeapps marks taken once the registration is saved; and its hall ticket's print page.
Partial Public Class editregnew

    ''' <summary>
    ''' Takes the first online application not yet taken: ein is its number, and the candidate's
    ''' name, birth date, mobile, e-mail, mailing address and form number are filled from it. With
    ''' none waiting, ein stays blank (a walk-in registration).
    ''' </summary>
    Private Sub editregnew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ein = ""
        RegCentre.Text = Form1.RegCentre.Text
        Dim app As DataRow = NextApplication()
        If app Is Nothing Then Exit Sub
        ein = AppField(app, "regno")
        sname.Text = AppField(app, "candidatename")
        txtFname.Text = AppField(app, "fathername")
        smobile.Text = AppField(app, "candidatemobile")
        smailid.Text = AppField(app, "candidatemailid")
        txtMadd1.Text = AppField(app, "mailingaddress1")
        txtMadd2.Text = AppField(app, "mailingaddress2")
        txtMcity.Text = AppField(app, "mailingcity")
        cmbMstate.Text = AppField(app, "mailingstate")
        txtMpin.Text = AppField(app, "mailingpin")
        Applicationno.Text = AppField(app, "applicationno")
        If Not IsDBNull(app("dateofbirth")) Then
            dob9 = CDate(app("dateofbirth"))
            cmbDt.Text = dob9.Day.ToString
            CmbMnth.Text = Format(dob9, "MMM")
            CmbYr.Text = dob9.Year.ToString
        End If
    End Sub

    ''' <summary>The hall ticket of the registration saved (txtRENO), as the other registration screens print it.</summary>
    Private Sub PrintHallticket1_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintHallticket1.PrintPage
        modGlob.printhallticket1("eApps", Trim(txtRENO.Text), sender, ev)
    End Sub
End Class
