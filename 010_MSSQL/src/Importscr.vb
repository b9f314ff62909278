Imports System.Data.SqlClient
''' <summary>
''' Imports batch associations for students from an Excel sheet into the database. On load, the form
''' reads the current user's security row and fills the checklist lstudy with the study centres that
''' row allows. The import button builds tcentre from the checked centres, opens a chosen .xls
''' workbook through the Jet OLE DB provider and checks six fixed column headings. It then walks the
''' rows: a row whose enrollment number, batch code and centre are present, whose centre is among
''' the checked ones and which matches the student's recorded centre is inserted into
''' batchassociation with whichever of end date and reason it has. Rows whose student lookup fails
''' or whose centre differs add to BAFail, which picks the closing message; rights is set by
''' xcentrecheck and read by the load handler.
''' </summary>
Public Class Importscr
    ''' <summary>
    ''' Path of the workbook last picked in the open dialog; it is set only in Button7_Click.
    ''' </summary>
    Dim strFileName As String = ""
    ''' <summary>
    ''' Load sets this to True before calling xcentrecheck, which can only set it to False when the
    ''' user has no matching security row; Load then closes the form.
    ''' </summary>
    Dim rights
    ''' <summary>
    ''' Counts rows whose student could not be found or whose recorded centre differs from the
    ''' sheet; it is reset to 0 before each import and compared with the sheet's row count at the
    ''' end.
    ''' </summary>
    Dim BAFail = 0

    ''' <summary>
    ''' Runs the whole import: it collects the checked centres, validates the workbook layout, asks
    ''' for confirmation and then processes the rows one by one, showing a summary only if the loop
    ''' finishes without an early exit.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Cleared first so each click rebuilds the list from the current checks rather than
        ' appending to an earlier run.
        tcentre.Text = ""
        Dim x As String
        For Each x In lstudy.CheckedItems

            If tcentre.Text = "" Then
                ' Each checklist item is built in xcentrecheck as code, space, short name, so the
                ' first two characters are taken as the centre code; checking "11 North" and "12
                ' South" gives tcentre "11, 12". An item shorter than two characters makes
                ' Substring throw.
                tcentre.Text = Trim(x.ToString.Substring(0, 2))
            Else
                tcentre.Text = tcentre.Text & ", " & Trim(x.ToString.Substring(0, 2))
            End If
        Next
        Dim tcentrecode
        ' Traced with tcentre "11, 12": this gives " cstudy ='11, 12'", and the Replace turns it
        ' into " cstudy ='11' or cstudy = ' 12'".
        tcentrecode = " cstudy ='" & Trim(tcentre.Text) & "'"
        tcentrecode = Replace(tcentrecode, ",", "' or cstudy = '")

        ' With nothing checked, tcentre stays empty and the user is told to pick a centre.
        If tcentre.Text <> "" Then
            Dim f As OpenFileDialog
            f = New OpenFileDialog
            With f
                .InitialDirectory = "C:\"
                .DefaultExt = "*.xls"
                ' Only .xls files are offered; the connection string below opens them as "Excel
                ' 8.0" workbooks through Jet 4.0.
                .Filter = "xls(*.xls)|*.xls"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then

                    strFileName = .FileName
                    If strFileName <> "" Then
                        Dim MyDataSet As New DataSet
                        Dim MyConnection As New System.Data.OleDb.OleDbConnection
                        Dim MyDataAdapter As New System.Data.OleDb.OleDbDataAdapter
                        Dim MyCommandBuilder As New System.Data.OleDb.OleDbCommandBuilder
                        Dim MyCommand As New System.Data.OleDb.OleDbCommand

                        ' HDR=Yes makes the provider take the sheet's first row as column names,
                        ' which the heading checks below rely on.
                        MyConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFileName & ";Extended Properties=""Excel 8.0;HDR=Yes and IMEX=1"""
                        ' Open sits outside the Try, so a file the provider cannot open raises an
                        ' exception out of the handler instead of showing a message.
                        MyConnection.Open()

                        Try
                            ' The sheet must be named sheet1. Any failure while reading, not only
                            ' a wrong sheet name, shows the same message and leaves the handler.
                            MyCommand = New System.Data.OleDb.OleDbCommand("Select * from [sheet1$]", MyConnection)
                            MyDataAdapter.SelectCommand = MyCommand
                            MyDataSet.Clear()
                            MyDataAdapter.Fill(MyDataSet, "sheet1")
                        Catch ex As Exception
                            MessageBox.Show(" Sheet Name should be sheet1.")
                            Exit Sub
                        End Try
                        Dim Mysrcdata As New System.Data.DataSet
                        Dim i = 0
                        ' Headings are checked by position and case-insensitively through UCase. A
                        ' sheet with fewer than six columns makes Columns(n) throw before any
                        ' message is shown.
                        If UCase(MyDataSet.Tables(0).Columns(0).ColumnName) <> "ENO" Then
                            MessageBox.Show("First Column Name should be ENO.")
                            Exit Sub
                        End If
                        If UCase(MyDataSet.Tables(0).Columns(1).ColumnName) <> "BATCHCODE" Then
                            MessageBox.Show("Second Column Name should be BATCHCODE.")
                            Exit Sub
                        End If
                        If UCase(MyDataSet.Tables(0).Columns(2).ColumnName) <> "ENDDATE" Then
                            MessageBox.Show("Third Column Name should be ENDDATE.")
                            Exit Sub
                        End If
                        If UCase(MyDataSet.Tables(0).Columns(3).ColumnName) <> "REASON" Then
                            MessageBox.Show("Fourth Column Name should be REASON.")
                            Exit Sub
                        End If
                        ' SNO is checked only by name; its values are never read.
                        If UCase(MyDataSet.Tables(0).Columns(4).ColumnName) <> "SNO" Then
                            MessageBox.Show("Fifth Column Name should be SNO and it should be null.")
                            Exit Sub
                        End If
                        If UCase(MyDataSet.Tables(0).Columns(5).ColumnName) <> "CSTUDY" Then
                            MessageBox.Show("Sixth Column Name should be CSTUDY.")
                            Exit Sub
                        End If

                        ' Reset so counts from an earlier import on the same form do not carry
                        ' over.
                        BAFail = 0

                        Dim msg
                        Dim msgd

                        ' The count is every row the provider read from sheet1, which is why the
                        ' prompt asks the user to delete unwanted rows when the number looks too
                        ' high.
                        msg = "Are you going to import " & MyDataSet.Tables(0).Rows.Count & " records? If the number shown is greater than the number of records you are intended to import. Please open the sheet, delete the unwanted rows and columns and then retry."
                        msgd = MsgBox(msg, MsgBoxStyle.YesNo)
                        ' Answering No skips both the loop and the summary and closes the
                        ' connection at the Else below.
                        If msgd = MsgBoxResult.Yes Then
                            For i = 0 To MyDataSet.Tables(0).Rows.Count - 1
                                ' ENO must convert to a non-empty string, and BATCHCODE and CSTUDY
                                ' must be non-null. Rows failing this show two messages but are
                                ' not added to BAFail.
                                If MyDataSet.Tables(0).Rows(i).Item(0).ToString() <> "" And IsDBNull(MyDataSet.Tables(0).Rows(i).Item(1)) = False And IsDBNull(MyDataSet.Tables(0).Rows(i).Item(5)) = False Then
                                    ' The sheet's centre passes when its text occurs anywhere in
                                    ' tcentre; for example, "12" is found at position 5 of "11,
                                    ' 12".
                                    If InStr(tcentre.Text, MyDataSet.Tables(0).Rows(i).Item(5).ToString) > 0 Then

                                        ' Four branches are chosen by which of ENDDATE and REASON
                                        ' are filled: both, only end date, only reason, or
                                        ' neither. Each branch inserts only the columns that are
                                        ' present.
                                        If IsDBNull(MyDataSet.Tables(0).Rows(i).Item(2)) = False And IsDBNull(MyDataSet.Tables(0).Rows(i).Item(3)) = False Then
                                            ' Looks up the student by enrollment number; the code
                                            ' then reads the result from dsMaster1, where index 2
                                            ' is cstudycentre in this select list.
                                            mastersql1("Select enrollmentno, candidatename, cstudycentre from studentdata where enrollmentno = '" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "'", "sdata")
                                            ' No studentdata row for this enrollment number counts
                                            ' as a failure.
                                            If dsMaster1.Tables(0).Rows.Count > 0 Then
                                                ' The student's recorded centre must equal the
                                                ' sheet's CSTUDY value; a different centre counts as
                                                ' a failure and nothing is inserted.
                                                If dsMaster1.Tables(0).Rows(0).Item(2) = MyDataSet.Tables(0).Rows(i).Item(5) Then
                                                    ' Every value passes through SqlText, which doubles
                                                    ' single quotes. If the provider returns ENDDATE as
                                                    ' a date, CStr inside SqlText renders it as text in
                                                    ' the current culture's format before it is
                                                    ' embedded.
                                                    tempsql("Insert into batchassociation(eno,batchcode,enddate,reason,cstudy) values('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "','" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(2)) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(3)) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "')", "inst1")
                                                    If IsDBNull(MyDataSet.Tables(0).Rows(i).Item(2)) Then
                                                        tempexam("Insert into batchassociation(eno,batchcode,cstudy) values('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "','" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "')", "inst1")
                                                        Try
                                                            tempsql("Insert into [203.0.113.10].examinations.dbo.studentdetailst(candidatename,fathername,candidatephone,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,mailingpin,mothername,fatherphone,fatheroffphone,fatheroffphoneextn,fathermobile,fathermail,motherphone,motheroffphone,motheroffphoneextn,mothermobile,mothermail,studid,enrollmentno,regno,batchcode,cstudy) " & _
                                                                     " select candidatename,fathername,right(replace(replace(candidatephone,'-',''),' ',''),10),left(rtrim(ltrim(candidatemobile)),10),candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,left(ltrim(rtrim(mailingpin)),10),mothername,right(replace(replace(fatherphone,'-',''),' ',''),10),right(replace(replace(fatheroffphone,'-',''),' ',''),10),left(fatheroffphoneextn,10),left(fathermobile,10),fathermail,right(replace(replace(motherphone,'-',''),' ',''),10),right(replace(replace(motheroffphone,'-',''),' ',''),10),left(motheroffphoneextn,10),left(mothermobile,10),mothermail,left(studid,20),left(enrollmentno,20),left(regno,20),left('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(1).ToString()) & "',80),left('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5).ToString()) & "',10) from sovereign.dbo.studentdetails where enrollmentno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "'", "instab")

                                                        Catch ex As Exception
                                                            ' A failure here leaves the whole handler, so later
                                                            ' rows are not processed and no summary is shown.
                                                            ' Inserts already made for earlier rows stay.
                                                            MsgBox("Error in updating student detail on exam server.")
                                                            Exit Sub
                                                        End Try

                                                    Else
                                                        ' Removes rows matching this enrollment number,
                                                        ' trimmed batch code and centre from both
                                                        ' batchassociation and studentdetailst through
                                                        ' tempexam.
                                                        tempexam("Delete from batchassociation where eno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "' and batchcode='" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "' and cstudy='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "'", "insta")
                                                        tempexam("Delete from studentdetailst where eno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "' and batchcode='" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "' and cstudy='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "'", "instb")

                                                    End If
                                                Else
                                                    ' Recorded centre differs from the sheet's centre.
                                                    BAFail = BAFail + 1
                                                End If
                                            Else
                                                ' Enrollment number not found in studentdata.
                                                BAFail = BAFail + 1
                                            End If

                                        ElseIf IsDBNull(MyDataSet.Tables(0).Rows(i).Item(2)) = False Then
                                            mastersql1("Select enrollmentno, candidatename, cstudycentre from studentdata where enrollmentno = '" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "'", "sdata")
                                            If dsMaster1.Tables(0).Rows.Count > 0 Then
                                                If dsMaster1.Tables(0).Rows(0).Item(2) = MyDataSet.Tables(0).Rows(i).Item(5) Then
                                                    tempsql("Insert into batchassociation(eno,batchcode,enddate,cstudy) values('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "','" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(2)) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "')", "inst1")
                                                    If IsDBNull(MyDataSet.Tables(0).Rows(i).Item(2)) Then
                                                        tempexam("Insert into batchassociation(eno,batchcode,cstudy) values('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "','" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "')", "inst1")
                                                        Try
                                                            tempsql("Insert into [203.0.113.10].examinations.dbo.studentdetailst(candidatename,fathername,candidatephone,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,mailingpin,mothername,fatherphone,fatheroffphone,fatheroffphoneextn,fathermobile,fathermail,motherphone,motheroffphone,motheroffphoneextn,mothermobile,mothermail,studid,enrollmentno,regno,batchcode,cstudy) " & _
                                                                     " select candidatename,fathername,right(replace(replace(candidatephone,'-',''),' ',''),10),left(rtrim(ltrim(candidatemobile)),10),candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,left(ltrim(rtrim(mailingpin)),10),mothername,right(replace(replace(fatherphone,'-',''),' ',''),10),right(replace(replace(fatheroffphone,'-',''),' ',''),10),left(fatheroffphoneextn,10),left(fathermobile,10),fathermail,right(replace(replace(motherphone,'-',''),' ',''),10),right(replace(replace(motheroffphone,'-',''),' ',''),10),left(motheroffphoneextn,10),left(mothermobile,10),mothermail,left(studid,20),left(enrollmentno,20),left(regno,20),left('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(1).ToString()) & "',80),left('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5).ToString()) & "',10) from sovereign.dbo.studentdetails where enrollmentno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "'", "instab")

                                                        Catch ex As Exception
                                                            MsgBox("Error in updating student detail on exam server.")
                                                            Exit Sub
                                                        End Try

                                                    Else
                                                        tempexam("Delete from batchassociation where eno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "' and batchcode='" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "' and cstudy='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "'", "inst1")
                                                        tempexam("Delete from studentdetailst where eno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "' and batchcode='" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "' and cstudy='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "'", "instb")

                                                    End If
                                                Else
                                                    BAFail = BAFail + 1
                                                End If
                                            Else
                                                BAFail = BAFail + 1
                                            End If

                                        ElseIf IsDBNull(MyDataSet.Tables(0).Rows(i).Item(3)) = False Then
                                            mastersql1("Select enrollmentno, candidatename, cstudycentre from studentdata where enrollmentno = '" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "'", "sdata")
                                            If dsMaster1.Tables(0).Rows.Count > 0 Then
                                                If dsMaster1.Tables(0).Rows(0).Item(2) = MyDataSet.Tables(0).Rows(i).Item(5) Then
                                                    tempsql("Insert into batchassociation(eno,batchcode,reason,cstudy) values('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "','" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(3)) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "')", "inst1")
                                                    If IsDBNull(MyDataSet.Tables(0).Rows(i).Item(2)) Then
                                                        tempexam("Insert into batchassociation(eno,batchcode,cstudy) values('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "','" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "')", "inst1")
                                                        Try
                                                            tempsql("Insert into [203.0.113.10].examinations.dbo.studentdetailst(candidatename,fathername,candidatephone,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,mailingpin,mothername,fatherphone,fatheroffphone,fatheroffphoneextn,fathermobile,fathermail,motherphone,motheroffphone,motheroffphoneextn,mothermobile,mothermail,studid,enrollmentno,regno,batchcode,cstudy) " & _
                                                                     " select candidatename,fathername,right(replace(replace(candidatephone,'-',''),' ',''),10),left(rtrim(ltrim(candidatemobile)),10),candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,left(ltrim(rtrim(mailingpin)),10),mothername,right(replace(replace(fatherphone,'-',''),' ',''),10),right(replace(replace(fatheroffphone,'-',''),' ',''),10),left(fatheroffphoneextn,10),left(fathermobile,10),fathermail,right(replace(replace(motherphone,'-',''),' ',''),10),right(replace(replace(motheroffphone,'-',''),' ',''),10),left(motheroffphoneextn,10),left(mothermobile,10),mothermail,left(studid,20),left(enrollmentno,20),left(regno,20),left('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(1).ToString()) & "',80),left('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5).ToString()) & "',10) from sovereign.dbo.studentdetails where enrollmentno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "'", "instab")

                                                        Catch ex As Exception
                                                            MsgBox("Error in updating student detail on exam server.")
                                                            Exit Sub
                                                        End Try

                                                    Else
                                                        tempexam("Delete from batchassociation where eno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "' and batchcode='" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "' and cstudy='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "'", "inst1")
                                                        tempexam("Delete from studentdetailst where eno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "' and batchcode='" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "' and cstudy='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "'", "instb")

                                                    End If
                                                Else
                                                    BAFail = BAFail + 1
                                                End If
                                            Else
                                                BAFail = BAFail + 1
                                            End If

                                        Else
                                            mastersql1("Select enrollmentno, candidatename, cstudycentre from studentdata where enrollmentno = '" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "'", "sdata")
                                            If dsMaster1.Tables(0).Rows.Count > 0 Then
                                                If dsMaster1.Tables(0).Rows(0).Item(2) = MyDataSet.Tables(0).Rows(i).Item(5) Then
                                                    tempsql("Insert into batchassociation(eno,batchcode,cstudy) values('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "','" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "')", "inst1")
                                                    If IsDBNull(MyDataSet.Tables(0).Rows(i).Item(2)) Then
                                                        ' Writes to batchassociation on the linked server by
                                                        ' four-part name through tempsql, with the same
                                                        ' three values as the local insert.
                                                        tempsql("Insert into [203.0.113.10].examinations.dbo.batchassociation(eno,batchcode,cstudy) values('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "','" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "','" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "')", "inst1")
                                                        ' Copies the student's details from studentdetails
                                                        ' into studentdetailst, trimming as it goes. Phone
                                                        ' numbers lose dashes and spaces and keep their last
                                                        ' 10 characters, so "+91 98765-43210" becomes
                                                        ' "9876543210". Mobile numbers and pin codes keep
                                                        ' their first 10 characters, ids keep their first
                                                        ' 20, and the sheet's batch code and centre are cut
                                                        ' to 80 and 10.
                                                        tempsql("Insert into [203.0.113.10].examinations.dbo.studentdetailst(candidatename,fathername,candidatephone,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,mailingpin,mothername,fatherphone,fatheroffphone,fatheroffphoneextn,fathermobile,fathermail,motherphone,motheroffphone,motheroffphoneextn,mothermobile,mothermail,studid,enrollmentno,regno,batchcode,cstudy) " & _
                                                                 " select candidatename,fathername,right(replace(replace(candidatephone,'-',''),' ',''),10),left(rtrim(ltrim(candidatemobile)),10),candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,left(ltrim(rtrim(mailingpin)),10),mothername,right(replace(replace(fatherphone,'-',''),' ',''),10),right(replace(replace(fatheroffphone,'-',''),' ',''),10),left(fatheroffphoneextn,10),left(fathermobile,10),fathermail,right(replace(replace(motherphone,'-',''),' ',''),10),right(replace(replace(motheroffphone,'-',''),' ',''),10),left(motheroffphoneextn,10),left(mothermobile,10),mothermail,left(studid,20),left(enrollmentno,20),left(regno,20),left('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(1).ToString()) & "',80),left('" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5).ToString()) & "',10) from sovereign.dbo.studentdetails where enrollmentno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "'", "instab")

                                                    Else
                                                        ' Removes the linked server's batchassociation row
                                                        ' matching enrollment number, trimmed batch code and
                                                        ' centre before the details insert.
                                                        tempsql("Delete from [203.0.113.10].examinations.dbo.batchassociation where eno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "' and batchcode='" & SqlText(Trim(MyDataSet.Tables(0).Rows(i).Item(1))) & "' and cstudy='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(5)) & "'", "inst1")

                                                        Try
                                                            tempsql("Insert into [203.0.113.10].examinations.dbo.studentdetailst(candidatename,fathername,candidatephone,candidatemobile,candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,mailingpin,mothername,fatherphone,fatheroffphone,fatheroffphoneextn,fathermobile,fathermail,motherphone,motheroffphone,motheroffphoneextn,mothermobile,mothermail,studid,enrollmentno,regno,batchcode,cstudy) " & _
                                                                     " select candidatename,fathername,right(replace(replace(candidatephone,'-',''),' ',''),10),left(rtrim(ltrim(candidatemobile)),10),candidatemailid,mailingaddress1,mailingaddress2,mailingcity,mailingstate,mailingcountry,left(ltrim(rtrim(mailingpin)),10),mothername,right(replace(replace(fatherphone,'-',''),' ',''),10),right(replace(replace(fatheroffphone,'-',''),' ',''),10),left(fatheroffphoneextn,10),left(fathermobile,10),fathermail,right(replace(replace(motherphone,'-',''),' ',''),10),right(replace(replace(motheroffphone,'-',''),' ',''),10),left(motheroffphoneextn,10),left(mothermobile,10),mothermail,left(studid,20),left(enrollmentno,20),left(regno,20),left('SDIT46H2',80),left('11',10) from sovereign.dbo.studentdetails where enrollmentno='" & SqlText(MyDataSet.Tables(0).Rows(i).Item(0).ToString) & "'", "instab")

                                                        Catch ex As Exception
                                                            MsgBox("Error in updating student detail on exam server.")
                                                            Exit Sub
                                                        End Try
                                                    End If
                                                Else
                                                    BAFail = BAFail + 1
                                                End If
                                            Else
                                                BAFail = BAFail + 1
                                            End If
                                        End If
                                    Else
                                        ' Rows from a centre not checked in lstudy are reported
                                        ' one by one and are not counted in BAFail.
                                        MsgBox("Sorry the centre " & MyDataSet.Tables(0).Rows(i).Item(5) & " is not under your control.")
                                    End If
                                Else
                                    ' Shows the raw ENO value and then the 1-based row number; the
                                    ' first data row (i = 0) is reported as record number 1.
                                    MsgBox(MyDataSet.Tables(0).Rows(i).Item(0).ToString)
                                    MsgBox("Sorry, Enrollmentno, Batchcode, Studycentre are mandatory fields for the record number " & (i + 1).ToString)
                                End If
                            Next

                            ' With 10 rows, BAFail 10 gives the failure message, 3 gives the
                            ' partial message and 0 gives "Completed". Rows skipped for missing
                            ' fields or an unchecked centre are not counted, so 2 skipped and 8
                            ' failing still gives the partial message.
                            If BAFail = MyDataSet.Tables(0).Rows.Count Then
                                MsgBox("Batch Association not successfull for " & BAFail & " students.")
                            Else
                                If BAFail >= 1 And BAFail < MyDataSet.Tables(0).Rows.Count Then
                                    MsgBox("Partially successful.  Make sure the Enrollment No(s) is/are correct or the student(s) is/are properly 'Transfered' through Sovereign")
                                Else
                                    MsgBox("Completed")
                                End If

                            End If

                            MyConnection.Close()
                        Else
                            MyConnection.Close()
                            Exit Sub
                        End If
                    End If
                End If
            End With
        Else
            MsgBox("Please select the studycentre and then try to import.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Adjusts the form, then lets xcentrecheck decide access and fill the centre list. The form
    ''' closes itself when access is denied.
    ''' </summary>
    Private Sub Importscr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' Must be set before xcentrecheck, which only ever lowers it to False.
        rights = True
        xcentrecheck()
        If rights = False Then
            MsgBox("Sorry you are not Authorised to Access Student Controls.")
            ' Closing from Load ends the form before it is shown to the user.
            Me.Close()
            Exit Sub
        Else

        End If

    End Sub

    ''' <summary>
    ''' Reads the current user's security row with rights 'BAX' and loads lstudy from it. The row's
    ''' third column holds either "*" for all centres or a comma-separated list of centre codes in
    ''' which "*" acts as a wildcard.
    ''' </summary>
    Private Sub xcentrecheck()
        ' The user id is the first five characters of Form1.regby; shorter text makes Substring
        ' throw. Only the first matching security row is read.
        mastersql1("Select * from security where userid='" & Form1.regby.Text.ToString.Substring(0, 5) & "' and rights='BAX'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            ' "*" alone lists every study centre, ordered by code.
            If dsMaster1.Tables(0).Rows(0).Item(2) = "*" Then
                Dim ex

                ' Each item text is the code, a space and the short name; Button7_Click later cuts
                ' it back to the first two characters.
                mastersql("Select Studycentrecode + ' ' + shortname from studycentres order by studycentrecode", "studys")
                For ex = 0 To dsMaster.Tables(0).Rows.Count - 1
                    lstudy.Items.Add(dsMaster.Tables(0).Rows(ex).Item(0))
                Next
            Else
                ' An empty third column adds no centres, but rights stays True, so the form opens
                ' with an empty list.
                If dsMaster1.Tables(0).Rows(0).Item(2) <> "" Then
                    Dim tcentrecode = ""
                    Dim tcentrecode1 = ""
                    Dim tcentre = ""
                    Dim tcentrecodes = ""
                    Dim ins = 0
                    Dim inslbl = ""
                    Dim inslbls = ""

                    tcentrecode = dsMaster1.Tables(0).Rows(0).Item(2).ToString
                    ' Trailing commas are trimmed and exactly one is appended, so every entry,
                    ' including the last, ends with a comma: "11,2*,," becomes "11,2*" and then
                    ' "11,2*,".
                    tcentrecode = tcentrecode.ToString.TrimEnd(",")
                    tcentrecode = tcentrecode & ","
                    If InStr(tcentrecode, "*") > 0 Or InStr(tcentrecode, ",") > 0 Then
                        ' "*" is turned into the LIKE wildcard "%", so "2*" matches every code
                        ' starting with 2.
                        tcentrecode = Replace(tcentrecode, "*", "%")
                        While InStr(tcentrecode, ",") > 0
                            ' Takes the text before the first comma as the current entry; with
                            ' "11,2%," the first pass gives "11".
                            tcentre = Mid(tcentrecode, 1, InStr(tcentrecode, ",") - 1)

                            ' An entry with no "%" matches that one code; each entry's results are
                            ' appended in code order, so entries that overlap can list a centre
                            ' twice.
                            mastersql("Select Studycentrecode + ' ' + shortname from studycentres  where studycentrecode like '" & tcentre & "' order by studycentrecode", "studys")

                            For ins = 0 To dsMaster.Tables(0).Rows.Count - 1
                                lstudy.Items.Add(dsMaster.Tables(0).Rows(ins).Item(0))
                            Next
                            ' Replace with start 1 and count 1 removes only the first entry and
                            ' its comma: "11,2%," becomes "2%," and then "", which ends the loop.
                            tcentrecode = Replace(tcentrecode, Mid(tcentrecode, 1, InStr(tcentrecode, ",")), "", 1, 1)

                        End While
                    End If
                End If
            End If

        Else
            ' No 'BAX' security row for this user denies access; Load then shows the message and
            ' closes the form.
            rights = False
        End If
    End Sub
    Private Sub Importscr_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Closes the form without importing.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns a cell value into text for embedding between single quotes in the SQL strings above.
    ''' Nothing and DBNull become an empty string, and each single quote is doubled, so O'Neil
    ''' becomes O''Neil. A value that CStr cannot convert throws.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function


End Class
