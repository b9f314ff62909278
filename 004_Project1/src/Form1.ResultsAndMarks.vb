' Exam marks handling for the main form: results() turns one student's comma-separated theory,
' practical and paper marks into rows of the performance table, and the menu handlers export marks
' to Excel, fill lists on other forms and open them. All database work goes through con4 with ADO
' recordsets. results() reads the form-level rsresult and rsbatch at their current rows and reuses
' rsper for each lookup, so both must already be open and positioned. Its theory pass must run
' first, because the practical and paper passes only update rows whose subject starts with
' "Paper<n>", and the theory pass is what creates them.
Option Strict Off
Option Explicit On

Imports ADOR
Imports Microsoft.Office.Interop
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits rsresult fields 2, 4 and 3 on commas. Field 2 adds missing subject rows for the
    ''' student under qpcode defaultsccode &amp; "1000.0". Field 4's items go into performance
    ''' column 3 and field 3's into column 4, each matched to "Paper1", "Paper2"… by position.
    ''' </summary>
    Private Sub results()
        Dim theoryp As Object
        Dim paperp As Object
        Dim practicalp As Object

        'takes theory and practical marks
        If Not IsDBNull(rsresult.Fields(2).Value) Then
            theoryp = rsresult.Fields(2).Value
        End If
        ' A trailing comma closes the last item, so each item ends at a comma. A null field leaves
        ' the variable Nothing, which becomes "," and gives one empty item.
        theoryp = theoryp & ","


        If Not IsDBNull(rsresult.Fields(4).Value) Then
            practicalp = rsresult.Fields(4).Value
        End If
        practicalp = practicalp & ","

        If Not IsDBNull(rsresult.Fields(3).Value) Then
            paperp = rsresult.Fields(3).Value
        End If
        paperp = paperp & ","
        Dim com As Object


        Dim J As Object
        Dim A As Object
        Dim place As Object
        Dim place1 As Object
        Dim z As Object
        Dim x As Object
        Dim x1 As Object
        Dim i As Object
        Dim k As Object
        Dim y As Object
        'stores theory marks*
        A = 1
        J = 0
        z = 1
        place = 0
        x = 1
        place1 = 0
        x1 = 1
        i = 1
        k = 1
        y = 1
        ' z marks where the current item starts. For "Maths,Physics," the comma at 6 gives Mid(1,
        ' 5) = "Maths" and sets z to 7, then the comma at 14 gives Mid(7, 7) = "Physics".
        For i = i To Len(theoryp)
            com = Mid(theoryp, i, 1)
            If StrComp(com, ",") = 0 Then
                Dim ins As Object
                ins = Mid(theoryp, z, i - z)
                J = J + 1
                z = i + 1
                ' Empty items, such as from ",," or a null field, add no row and do not advance
                ' the paper number.
                If ins <> "" Then
                    If rsper.State = 1 Then
                        rsper.Close()

                    End If
                    ' The LIKE '%subject' pattern matches any stored subject ending in the item,
                    ' so "Paper1Maths" counts as Maths already being present.
                    rsper.Open("Select * from performance where studentid='" & Replace(rsbatch.Fields(0).Value & "", "'", "''") & "' and qpcode='" & defaultsccode & "1000.0' and subject like '%" & Replace(ins, "'", "''") & "'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
                    ' A row is only inserted when none exists, and A rises only on an insert.
                    ' Paper numbers therefore count the subjects added in this call.
                    If (rsper.EOF = True) Then

                        rsper.AddNew()
                        rsper.Fields(0).Value = defaultsccode & "1000.0"
                        rsper.Fields(1).Value = rsbatch.Fields(0).Value

                        ' The stored subject joins the paper number and name, such as
                        ' "Paper2Physics", and the later passes look rows up by this prefix.
                        rsper.Fields(2).Value = "Paper" & A & ins
                        If Not IsDBNull(rsresult.Fields(13).Value) Then
                            rsper.Fields(7).Value = rsresult.Fields(13).Value
                        End If

                        If Not IsDBNull(rsresult.Fields(0).Value) Then
                            rsper.Fields(8).Value = rsresult.Fields(0).Value

                        End If
                        rsper.Update()
                        A = A + 1

                    End If

                End If
            End If
        Next
        ' Refreshes the recordset left open by the last lookup so that it shows the rows just
        ' added.
        rsper.Requery()


        'stores practical marks
        A = 1
        ' Item k (1-based) of the practical list goes to the row whose subject starts "Paper" & k,
        ' as long as every earlier lookup found a row. A failed lookup does not advance A, so
        ' later items shift onto earlier papers.
        For k = k To Len(practicalp)
            com = Mid(practicalp, k, 1)
            If StrComp(com, ",") = 0 Then
                Dim ins As Object
                ins = Mid(practicalp, x, k - x)

                If rsper.State = 1 Then
                    rsper.Close()
                End If
                Dim f1 As Object
                f1 = "Select * from performance where studentid='" & Replace(rsbatch.Fields(0).Value & "", "'", "''") & "' and qpcode ='" & defaultsccode & "1000.0' and subject like 'Paper" & A & "%'"
                rsper.Open(f1, con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                If rsper.EOF = False Then


                    ' A non-numeric or empty item leaves column 3 unchanged, but the row is still
                    ' updated and A still advances, which keeps later items on their own papers.
                    If IsNumeric(ins) Then
                        rsper.Fields(3).Value = ins
                    End If

                    rsper.Update()
                    A = A + 1
                End If
                place = place + 1
                x = k + 1
            End If
        Next


        ' Closed here; the paper pass reopens rsper for each item, and its State check then finds
        ' it already closed.
        rsper.Close()

        A = 1
        For y = y To Len(paperp)
            com = Mid(paperp, y, 1)
            If StrComp(com, ",") = 0 Then
                Dim ins_prac As Object
                ins_prac = Mid(paperp, x1, y - x1)

                place1 = place1 + 1
                x1 = y + 1

                If rsper.State = 1 Then
                    rsper.Close()
                End If
                rsper.Open("Select * from performance where studentid='" & Replace(rsbatch.Fields(0).Value & "", "'", "''") & "' and qpcode='" & defaultsccode & "1000.0' and subject like 'Paper" & A & "%'", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

                If rsper.EOF = False Then


                    ' Unlike the practical pass, the value is written without a numeric check, so
                    ' an empty item stores an empty string.
                    rsper.Fields(4).Value = ins_prac


                    rsper.Update()
                    A = A + 1
                End If
            End If
        Next


    End Sub
    Public Sub la_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles la.Click
    End Sub
    Public Sub lsd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lsd.Click
    End Sub

    Public Sub mdt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mdt.Click
        Dim strsearch
        ' InputBox returns an empty string on Cancel, so Cancel and blank input both end here.
        strsearch = InputBox("Enter the QP Code", "Exam Details")
        If IsDBNull(strsearch) = True Or strsearch = "" Then
            Exit Sub
        End If
        strsearch = UCase(Trim(strsearch))
        Dim rs As ADOR.Recordset
        Dim i As Object
        i = 1
        rs = New ADOR.Recordset
        ' From here on, a failure in the query, the Excel calls or SaveAs jumps to err_read.
        On Error GoTo err_read
        ' A prefix match: entering "Q1" exports every Qpcode starting with Q1, sorted.
        rs.Open("Select * from marks where Qpcode like '" & Replace(UCase(Trim(strsearch)), "'", "''") & "%' order by Qpcode", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)

        If rs.EOF = True Then
            MsgBox("No data available to copy.")
            Exit Sub
        End If

        Dim xlapp As Object
        Dim field_count As Object
        Dim xlbklst As Object
        Dim xlsheet As Object


        'For Excel, create a spreadsheet type object

        xlapp = CreateObject("Excel.Application")
        xlbklst = xlapp.Workbooks.Add
        xlsheet = xlbklst.Worksheets(1)


        'Add the field names to the spreadsheet
        field_count = rs.Fields.Count


        Dim string1 As String
        ' For input " q1 " the file becomes "<app folder>\download\marksQ1.xls".
        string1 = "\marks" & Trim(strsearch) & ".xls"
        For i = 1 To field_count
            ' Excel cells are 1-based and ADO fields are 0-based, so column i takes the name of
            ' field i - 1.
            xlsheet.Cells(1, i).Value = rs.Fields(i - 1).Name


        Next


        'Throw the query result into the spreadsheet starting at A2
        xlsheet.Range("A2").CopyFromRecordset(rs)


        ' Errors from Quit do not reach err_read.
        xlbklst.SaveAs(My.Application.Info.DirectoryPath & "\download" & string1)
        ' The workbook is already saved, so a failure while closing Excel is ignored rather than
        ' reported.
        On Error Resume Next

        xlapp.Quit()
        ' Cleared so that a later jump to err_read does not try to quit this instance a second
        ' time.
        xlapp = Nothing
        ' A second, visible Excel instance reopens the saved file for the user, while the hidden
        ' one used for building it has been shut down.
        Dim xwp As New Microsoft.Office.Interop.Excel.Application
        On Error GoTo err_read
        xwp.Workbooks.Open(My.Application.Info.DirectoryPath & "\download" & string1)
        xwp.Visible = True
        xwp = Nothing

        Exit Sub


err_read:
        If (Err.Number <> 0) Then
            MsgBox("Error in opening " & Err.Source & Err.Description)
        End If
        If xlapp IsNot Nothing Then
            ' Alerts are turned off so that the unsaved-workbook prompt cannot block Quit after a
            ' failure.
            xlapp.DisplayAlerts = False
            xlapp.Quit()
            xlapp = Nothing
        End If
    End Sub

    Private Sub MEE_Click()
    End Sub


    Public Sub mema_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mema.Click
        ' BD is set before the query, so it changes even when no batches exist and Form38 is not
        ' shown.
        BD = True
        Dim rs As ADOR.Recordset
        rs = New ADOR.Recordset
        rs.Open("Select distinct batchcode from batchassociation", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            MsgBox("Sorry, No Batch Details available.")
            Exit Sub
        End If
        ' Cleared first so that opening the form again does not duplicate codes; null batch codes
        ' are skipped.
        Form38.Combo1.Items.Clear()
        While rs.EOF = False


            If Not IsDBNull(rs.Fields(0).Value) Then
                Form38.Combo1.Items.Add(rs.Fields(0).Value)
            End If


            rs.MoveNext()


        End While
        Form38.Show()
    End Sub

    Public Sub meme_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles meme.Click
        ' Identical to mema_Click apart from setting BD to False.
        BD = False
        Dim rs As ADOR.Recordset
        rs = New ADOR.Recordset
        rs.Open("Select distinct batchcode from batchassociation", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            MsgBox("Sorry, No Batch Details available.")
            Exit Sub
        End If
        Form38.Combo1.Items.Clear()
        While rs.EOF = False


            If Not IsDBNull(rs.Fields(0).Value) Then
                Form38.Combo1.Items.Add(rs.Fields(0).Value)
            End If


            rs.MoveNext()


        End While
        Form38.Show()
    End Sub
    Private Sub mn_Click()
        ' Sends a fixed test message through Outlook straight away, with no draft shown.
        Dim a As Microsoft.Office.Interop.Outlook.Application
        Dim mailobj As Microsoft.Office.Interop.Outlook.MailItem
        a = CreateObject("Outlook.Application")
        mailobj = a.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)
        With mailobj
            .To = "examiner@mail.example"
            .Subject = "TESTING MAIL"
            .Body = "HELLO WORLD"
            .Send()
        End With

    End Sub

    Public Sub mnuEditStudent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditStudent.Click
    End Sub
    Private Sub mnuPublish_Click()
    End Sub

    Public Sub mst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mst.Click
        Dim rs As ADOR.Recordset

        rs = New ADOR.Recordset
        ' A client-side cursor reads the whole grouped result, which gives one sorted entry per
        ' qpcode.
        rs.CursorLocation = ADOR.CursorLocationEnum.adUseClient
        rs.Open("Select qpcode from markingscheme group by qpcode order by qpcode", con4, ADOR.CursorTypeEnum.adOpenDynamic, ADOR.LockTypeEnum.adLockOptimistic)
        If rs.EOF = True Then
            MsgBox("Marking Scheme is Empty.")
        Else

            ' Only cleared when codes exist; with an empty scheme the old list items remain.
            Form4.Text1.Items.Clear()

            While rs.EOF = False


                Form4.Text1.Items.Add(rs.Fields(0).Value)
                rs.MoveNext()

            End While
        End If
        ' Form4 opens in both cases, including after the empty-scheme message.
        Form4.Show()

    End Sub
    Public Sub mt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mt.Click
        ' Opens Form9 with no setup beforehand.
        Form9.Show()
    End Sub
    Public Sub nsr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles nsr.Click
    End Sub
End Class
