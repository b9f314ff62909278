' Renders a candidate's hall ticket to a 1700 by 2200 pixel JPEG and handles a set of events on
' the registration edit form. PrintHallticketimage1 reads the form's text boxes and combo boxes
' plus the values bno, pc, tcc, rc, td and strno. It looks up the exam schedule, controlling
' centre and schedule remarks through AssignTableServer and draws everything top to bottom on one
' bitmap, so it must run after those controls and values are filled. Button3 checks that the
' registration exists before printing through PrintHallticket1. regnotext searches students by a
' partial registration number.
Option Strict Off
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Partial Public Class editregnew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reference number drawn twice on the ticket; it is declared Object, so under Option Strict
    ''' Off it is converted to text late-bound when passed to DrawString.
    ''' </summary>
    Dim bno As Object
    ''' <summary>
    ''' The whole page is one bitmap: colNum is the running y coordinate, advanced 32 pixels per
    ''' row, and C1 to C4 are the x positions of the four columns in the upper block. Anything that
    ''' throws, such as a short registration number or an unparsable date, skips the save, but the
    ''' Finally still disposes every drawing object.
    ''' </summary>
    Private Sub PrintHallticketimage1()
        ' Page height in pixels; anything drawn below y = 2200, such as a long schedule or note,
        ' is clipped off the bitmap.
        Dim LineSpacesPerPage As Integer = 2200
        Dim oImageFile As String = "MyImage"
        Dim oImageWidth As Integer = 1700
        Dim oImageHeight As Integer = LineSpacesPerPage
        Dim oImage As Bitmap = New Bitmap(oImageWidth, oImageHeight)
        Dim oGraphic As Graphics = Graphics.FromImage(oImage)
        Dim oPointF As PointF = New PointF(5, 5)
        Dim oDisplay As String = "Welcome to SOLRENOR"
        Dim colForeColor As Color = Color.Black
        Dim colBackColor As Color = Color.White
        Dim strFontName As String = "Times New Roman"
        Dim sngFontSize As Integer = 14
        Dim oFont As Font = New Font(strFontName, sngFontSize)
        Dim oBrush As SolidBrush = New SolidBrush(colForeColor)
        Dim oBrush1 As SolidBrush = New SolidBrush(colBackColor)
        Dim oBrush2 As SolidBrush = New SolidBrush(Color.Black)
        ' Fill the whole bitmap white first so the JPEG gets a white background rather than the
        ' bitmap's initial empty pixels.
        oGraphic.FillRectangle(oBrush1, 0, 0, oImageWidth, oImageHeight)
        Dim colNum As Integer = 20
        Dim C1 As Integer = 60
        Dim C2 As Integer = 440
        Dim C3 As Integer = 900
        Dim C4 As Integer = 1220
        Dim oFont1 As New Font("Tahoma", 24)
        Dim oFontBar As New Font("IDAutomationHC39M", 16)
        Dim oFont28 As New Font("Tahoma", 28)
        Dim oFont16 As New Font("Tahoma", 16)
        Dim oFont18B As New Font("Tahoma", 18, FontStyle.Bold)
        Try
        ' Upper block: labels in C1 and C3, values in C2 and C4, two fields per row.
        oGraphic.DrawString("Name of the Student", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(sname.Text, oFont1, oBrush2, C2, colNum)
        oGraphic.DrawString("Reference Number ", oFont1, oBrush2, C3, colNum)
        oGraphic.DrawString(bno, oFont1, oBrush2, C4, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Registration No.", oFont1, oBrush2, C1, colNum)
        ' Requires txtRENO to hold at least 19 characters, which are split into groups of 4, 5, 6
        ' and 4 joined by spaces, e.g. 19 characters become "AAAA BBBBB CCCCCC DDDD"; shorter text
        ' throws ArgumentOutOfRangeException.
        Dim regn As String = txtRENO.Text.Substring(0, 4) + " " + txtRENO.Text.Substring(4, 5) + " " + txtRENO.Text.Substring(9, 6) + " " + txtRENO.Text.Substring(15, 4)
        oGraphic.DrawString(regn, oFont1, oBrush2, C2, colNum)
        oGraphic.DrawString("Test Fee ", oFont1, oBrush2, C3, colNum)
        ' Removes the percentage in txtSTR from the gross amount in txtFee: a fee of 1180 at 18
        ' percent gives 1180 / 1.18 = 1000 as the base, and the tax drawn below is 1180 - 1000 =
        ' 180. Assigning to an Integer rounds the quotient to a whole number; Val gives 0 for
        ' empty text, so a blank rate leaves the fee unchanged.
        Dim fee As Integer = Val(txtFee.Text) / (1 + (Val(txtSTR.Text) / 100))
        oGraphic.DrawString(Math.Round(fee).ToString(), oFont1, oBrush2, C4, colNum)

        colNum = colNum + 32
        oGraphic.DrawString("Program", oFont1, oBrush2, C1, colNum)
        ' Program, test centre and registration centre names are cut to 25 characters so they fit
        ' the column; the lower block draws them in full.
        oGraphic.DrawString(pc + "-" + Microsoft.VisualBasic.Left(CmbProgram.Text, 25), oFont1, oBrush2, C2, colNum)
        oGraphic.DrawString("Tax / Ed.Cess ", oFont1, oBrush2, C3, colNum)
        oGraphic.DrawString(Math.Round(Val(txtFee.Text) - fee).ToString(), oFont1, oBrush2, C4, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Test Date", oFont1, oBrush2, C1, colNum)
        ' td is shown with the full month name; the registration date below is parsed from txtRD,
        ' which throws if that text is not a date.
        oGraphic.DrawString(Format(td, "dd-MMMM-yyyy"), oFont1, oBrush2, C2, colNum)
        oGraphic.DrawString("Caution Deposit ", oFont1, oBrush2, C3, colNum)
        oGraphic.DrawString(txtCD.Text.ToString(), oFont1, oBrush2, C4, colNum)

        colNum = colNum + 32
        oGraphic.DrawString("Test Centre", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(tcc + "-" + Microsoft.VisualBasic.Left(CmbTestCentre.Text, 25), oFont1, oBrush2, C2, colNum)
        oGraphic.DrawString("Amount Collected ", oFont1, oBrush2, C3, colNum)
        oGraphic.DrawString(Trim(txtAmt.Text.ToString()), oFont1, oBrush2, C4, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Registration Centre", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(rc + "-" + Microsoft.VisualBasic.Left(RegCentre.Text, 25), oFont1, oBrush2, C2, colNum)
        oGraphic.DrawString("Mode of Payment ", oFont1, oBrush2, C3, colNum)
        oGraphic.DrawString(CmbMode.Text.ToString(), oFont1, oBrush2, C4, colNum)
        colNum = colNum + 32

        oGraphic.DrawString("Date of Regn.", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(Convert.ToDateTime(txtRD.Text).ToString("dd-MMM-yyyy"), oFont1, oBrush2, C2, colNum)
        oGraphic.DrawString("Registration Mode ", oFont1, oBrush2, C3, colNum)
        oGraphic.DrawString("Quick", oFont1, oBrush2, C4, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Service Tax Reg.No.", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(strno.ToString(), oFont1, oBrush2, C2, colNum)
        oGraphic.DrawString("Application No. ", oFont1, oBrush2, C3, colNum)
        oGraphic.DrawString(Applicationno.Text.ToString(), oFont1, oBrush2, C4, colNum)
        colNum = colNum + 32
        ' Registration number wrapped in "!" characters and drawn with the barcode font; the same
        ' string is drawn again in the lower block.
        Dim barcode As Object = "!" + txtRENO.Text + "!"
        oGraphic.DrawString(barcode, oFontBar, oBrush2, C2, colNum)
        ' Leaves 160 pixels for the barcode before the single-column lower block, which repeats
        ' the payment details with values in C2.
        colNum = colNum + 160
        oGraphic.DrawString("Reference Number ", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(bno, oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Test Fee ", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(Math.Round(fee).ToString(), oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Tax / Ed.Cess ", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(Math.Round(Val(txtFee.Text) - fee).ToString(), oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Caution Deposit ", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(txtCD.Text.ToString(), oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32

        oGraphic.DrawString("Amount Collected ", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(Trim(txtAmt.Text.ToString()), oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Service Tax Reg.No.", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(strno.ToString(), oFont1, oBrush2, C2, colNum)
        colNum = colNum + 2 * 32
        oGraphic.DrawString(barcode, oFontBar, oBrush2, C1, colNum)
        colNum = colNum + 3 * 32
        oGraphic.DrawString("Registration No.", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(regn, oFont28, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("( NB:    Space provided in the Registration Number is only to ease readability )", oFont16, oBrush2, C1, colNum)
        colNum = colNum + 32
        ' webcode is given the raw registration number, not the spaced copy.
        oGraphic.DrawString("( Web Access Code is  " & webcode(txtRENO.Text) & " )", oFont1, oBrush2, C1, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Program", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(CmbProgram.Text, oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Candidate Name", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(sname.Text, oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Contact Details", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(smailid.Text + "-" + smobile.Text, oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString(txtMadd1.Text, oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString(txtMadd2.Text, oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString(txtMcity.Text, oFont1, oBrush2, C2, colNum)
        oGraphic.DrawString(txtMpin.Text, oFont1, oBrush2, C2 + 300, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Type of Test", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(txtTYPE.Text, oFont1, oBrush2, C2, colNum)

        colNum = colNum + 32
        oGraphic.DrawString("Test Centre", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(CmbTestCentre.Text, oFont18B, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Test Date", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(Format(td, "dddd dd-MMMM-yyyy"), oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Exam Schedule", oFont1, oBrush2, C1, colNum)
        ' TestPlanDetails for the plan code in txtTP is a comma-separated list; each item is drawn
        ' on its own row, so everything below shifts down 32 pixels per item. Quotes are doubled
        ' before the code is embedded in the query.
        tps = AssignTableServer("Select TestPlanDetails from TestPlans where TestPlanCode='" + Replace(Trim(txtTP.Text), "'", "''") + "'", "TestPlans")
        Dim ss() As String
        ss = tps.Split(",")
        For Each tps1 As String In ss
            oGraphic.DrawString(Trim(tps1), oFont1, oBrush2, C2, colNum)
            colNum = colNum + 32
        Next
        oGraphic.DrawString("Reporting Time ", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString("45 Minutes before the start of first Exam.", oFont1, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Registration Date", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(Convert.ToDateTime(txtRD.Text).ToString("dd-MMM-yyyy"), oFont1, oBrush2, C2, colNum)
        ' Two chained lookups: the test centre code gives its controlling centre code, and that
        ' code gives the registration centre name, stored back in cc.
        cc = AssignTableServer("Select controlcentre from testcentres where testcentrecode = '" + Replace(tcc, "'", "''") + "'", "TestCentres")
        cc = AssignTableServer("Select regcentrename from Regaddresses where regcentrecode = '" + Replace(cc, "'", "''") + "'", "RegAddresses")
        colNum = colNum + 32
        oGraphic.DrawString("Registration Centre", oFont1, oBrush2, C1, colNum)
        oGraphic.DrawString(rc + "-" + RegCentre.Text, oFont18B, oBrush2, C2, colNum)
        colNum = colNum + 32
        oGraphic.DrawString("Controlling SOLRENOR Centre", oFont1, oBrush2, C1, colNum)
        ' Wraps cc over two rows when longer than 70 characters: ll scans left from position 70
        ' for a space and the text is split just after it. E.g. a space at position 64 puts the
        ' first 64 characters on one row and the rest on the next. If no space is found, ll ends
        ' at 1 and the whole text goes on one row.
        Dim ll As Integer = 0
        If Len(cc) > 70 Then
            ll = 70
            Do While ll > 1
                If Mid(cc, ll, 1) <> " " Then
                    ll = ll - 1
                Else
                    Exit Do
                End If
            Loop
        Else
            ll = 1
        End If
        If ll = 1 Then
            oGraphic.DrawString(cc, oFont18B, oBrush2, C2, colNum)
        Else
            oGraphic.DrawString(cc.Substring(0, ll), oFont18B, oBrush2, C2, colNum)
            colNum = colNum + 32
            oGraphic.DrawString(cc.Substring(ll), oFont18B, oBrush2, C2, colNum)
        End If
        ' Remarks for this centre, program and test date; SQL Server style 103 formats testdate as
        ' dd/mm/yyyy so it matches TextBox1's date formatted the same way.
        cc = AssignTableServer("Select remarks from schedules where testcentrecode = '" + Replace(tcc, "'", "''") + "' and programcode= '" + Replace(pc, "'", "''") + "' and convert(varchar(10),testdate,103)= '" + Convert.ToDateTime(TextBox1.Text).ToString("dd/MM/yyyy") + "'", "Schedules")

        ' A blank result draws no note; otherwise the note starts 160 pixels lower, and text over
        ' 85 characters is split at the last space by the same scan as above.
        If Trim(cc) <> "" Then
            If Len(cc) > 85 Then
                ll = 85
                Do While ll > 1
                    If Mid(cc, ll, 1) <> " " Then
                        ll = ll - 1
                    Else
                        Exit Do
                    End If
                Loop
            Else
                ll = 1
            End If
            If ll = 1 Then
                colNum = colNum + 32 + 128

                oGraphic.DrawString("NOTE - : " + cc, oFont1, oBrush2, C1, colNum)
            Else
                colNum = colNum + 32 + 128

                oGraphic.DrawString("NOTE - : " + cc.Substring(0, ll), oFont1, oBrush2, C1, colNum)
                colNum = colNum + 32

                oGraphic.DrawString(cc.Substring(ll), oFont1, oBrush2, C1, colNum)
            End If
        End If

        oBrush2.Dispose()

        ' Saved in the application folder under the registration number, so a later call for the
        ' same number overwrites the file.
        oImage.Save(App_Path() + txtRENO.Text + ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        Finally
            oFont18B.Dispose()
            oFont16.Dispose()
            oFont28.Dispose()
            oFontBar.Dispose()
            oFont1.Dispose()
            oFont.Dispose()
            oBrush2.Dispose()
            oBrush1.Dispose()
            oBrush.Dispose()
            oGraphic.Dispose()
            oImage.Dispose()
        End Try
    End Sub
    Private Sub CmbProgram_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbProgram.SelectedIndexChanged

    End Sub

    Private Sub CmbClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbClass.SelectedIndexChanged

    End Sub

    Private Sub PrintPreviewControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewControl1.Click

    End Sub

    ''' <summary>
    ''' Only warns; focus still leaves the field and the text is kept.
    ''' </summary>
    Private Sub smailid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles smailid.LostFocus
        If (RegexUtilities.IsValidEmail(smailid.Text) = False) Then
            MsgBox("Please enter a valid emailid")
        End If
    End Sub

    Private Sub smailid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles smailid.TextChanged

    End Sub

    Private Sub regnotext_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles regnotext.LostFocus

    End Sub

    ''' <summary>
    ''' Any non-empty text checks RadioButton1, copies the text into txtPregnos and loads students
    ''' whose registration number contains it (LIKE with wildcards on both sides) into cmbsid with
    ''' six columns. The student box is shown only when at least one match was added.
    ''' </summary>
    Private Sub regnotext_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles regnotext.TextChanged
        If (regnotext.Text <> "") Then
            RadioButton1.Checked = True
            txtPregnos.Text = regnotext.Text
            LoadTableServermulti("Select studentid.candidatename,studentid.dateofbirth,studentid.candidatemailid,studentid.studid,studentid.candidatemobile,studentid.sex from studentid,registration where registration.regno like '%" + Replace(regnotext.Text, "'", "''") + "%' and registration.SID=studentid.Studid", "Studentid1", cmbsid, 6)
            If (cmbsid.Items.Count > 0) Then
                eapps_found = True
                Studentidbox.Visible = True
            End If
        End If

    End Sub
    Private Sub Label57_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub sidtext_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sidtext.TextChanged

    End Sub

    ''' <summary>
    ''' Shows txtPregnos only while RadioButton1 is checked; RadioButton3 below does the same for
    ''' txtPenos.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If (RadioButton1.Checked = True) Then
            txtPregnos.Visible = True

        Else
            txtPregnos.Visible = False
        End If
    End Sub

    Private Sub txtPregnos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If (RadioButton3.Checked = True) Then
            txtPenos.Visible = True

        Else
            txtPenos.Visible = False
        End If
    End Sub

    Private Sub Button17_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Prints only when exactly one registration row exists for the trimmed number in txtRENO; zero
    ''' or duplicate rows stop with a message. The row count is read from the first table of
    ''' dsMaster2 after tempsql runs.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ebutton = 12
        tempsql("Select * from registration where regno='" + Replace(Trim(txtRENO.Text), "'", "''") + "'", "Check")
        If dsMaster2.Tables(0).Rows.Count <> 1 Then
            MsgBox(" Registration details not saved. Please contact Ixretor Team")
            Exit Sub
        End If
        Form1.PrintDialog1.Document = PrintHallticket1
        If Form1.PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' StandardPrintController prints without the default page-progress dialog.
            PrintHallticket1.PrintController = New Printing.StandardPrintController
            PrintHallticket1.Print()
        End If
    End Sub

    ''' <summary>
    ''' formback paints the background; the tab page handlers below do the same for each page.
    ''' </summary>
    Private Sub editregnew_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub TabPage1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TabPage1.Paint
        formback(TabPage1, e)
    End Sub

    Private Sub TabPage2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TabPage2.Paint
        formback(TabPage2, e)
    End Sub

    Private Sub TabPage3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        formback(TabPage3, e)
    End Sub

    Private Sub TabPage4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TabPage4.Paint
        formback(TabPage4, e)
    End Sub

    Private Sub TabPage5_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        formback(TabPage5, e)
    End Sub

    Private Sub TabPage6_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        formback(TabPage6, e)
    End Sub

    Private Sub TabPage7_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        formback(TabPage7, e)
    End Sub

    Private Sub TabPage8_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        formback(TabPage8, e)
    End Sub

    Private Sub TabPage9_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        formback(TabPage9, e)
    End Sub

    Private Sub txtAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button17_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button17_Click_2(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbSchstate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reloads the list of states on every click of the combo box.
        LoadTableServer("Select * from states", "CST1", cmbSchstate)
    End Sub

    Private Sub cmbSchstate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
