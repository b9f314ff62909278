Imports System.Data.OleDb
Partial Public Class axis
    Inherits System.Windows.Forms.Form

    Dim dsClient1 As New System.Data.DataSet
    Dim conClient1 As New OleDb.OleDbConnection
    Dim daClient1 As New OleDb.OleDbDataAdapter
    Dim sqlClient1 As OleDb.OleDbCommand
    Dim strFileName As String
    ''' <summary>
    ''' Field name for the current lookup, set from itemFields or itemFields4 by the ListBox1 and
    ''' ListBox4 handlers. It also serves as the For Each variable in TextBox1_TextChanged and
    ''' TextBox9_TextChanged, so after either loop it holds the last selected field.
    ''' </summary>
    Dim item As String
    ''' <summary>
    ''' Number of axis bank rows matched by the ListBox1 selection when there are several; it is 0
    ''' after a single match or none.
    ''' </summary>
    Dim rcnt1 As Object
    ''' <summary>
    ''' Runs parallel to ListBox1.Items: entry n holds the field name whose lookup produced item n,
    ''' so a selected value can be searched in the right column.
    ''' </summary>
    Dim itemFields As New System.Collections.Generic.List(Of String)
    Dim strfilenamep As String
    ''' <summary>
    ''' Row count of the last sheet read, set just before the import confirmation.
    ''' </summary>
    Dim tcount As Object

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents tfna As System.Windows.Forms.TextBox
    Friend WithEvents tfno As System.Windows.Forms.TextBox
    Friend WithEvents ttdt As System.Windows.Forms.TextBox
    Friend WithEvents tbid As System.Windows.Forms.TextBox
    Friend WithEvents tslip As System.Windows.Forms.TextBox
    Friend WithEvents tamt As System.Windows.Forms.TextBox
    Friend WithEvents ttid As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Picks an .xls file, reads sheet1 through Jet OLE DB and checks that it has exactly the nine
    ''' headers in ws1. After a Yes/No confirmation showing the row count, each sheet row is looked
    ''' up by form number in axisbank and added only when no row has that number.
    ''' </summary>
    Private Sub insertaxis()
        Dim var1 As Integer = 0
        Dim rcnt As Object = 0
        Dim msg As Object = ""
        ' Used from index 1: ws1(1) to ws1(9) are the nine headers in the required order and index
        ' 0 stays empty, so sheet column i is checked against ws1(i + 1).
        Dim ws1(50) As Object
        ws1(1) = "BR ID"
        ws1(2) = "TRAN TYPE"
        ws1(3) = "TRAN ID"
        ws1(4) = "TRAN DATE"
        ws1(5) = "AMOUNT"
        ws1(6) = "FORM NUMBER"
        ws1(7) = "FORM NAME"
        ws1(8) = "PAY IN SLIP NUMBER"
        ws1(9) = "SC/ST FLAG"

        Dim OpenFile As New OpenFileDialog

        With OpenFile
            .InitialDirectory = "C:\"
            .DefaultExt = "*.xls"
            .Filter = "xls(*.xls)|*.xls"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.strFileName = .FileName
                strfilenamep = Me.strFileName
                If Me.strFileName <> "" Then
                    ' == OPEN EXCEL CONNECTION ==
                    conClient1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Me.strFileName & ";Extended Properties=""Excel 8.0;HDR=Yes"""
                    conClient1.Open()
                    Try
                        ' With HDR=Yes the first sheet row supplies the column names, and these
                        ' are what the header check compares.
                        sqlClient1 = New OleDb.OleDbCommand("Select * from [sheet1$]", conClient1)
                        daClient1.SelectCommand = Me.sqlClient1
                        dsClient1.Clear()
                        daClient1.Fill(dsClient1, "sheet1")
                    Catch ex As Exception
                        MessageBox.Show(" Sheet Name should be sheet1.")
                        conClient1.Close()
                        Exit Sub
                    End Try
                    ' Only exactly nine columns pass; more or fewer go to the message about excess
                    ' columns.
                    If dsClient1.Tables(0).Columns.Count = 9 Then
                        For i As Object = 0 To 8 Step 1
                            ' Names are compared exactly, so "Form Number" in the sixth column
                            ' fails against "FORM NUMBER".
                            If dsClient1.Tables(0).Columns.Item(i).ToString <> ws1(i + 1) Then
                                MsgBox("The column number " & (i + 1).ToString & " should be " & ws1(i + 1))
                                conClient1.Close()
                                Exit Sub
                            End If
                        Next
                        tcount = dsClient1.Tables(0).Rows.Count
                        Dim Message, Title, Response, MyString
                        Message = " Are you going to import " & dsClient1.Tables(0).Rows.Count & " records? " & _
                  "If the number shown is greater than the number of records you are intended to import. " & _
                  "Please open the sheet, delete the unwanted rows and columns and then retry."
                        ' Answering No ends the import with the blank-rows message, and no row is
                        ' written.
                        Response = MsgBox(Message, MsgBoxStyle.YesNo)
                        If Response = vbYes Then
                            For i As Object = 0 To dsClient1.Tables(0).Rows.Count - 1

                                connectMasterDatabase12()


                                ' Sheet column 5 holds FORM NUMBER. OLE DB binds ? placeholders by
                                ' position, so the parameter name is not matched against anything.
                                sqlClient = New OleDb.OleDbCommand("Select * from axisbank where [formnumber]= ?", conMaster12)
                                sqlClient.Parameters.AddWithValue("@formnumber", Convert.ToString(dsClient1.Tables(0).Rows(i)(5)))
                                daMaster12 = New OleDb.OleDbDataAdapter
                                daMaster12.SelectCommand = sqlClient
                                ' Clear and Reset drop the previous lookup's rows and schema, so
                                ' Tables(0) holds only this form number's matches.
                                dsMaster12.Clear()
                                dsMaster12.Reset()
                                daMaster12.Fill(dsMaster12, "axiscopy")

                                ' A match only shows a message, and the loop moves on. Because
                                ' each new row is written before the next lookup, a form number
                                ' repeated within the sheet is caught on its second occurrence.
                                If dsMaster12.Tables(0).Rows.Count > 0 Then
                                    MsgBox("Form number " & dsClient1.Tables(0).Rows(i)(5) & " already exists in the Database Please check.")

                                Else
                                    Dim bname = Form1.regby.Text
                                    ' The command builder derives the insert from this select on
                                    ' axisbank, and Update uses it below.
                                    cmdBuilderClient = New OleDb.OleDbCommandBuilder(daMaster12)
                                    dsrMaster = dsMaster12.Tables("axiscopy").NewRow
                                    ' Sheet columns 0 to 8 go to the same positions of the new
                                    ' row, so axisbank's first nine columns must follow the sheet
                                    ' order. TRAN DATE (column 3) is stored as text, e.g. 5 March
                                    ' 2021 becomes "2021-03-05". A null cell leaves its column
                                    ' unset.
                                    For k As Object = 0 To 8 Step 1

                                        If k = 3 Then

                                            If Not IsDBNull(dsClient1.Tables(0).Rows(i).Item(k)) Then
                                                dsrMaster.Item(k) = Convert.ToDateTime(dsClient1.Tables(0).Rows(i).Item(k)).ToString("yyyy-MM-dd")

                                            End If
                                        Else

                                            If Not IsDBNull(dsClient1.Tables(0).Rows(i).Item(k)) Then
                                                dsrMaster.Item(k) = dsClient1.Tables(0).Rows(i).Item(k)
                                            End If
                                        End If
                                        ' Columns 9 and 10 receive Form1.regby's text and the
                                        ' current time as yyyy-MM-dd HH:mm:ss. They are assigned
                                        ' on every pass, and the last pass's values are the ones
                                        ' written.
                                        dsrMaster(9) = Form1.regby.Text
                                        dsrMaster(10) = Format(Now, "yyyy-MM-dd HH:mm:ss")
                                    Next
                                    dsMaster12.Tables("axiscopy").Rows.Add(dsrMaster)
                                    ' Each row is written by its own Update call, before the next
                                    ' sheet row is looked up.
                                    daMaster12.Update(dsMaster12, "axiscopy")

                                End If

                                var1 = 99

                            Next
                            conClient1.Close()
                            ListBox1.Visible = True
                            MsgBox("Import completed.")


                        Else
                            MsgBox("Plese delete the blank rows at the end of the data.")
                            conClient1.Close()
                            Exit Sub
                        End If
                    Else
                        MsgBox("Please delete the excess number of columns.")
                        conClient1.Close()
                        Exit Sub
                    End If

                End If
            End If
        End With

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Both search panels are hidden while the import runs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox4.Visible = False
        GroupBox5.Visible = False
        insertaxis()
    End Sub

    ''' <summary>
    ''' Looks up axisbank rows for the selected value in the field recorded for it. A single match
    ''' fills the detail boxes, and several matches enable Button13 to Button16 for stepping through
    ''' them.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        If ListBox1.Text <> "" Then
            ' When the index is out of range, item keeps its earlier value, such as the last field
            ' from the TextBox1 loop.
            If ListBox1.SelectedIndex >= 0 AndAlso ListBox1.SelectedIndex < itemFields.Count Then
                item = itemFields(ListBox1.SelectedIndex)
            End If

            ' INSERTON is compared by its date part in style 23 (yyyy-mm-dd), and the selected
            ' text must parse as a date.
            If InStr(item, "INSERTON") > 0 Then
                temppub13("select * from axisbank where convert(varchar(10),[INSERTON],23) = '" & Convert.ToDateTime(ListBox1.Text).ToString("yyyy-MM-dd") & "'", "show1")

            Else

                ' item goes inside brackets as a column name, and single quotes in the value are
                ' doubled to keep one string literal.
                temppub13("select * from axisbank where [" & item & "] = '" & Replace(ListBox1.Text, "'", "''") & "'", "show1")
            End If

            rcnt1 = 0
            ' The result is read from dsMaster13.Tables(0) after temppub13 runs.
            If dsMaster13.Tables(0).Rows.Count = 1 Then
                Button13.Enabled = False
                Button14.Enabled = False
                Button15.Enabled = False
                Button16.Enabled = False
                ClearBankRow()
                ' Columns are read by position in the order insertaxis writes them (0 BR ID, 2
                ' TRAN ID, 3 TRAN DATE, 4 AMOUNT, 5 FORM NUMBER, 6 FORM NAME, 7 PAY IN SLIP
                ' NUMBER). Positions 1 and 8 are not shown.
                If Not IsDBNull(dsMaster13.Tables(0).Rows(0)(0)) Then
                    tbid.Text = dsMaster13.Tables(0).Rows(0)(0)
                End If
                If Not IsDBNull(dsMaster13.Tables(0).Rows(0)(2)) Then
                    ttid.Text = dsMaster13.Tables(0).Rows(0)(2)
                End If
                If Not IsDBNull(dsMaster13.Tables(0).Rows(0)(3)) Then
                    ttdt.Text = dsMaster13.Tables(0).Rows(0)(3)
                End If
                If Not IsDBNull(dsMaster13.Tables(0).Rows(0)(4)) Then
                    tamt.Text = dsMaster13.Tables(0).Rows(0)(4)
                End If
                If Not IsDBNull(dsMaster13.Tables(0).Rows(0)(5)) Then
                    tfno.Text = dsMaster13.Tables(0).Rows(0)(5)
                End If
                If Not IsDBNull(dsMaster13.Tables(0).Rows(0)(6)) Then
                    tfna.Text = dsMaster13.Tables(0).Rows(0)(6)
                End If
                If Not IsDBNull(dsMaster13.Tables(0).Rows(0)(7)) Then
                    tslip.Text = dsMaster13.Tables(0).Rows(0)(7)


                End If
            ElseIf dsMaster13.Tables(0).Rows.Count > 1 Then
                ' The count lets Button13 to Button16 step through the matching rows.
                rcnt1 = dsMaster13.Tables(0).Rows.Count
                tbid.Text = ""

                ttid.Text = ""
                ttdt.Text = ""
                tamt.Text = ""
                tfno.Text = ""
                tfna.Text = "More than one record matches the condition"
                tslip.Text = ""
                Button13.Enabled = True
                Button14.Enabled = True
                Button15.Enabled = True
                Button16.Enabled = True


            Else
                Button13.Enabled = False
                Button14.Enabled = False
                Button15.Enabled = False
                Button16.Enabled = False
                tbid.Text = ""

                ttid.Text = ""
                ttdt.Text = ""
                tamt.Text = ""
                tfno.Text = ""
                tfna.Text = "No data found."
                tslip.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' For each field selected in ListBox2, LoadTableServerax1 adds values to ListBox1, and
    ''' itemFields is padded to the new item count with that field. If field A adds 3 items and
    ''' field B adds 2, itemFields becomes A, A, A, B, B.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If ListBox2.SelectedItems.Count > 0 Then

            If Trim(TextBox1.Text) <> "" Then

                ListBox1.Visible = True
                ListBox1.Items.Clear()
                itemFields.Clear()

                For Each item In ListBox2.SelectedItems
                    LoadTableServerax1(item, "sheet1", ListBox1)
                    Do While itemFields.Count < ListBox1.Items.Count
                        itemFields.Add(item)
                    Loop
                Next

            Else
                ListBox1.Items.Clear()
                ListBox1.Visible = False
            End If
        Else


            ' Typing with no field selected only shows this message and leaves ListBox1 as it was.
            MsgBox("Please select the field name(s) first.")

        End If

    End Sub

    ''' <summary>
    ''' Button2 shows the first matching application.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        arec = 0
        showapp()
    End Sub

    ''' <summary>
    ''' A new field selection clears the typed value and the result list, since the listed values
    ''' were tied to the earlier fields.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        TextBox1.Text = ""
        ListBox1.Items.Clear()
        ListBox1.Visible = False


    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' At the first row (arec 0) nothing changes.
        If arec >= 1 Then
            arec = arec - 1
            showapp()
        End If
    End Sub

    ''' <summary>
    ''' Works as TextBox1_TextChanged does, but for applications: ListBox3 supplies the fields,
    ''' ListBox4 receives the values and itemFields4 tags them.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If ListBox3.SelectedItems.Count > 0 Then

            If Trim(TextBox9.Text) <> "" Then

                ListBox4.Visible = True
                ListBox4.Items.Clear()
                itemFields4.Clear()

                For Each item In ListBox3.SelectedItems
                    LoadTableServerax2(item, "sheet1", ListBox4)
                    Do While itemFields4.Count < ListBox4.Items.Count
                        itemFields4.Add(item)
                    Loop
                Next

            Else
                ListBox4.Items.Clear()
                ListBox4.Visible = False
            End If
        Else
            MsgBox("Please select the field name(s) first.")

        End If

    End Sub


    ''' <summary>
    ''' Lists the distinct values of field sqlst in aapps that contain TextBox9's text, adding each
    ''' to dg. Date values are shown in long date form. The function returns "OK" on every path that
    ''' completes.
    ''' </summary>
    Public Function LoadTableServerax2(ByVal sqlst, ByVal tn, ByVal dg) As String

        If InStr(sqlst, "DATEREGD") > 0 Then
            ' DATEREGD is matched against its style-112 text (yyyymmdd), so typing "0315" finds
            ' dates in March 15. It is listed in style 100 cut to 11 characters, which keeps the
            ' month, day and year.
            temppub11("select distinct convert(varchar(11),[DATEREGD],100) from aapps where convert(varchar,[DATEREGD],112) like '%" & Replace(TextBox9.Text, "'", "''") & "%'", tn)

        Else

            temppub11("select distinct [" & sqlst & "] from aapps where [" & sqlst & "] like '%" & Replace(TextBox9.Text, "'", "''") & "%'", tn)

        End If

        dg.text = ""
        Dim i As Integer = 0

        For i = 0 To dsMaster11.Tables(tn).rows.count - 1
            ' Any value that IsDate accepts is shown as a long date, so ListBox4's date lookup
            ' depends on Convert.ToDateTime parsing that text back.
            If IsDate(dsMaster11.Tables(tn).Rows(i).Item(0)) Then
                dg.Items.Add(Format(dsMaster11.Tables(tn).Rows(i).Item(0), "long date"))
            Else

                dg.Items.Add(dsMaster11.Tables(tn).Rows(i).Item(0))
            End If
        Next


        Return "OK"

    End Function

    ''' <summary>
    ''' Works as ListBox2_SelectedIndexChanged does: a new field choice clears TextBox9 and hides
    ''' ListBox4.
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        TextBox9.Text = ""
        ListBox4.Items.Clear()
        ListBox4.Visible = False


    End Sub
End Class
