' Builds a hall ticket for one registration as a 1700 by 2200 pixel bitmap and saves it as a JPEG
' named after the registration number. It also wires a few form events. The drawing method reads
' the form's text boxes and form-level values (bno, pc, tcc, td, rc, strno, DEFAULTRCCODE) and
' looks up names through AssignTableServer. It lays out rows by moving a y cursor down the page.
' Button3 prints the PrintHallticket1 document through Form1's print dialog, but only after
' tempsql confirms the registration row exists. The form and tab page Paint handlers hand
' background drawing to formback.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Graphics
Imports System.Security.Cryptography
Imports System.Text.Encoding
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataGridTableStyle
Imports System.Drawing.Bitmap
Imports System.Drawing.Color



Partial Public Class regedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws three sections top to bottom: a four-column header of label and value pairs, a receipt
    ''' block, and a candidate and exam block. Every text row moves y down by 32 pixels, and larger
    ''' jumps separate the sections. The page is 2200 pixels tall and nothing checks that y stays
    ''' within it, so long schedules or remarks can run off the bottom.
    ''' </summary>
    Private Sub PrintHallticketimage1()
        Dim g As System.Drawing.Graphics
        Dim xtot, yright, y1, y2 As Integer
        Dim psheet As String
        'name of the worsheet'
        Dim background As System.Drawing.Color
        Dim FOREground As System.Drawing.Color
        Dim backtext As String
        Dim backfontsize As Integer

        Dim yBottom As Integer = 2200
        Dim xright As Integer = 1700


        Dim y As Integer
        Dim x As Integer

        Dim bluebrush As System.Drawing.SolidBrush

        Dim bmp As System.Drawing.Bitmap
        Dim forebrush As System.Drawing.SolidBrush
        Dim backbrush As System.Drawing.SolidBrush

        Dim baseFont As System.Drawing.Font

        Dim startingPoint As PointF

        psheet = "MyImage"
        bmp = New Bitmap(xright, yBottom)
        g = System.Drawing.Graphics.FromImage(bmp)

        startingPoint = New PointF(5, 5)


        backtext = "Welcome to SOLRENOR"

        FOREground = System.Drawing.Color.Black
        background = System.Drawing.Color.White

        backtext = "Times New Roman"
        backfontsize = 14


        baseFont = New System.Drawing.Font(backtext, backfontsize)

        forebrush = New System.Drawing.SolidBrush(FOREground)
        backbrush = New System.Drawing.SolidBrush(background)
        bluebrush = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        g.FillRectangle(backbrush, 0, 0, xright, yBottom)
        Dim WSf7 As System.Drawing.Font
        ' Despite their names, y1, y2 and yright are x coordinates. They are the four column
        ' positions 60, 440, 900 and 1220 used by the header rows, and y is the only vertical
        ' cursor.
        y = 20
        x = 60
        y1 = 440
        y2 = 900
        yright = 1220
        WSf7 = New System.Drawing.Font("Tahoma", 24)
        g.DrawString("Name of the Student", WSf7, bluebrush, x, y)
        g.DrawString(sname.Text, WSf7, bluebrush, y1, y)
        g.DrawString("Reference Number", WSf7, bluebrush, y2, y)
        g.DrawString(bno, WSf7, bluebrush, yright, y)


        y = y + 32

        g.DrawString("Registration No.", WSf7, bluebrush, x, y)

        Dim mm As Object
        Dim yyr As String

        ' Groups the registration number into blocks of 4, 5, 6 and 4 characters, taken from
        ' indexes 0, 4, 9 and 15. The text must be at least 19 characters long or Substring
        ' throws; anything after the 19th character is left out of the grouped form.
        yyr = txtRENO.Text.Substring(0, 4) + " " + txtRENO.Text.Substring(4, 5) + " " + txtRENO.Text.Substring(9, 6) + " " + txtRENO.Text.Substring(15, 4)

        g.DrawString(yyr, WSf7, bluebrush, y1, y)
        g.DrawString("Test Fee", WSf7, bluebrush, y2, y)
        ' Backs the tax out of the collected amount to get the pre-tax fee. For example, amount
        ' 1120 at rate 12 gives 1120 / 1.12 = 1000. Val returns 0 for non-numeric text, so an
        ' empty rate makes the fee equal the whole amount. Storing the result in an Integer rounds
        ' it.
        xtot = Val(txtAmt.Text) / (1 + Val(txtSTR.Text) / 100)
        g.DrawString(Math.Round(xtot).ToString(), WSf7, bluebrush, yright, y)
        '------------------------------------------------------------------------------
        y = y + 32
        g.DrawString("Program", WSf7, bluebrush, x, y)
        Dim bb As Object

        bb = AssignTableServer("Select Programname from Programs where programcode = '" & Replace(pc, "'", "''") & "'", "Programs")

        g.DrawString(pc & "-" & Strings.Left(bb, 25), WSf7, bluebrush, y1, y)
        g.DrawString("Tax / Ed.Cess", WSf7, bluebrush, y2, y)
        ' The tax is the amount minus the already-rounded fee, so fee plus tax always adds up to
        ' the amount shown as collected (1120 - 1000 = 120 in the example above).
        g.DrawString(Math.Round(Val(txtAmt.Text) - xtot).ToString(), WSf7, bluebrush, yright, y)
        '--------------------------------------------------------------------------------
        y = y + 32
        g.DrawString("Test Date", WSf7, bluebrush, x, y)
        g.DrawString(Format(td, "dd-MMMM-yyyy"), WSf7, bluebrush, y1, y)
        g.DrawString("Caution Deposit ", WSf7, bluebrush, y2, y)
        g.DrawString(txtCD.Text.ToString, WSf7, bluebrush, yright, y)
        '----------------------------------------------------------------
        y = y + 32
        g.DrawString("Test Centre", WSf7, bluebrush, x, y)
        Dim tcname As Object
        tcname = AssignTableServer("Select testcentrename from testcentres where testcentrecode = '" & Replace(tcc, "'", "''") & "'", "TestCentres")
        g.DrawString(tcc & "-" & Strings.Left(tcname, 25), WSf7, bluebrush, y1, y)
        g.DrawString("Amount Collected", WSf7, bluebrush, y2, y)
        g.DrawString(Trim(txtAmt.Text.ToString), WSf7, bluebrush, yright, y)
        '-------------------------------------------------------------
        y = y + 32
        g.DrawString("Registration Centre", WSf7, bluebrush, x, y)
        Dim rcc As Object
        ' The centre name is looked up with DEFAULTRCCODE, while the code printed before the dash
        ' comes from rc.
        rcc = AssignTableServer("Select regcentrename from Regaddresses where regcentrecode = '" & Replace(DEFAULTRCCODE, "'", "''") & "'", "RegAddresses")
        g.DrawString(rc & "-" & Strings.Left(rcc, 25), WSf7, bluebrush, y1, y)
        g.DrawString("Mode of Payment ", WSf7, bluebrush, y2, y)
        g.DrawString(CmbMode.Text.ToString, WSf7, bluebrush, yright, y)
        '-----------------------------------------------------------------
        y = y + 32
        g.DrawString("Date of Regn.", WSf7, bluebrush, x, y)
        ' Convert.ToDateTime parses the registration date using the current culture and throws if
        ' txtRD does not hold a valid date.
        g.DrawString(System.Convert.ToDateTime(txtRD.Text).ToString("dd-MMM-yyyy"), WSf7, bluebrush, y1, y)
        g.DrawString("Registration Mode ", WSf7, bluebrush, y2, y)
        g.DrawString("Quick1", WSf7, bluebrush, yright, y)
        y = y + 32
        g.DrawString("Service Tax Reg.No.", WSf7, bluebrush, x, y)
        g.DrawString(strno.ToString, WSf7, bluebrush, y1, y)
        g.DrawString("Application No. ", WSf7, bluebrush, y2, y)
        g.DrawString(Applicationno.Text.ToString, WSf7, bluebrush, yright, y)

        '-----------------------------------------------------------------
        y = y + 32
        ' The registration number is wrapped in "!" characters and drawn twice in a different font
        ' at size 16, once after the header and once after the receipt block.
        mm = "!" & txtRENO.Text & "!"
        g.DrawString(mm, New Drawing.Font("IDAutomationHC39M", 16), bluebrush, y1, y)
        ' Leaves 160 pixels of vertical room after the first drawing of mm before the receipt
        ' section starts.
        y = y + 160
        g.DrawString("Reference Number ", WSf7, bluebrush, x, y)
        g.DrawString(bno, WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString("Test Fee ", WSf7, bluebrush, x, y)
        g.DrawString(Math.Round(xtot).ToString(), WSf7, bluebrush, y1, y)
        '-----------------------------------------------------------------
        y = y + 32
        g.DrawString("Tax / Ed.Cess ", WSf7, bluebrush, x, y)
        g.DrawString(Math.Round(Val(txtAmt.Text) - xtot).ToString(), WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString("Caution Deposit ", WSf7, bluebrush, x, y)
        g.DrawString(txtCD.Text.ToString, WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString("Amount Collected ", WSf7, bluebrush, x, y)
        g.DrawString(Trim(txtAmt.Text.ToString), WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString("Service Tax Reg.No.", WSf7, bluebrush, x, y)
        g.DrawString(strno.ToString, WSf7, bluebrush, y1, y)
        '-----------------------------------------------------------------
        y = y + 64
        g.DrawString(mm, New Drawing.Font("IDAutomationHC39M", 16), bluebrush, x, y)
        y = y + 96
        g.DrawString("Registration No.", WSf7, bluebrush, x, y)
        ' The registration number is repeated here in the grouped form, in a larger 28 point font.
        g.DrawString(yyr, New Drawing.Font("Tahoma", 28), bluebrush, y1, y)
        '-----------------------------------------------------------------------
        y = y + 32
        g.DrawString("( NB:    Space provided in the Registration Number is only to ease readability )", New Drawing.Font("Tahoma", 16), bluebrush, x, y)
        y = y + 32
        g.DrawString("( Web Access Code is  " & webcode(txtRENO.Text) & " )", New Drawing.Font("Tahoma", 24), bluebrush, x, y)
        y = y + 32
        g.DrawString("Program", WSf7, bluebrush, x, y)
        g.DrawString(bb, WSf7, bluebrush, y1, y)
        '----------------------------------------------------------------------------------------
        y = y + 32
        g.DrawString("Candidate Name", WSf7, bluebrush, x, y)
        g.DrawString(sname.Text, WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString("Contact Details", WSf7, bluebrush, x, y)
        g.DrawString(smailid.Text & "-" & smobile.Text, WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString(txtMadd1.Text, WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString(txtMadd2.Text, WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString(txtMcity.Text, WSf7, bluebrush, y1, y)
        ' The PIN shares the city's row, offset 300 pixels to the right of the city.
        g.DrawString(txtMpin.Text, WSf7, bluebrush, y1 + 300, y)

        '------------------------------------------------------------------------------
        y = y + 32
        g.DrawString("Type of Test", WSf7, bluebrush, x, y)
        g.DrawString(txtTYPE.Text, WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString("Test Centre", WSf7, bluebrush, x, y)
        g.DrawString(tcname, New Drawing.Font("Tahoma", 18, System.Drawing.FontStyle.Bold), bluebrush, y1, y)
        y = y + 32
        g.DrawString("Test Date", WSf7, bluebrush, x, y)
        g.DrawString(Format(td, "dddd dd-MMMM-yyyy"), WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString("Exam Schedule", WSf7, bluebrush, x, y)

        Dim planParts() As String
        Dim kk As String
        ' TestPlanDetails is a comma-separated list. Each part is trimmed and drawn on its own row
        ' in the value column, starting on the same row as the "Exam Schedule" label. An empty
        ' value still yields one empty part, so one blank row is used.
        tps = AssignTableServer("Select TestPlanDetails from TestPlans where TestPlanCode='" & Replace(Trim(txtTP.Text), "'", "''") & "'", "TestPlans")
        planParts = tps.Split(","c)
        For Each kk In planParts
            g.DrawString(Trim(kk), WSf7, bluebrush, y1, y)
            y = y + 32
        Next

        g.DrawString("Reporting Time ", WSf7, bluebrush, x, y)
        g.DrawString("45 Minutes before the start of first Exam.", WSf7, bluebrush, y1, y)
        y = y + 32
        g.DrawString("Registration Date", WSf7, bluebrush, x, y)
        g.DrawString(System.Convert.ToDateTime(txtRD.Text).ToString("dd-MMM-yyyy"), WSf7, bluebrush, y1, y)
        ' Two-step lookup: first get the test centre's controlling centre code, then replace cc
        ' with that code's registration centre name.
        cc = AssignTableServer("Select controlcentre from testcentres where testcentrecode = '" & Replace(tcc, "'", "''") & "'", "TestCentres")
        cc = AssignTableServer("Select regcentrename from Regaddresses where regcentrecode = '" & Replace(cc, "'", "''") & "'", "RegAddresses")
        y = y + 32
        g.DrawString("Registration Centre", WSf7, bluebrush, x, y)

        g.DrawString(rc & "-" & RegCentre.Text, New Drawing.Font("Tahoma", 18, System.Drawing.FontStyle.Bold), bluebrush, y1, y)
        '--------------------------------------------------------------------------------------------------------------------
        'Printing Controlling centre'
        y = y + 32
        g.DrawString("Controlling SOLRENOR Centre", WSf7, bluebrush, x, y)
        Dim i As Integer
        i = 0

        ' Wraps the centre name at about 70 characters by scanning back from 1-based position 70
        ' for a space. i = 1 means the text is short, or no space was found in positions 2 to 70,
        ' and the whole string goes on one line. For example, an 80-character name with a space at
        ' position 65 gives a first line of 65 characters ending in that space and a second line
        ' of 15.
        If Len(cc) > 70 Then
            i = 70
            While i > 1
                If Mid(cc, i, 1) <> " " Then
                    i = i - 1
                Else
                    Exit While
                End If
            End While
        Else : i = 1
        End If

        If i = 1 Then
            g.DrawString(cc, New Drawing.Font("Tahoma", 18, System.Drawing.FontStyle.Bold), bluebrush, y1, y)
        Else
            g.DrawString(cc.Substring(0, i), New Drawing.Font("Tahoma", 18, System.Drawing.FontStyle.Bold), bluebrush, y1, y)
            y = y + 32
            g.DrawString(cc.Substring(i), New Drawing.Font("Tahoma", 18, System.Drawing.FontStyle.Bold), bluebrush, y1, y)
        End If


        ' Remarks are matched by test centre, program and test date. The date is compared as
        ' dd/MM/yyyy text (SQL style 103), taken from TextBox1 rather than from td.
        cc = AssignTableServer("Select remarks from schedules where testcentrecode = '" & Replace(tcc, "'", "''") & "' and programcode= '" & Replace(pc, "'", "''") & "' and convert(varchar(10),testdate,103)= '" & System.Convert.ToDateTime(TextBox1.Text).ToString("dd/MM/yyyy") & "'", "Schedules")
        If Trim(cc) <> "" Then

            ' Uses the same backward space search as above but with an 85-character limit. The
            ' note is placed 160 pixels below the last row and prefixed with "NOTE - : ".
            If Len(cc) > 85 Then
                i = 85
                While i > 1
                    If Mid(cc, i, 1) <> " " Then
                        i = i - 1
                    Else
                        Exit While
                    End If
                End While
            Else : i = 1
            End If

            If i = 1 Then
                y = y + 160
                g.DrawString("NOTE - : " & cc, WSf7, bluebrush, x, y)
            Else
                y = y + 160
                g.DrawString("NOTE - : " & cc.Substring(0, i), WSf7, bluebrush, x, y)
                y = y + 32
                g.DrawString(cc.Substring(i), WSf7, bluebrush, x, y)
            End If

        End If

        bluebrush.Dispose()

        ' The file name is App_Path() followed by the raw registration number and ".jpg". The
        ' bitmap is saved before the Graphics and the remaining drawing objects are disposed.
        bmp.Save(App_Path() + txtRENO.Text + ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        g.Dispose() : bmp.Dispose() : forebrush.Dispose() : backbrush.Dispose() : baseFont.Dispose() : WSf7.Dispose()
    End Sub

    Private Sub TabPage9_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Fills the category and newspaper combo boxes from their tables each time the tab page is
        ' entered.
        LoadTableServer("Select category from categories", "cc", cmbCategory)
        LoadTableServer("Select paper from newspapers", "ns", cmbPaper)
    End Sub


    ''' <summary>
    ''' Prints only when exactly one registration row matches the trimmed number; zero rows or
    ''' duplicates both show the message instead. editb is set to 12 before the check runs.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        editb = 12
        tempsql("Select * from registration where regno='" & Replace(Trim(txtRENO.Text), "'", "''") & "'", "Check")
        If dsMaster2.Tables(0).Rows.Count <> 1 Then
            MsgBox("Registration details not saved. Please contact Ixretor Team")
        Else
            ' Assigning the document to Form1's shared dialog applies the printer chosen there to
            ' PrintHallticket1.
            Form1.PrintDialog1.Document = PrintHallticket1
            If Form1.PrintDialog1.ShowDialog = DialogResult.OK Then
                ' StandardPrintController prints without the status dialog that the default
                ' controller would show.
                PrintHallticket1.PrintController = New Printing.StandardPrintController
                PrintHallticket1.Print()
            End If

        End If

    End Sub

    Private Sub regedit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The form and each tab page pass their own control to formback, so the background is
        ' drawn to that control's size on every repaint.
        formback(Me, e)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label50.Click

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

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

    Private Sub TabPage4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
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

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
