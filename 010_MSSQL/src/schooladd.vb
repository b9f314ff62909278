''' <summary>
''' Collects a new school's details and inserts them as one row into CLEAN_SCHOOLS. The save handler
''' checks the required fields. It then builds the column list and the matching value list side by
''' side, adding a parameter for each optional field that is filled in. The state, district and post
''' office lists cascade: states load when the form opens, districts load on focus for the chosen
''' state, and post offices load for the chosen state and district. Leaving the post office box
''' looks up its PIN and writes it into the PIN box. After a successful insert, the PIN is copied
''' one character at a time into Vital's sp1 to sp6 boxes and the form closes.
''' </summary>
Public Class schooladd

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' sql1 collects the column names and sql2 the matching SELECT values. Each field must be
    ''' appended to both in the same order, or columns and values no longer line up. Every fragment
    ''' ends with a comma, which the fixed show, id and newentry tail closes.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        Dim sql1 = " INSERT INTO CLEAN_SCHOOLS ("
        Dim sql2 = " SELECT "
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

        ' Name, address, PIN, city and board are compared after trimming, so an entry of only
        ' spaces is rejected here.
        If (Trim(sname.Text) = "" Or Trim(sadd.Text) = "" Or Trim(spin.Text) = "" Or Trim(scity.Text) = "" Or Trim(sboard.Text) = "") Then
            MsgBox("Please fill in Name/Address/City/PIN/Board", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' State is compared without trimming, unlike the fields above.
        If (sstate.Text = "") Then
            MsgBox("Please fill in state.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' PIN is already known to be non-empty, so this test passes only a numeric value of
        ' exactly six characters, such as 560001. The six-box split after the insert depends on
        ' this length.
        If (Trim(spin.Text) <> "") And IsNumeric(Trim(spin.Text)) And (Trim(spin.Text).ToString.Length = 6) Then

            sql1 = sql1 & " schoolpin,"
            sql2 = sql2 & "@schoolpin,"
            cmd.Parameters.AddWithValue("@schoolpin", Trim(spin.Text))
        Else
            MsgBox("Please enter PIN  without space.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Phone is optional, and a non-numeric phone is left out of the row without a message.
        If (Trim(sphone.Text) <> "") And IsNumeric(sphone.Text) Then
            sql1 = sql1 & " Phone,"
            sql2 = sql2 & "@Phone,"
            cmd.Parameters.AddWithValue("@Phone", Trim(sphone.Text))
        End If

        If (Trim(semail.Text) <> "") Then
            ' An address that fails the check is dropped from the row without a message. A valid
            ' one is stored in lower case.
            If (RegexUtilities.IsValidEmail(semail.Text)) Then
                sql1 = sql1 & " email,"
                sql2 = sql2 & "@email,"
                cmd.Parameters.AddWithValue("@email", StrConv(Trim(semail.Text), VbStrConv.Lowercase))
            End If
        End If

        sql1 = sql1 & " schoolname,"
        sql2 = sql2 & "@schoolname,"
        ' Text fields are trimmed and put in proper case, so "st. mary school" is stored as "St.
        ' Mary School".
        cmd.Parameters.AddWithValue("@schoolname", StrConv(Trim(sname.Text), VbStrConv.ProperCase))

        sql1 = sql1 & " schooladdress,"
        sql2 = sql2 & "@schooladdress,"
        cmd.Parameters.AddWithValue("@schooladdress", StrConv(Trim(sadd.Text), VbStrConv.ProperCase))

        ' City and board already passed the required check, so these tests always hold. State is
        ' left out only when it holds nothing but spaces, and country is truly optional.
        If (Trim(scity.Text) <> "") Then
            sql1 = sql1 & " schoolcity,"
            sql2 = sql2 & "@schoolcity,"
            cmd.Parameters.AddWithValue("@schoolcity", StrConv(Trim(scity.Text), VbStrConv.ProperCase))
        End If

        If (Trim(sstate.Text) <> "") Then
            sql1 = sql1 & " schoolstate,"
            sql2 = sql2 & "@schoolstate,"
            cmd.Parameters.AddWithValue("@schoolstate", StrConv(Trim(sstate.Text), VbStrConv.ProperCase))
        End If

        If (Trim(scountry.Text) <> "") Then
            sql1 = sql1 & " schoolcountry,"
            sql2 = sql2 & "@schoolcountry,"
            cmd.Parameters.AddWithValue("@schoolcountry", StrConv(Trim(scountry.Text), VbStrConv.ProperCase))
        End If

        If (Trim(sboard.Text) <> "") Then
            sql1 = sql1 & " board,"
            sql2 = sql2 & "@board,"
            cmd.Parameters.AddWithValue("@board", StrConv(Trim(sboard.Text), VbStrConv.ProperCase))
        End If

        If (Trim(sprincipal.Text) <> "") Then
            sql1 = sql1 & " principalname,"
            sql2 = sql2 & "@principalname,"
            cmd.Parameters.AddWithValue("@principalname", StrConv(Trim(sprincipal.Text), VbStrConv.ProperCase))
        End If

        Try

            Dim strcon As String = My.Settings.schoolregisterConnectionString
            Dim con As System.Data.SqlClient.SqlConnection = New System.Data.SqlClient.SqlConnection
            Dim da As Object
            Dim ds As DataSet

            sql1 = sql1 & " show,id,newentry)"

            ' The new id is max(id) plus one, read by the insert itself under a lock, so two saves
            ' at once cannot take the same id. For example, if max(id) is 41 the row gets id 42;
            ' an empty table gives 1. The show column is set to null and newentry to 'Yes'.
            sql2 = sql2 & "null, isnull(max(id), 0) + 1, 'Yes' from clean_schools with (updlock, holdlock)"

            Dim sql = sql1 & sql2
            ' The connection was just created, so it is never open at this point.
            If con.State = ConnectionState.Open Then con.Close()
            con.ConnectionString = strcon
            con.Open()


            cmd.CommandText = sql
            cmd.Connection = con
            da = New SqlClient.SqlDataAdapter(cmd)
            ds = New DataSet
            ' Filling through a data adapter executes the INSERT ... SELECT on the open
            ' connection.
            da.Fill(ds, "x1")
            con.Close()
            MsgBox("Completed. Please close the Registration screen and restart the registration process.")

            With Vital


                ' Spreads the six-character PIN over six boxes: 560001 gives 5, 6, 0, 0, 0 and 1.
                ' This runs after the insert, so a failure here still shows the insert error even
                ' though the row was saved.
                .sp1.Text = Trim(spin.Text).ToString.Substring(0, 1)
                .sp2.Text = Trim(spin.Text).ToString.Substring(1, 1)
                .sp3.Text = Trim(spin.Text).ToString.Substring(2, 1)
                .sp4.Text = Trim(spin.Text).ToString.Substring(3, 1)
                .sp5.Text = Trim(spin.Text).ToString.Substring(4, 1)
                .sp6.Text = Trim(spin.Text).ToString.Substring(5, 1)
            End With
            Me.Close()
        Catch ex As Exception
            ' Any failure while connecting, inserting or copying lands here, and the form stays
            ' open with its entries intact.
            MsgBox("Error in inserting school details.")
        End Try
    End Sub

    Private Sub schooladd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the state box with state names in alphabetical order when the form opens.
        QuickMod.LoadTableServer("select statename from states order by statename", "tr", sstate)
    End Sub

    Private Sub semail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles semail.TextChanged

    End Sub

    Private Sub spin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles spin.LostFocus

    End Sub

    Private Sub spin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spin.TextChanged

    End Sub


    Private Sub schPO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles schPO.GotFocus
        ' Single quotes in the typed names are doubled so they stay inside the SQL string
        ' literals. The post office list is reloaded on every focus.
        If Trim(sstate.Text) <> "" And Trim(schdist.Text) <> "" Then
            QuickMod.LoadTableClient("Select distinct ltrim(poname) from schoolzones Where district = '" + Replace(Trim(schdist.Text), "'", "''") + "' and state = '" + Replace(Trim(sstate.Text), "'", "''") + "'  order by ltrim(poname)", "poname", schPO)
        Else
            MsgBox("Please select state and district and then try again.")
        End If

    End Sub


    Private Sub schPO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles schPO.LostFocus
        ' Finds the PIN for the chosen post office through its zone code, reading the first row of
        ' dsMaster2's first table after the tempsql call. When several zones match, only that
        ' first PIN is used, and it is still checked for six digits at save time.
        m1.tempsql("select pincode from schzonenames where zonecode in (Select zonecode from schoolzones where poname = '" & Replace(Trim(schPO.Text), "'", "''") & "')", "schzone")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            spin.Text = dsMaster2.Tables(0).Rows(0).Item(0).ToString
        Else
            MsgBox("Sorry! we are not able to identify the zone.")
        End If
    End Sub

    Private Sub schPO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles schPO.SelectedIndexChanged

    End Sub

    Private Sub schdist_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles schdist.GotFocus
        ' District choices are reloaded on each focus for the current state, with quotes escaped
        ' the same way as in the post office query.
        If Trim(sstate.Text) <> "" Then
            'District
            QuickMod.LoadTableClient("Select distinct ltrim(district) from schoolzones Where state = '" + Replace(Trim(sstate.Text), "'", "''") + "' order by ltrim(district)", "schdist", schdist)
        Else
            MsgBox("Please enter the state and try again.")
        End If
    End Sub

    Private Sub schdist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles schdist.SelectedIndexChanged

    End Sub
End Class
