' Loads one record, keyed by a 13-character number typed on the host collection form, through the
' stored procedure st2015_getfull and shows its first row in this embedded form. Two buttons then
' clear the host's panels and embed a borderless child form into one of its split-container
' panels. The shared fields totdue and cstudy are set just before str15_2 is shown. A child opens
' only when teno holds 13 characters, which a successful lookup in Load supplies.
Imports System.Data.SqlClient

Public Class str15_1
    ''' <summary>
    ''' Filled from Val(tamt.Text), so non-numeric text gives 0 and "250abc" gives 250.
    ''' </summary>
    Public Shared totdue As Integer
    Public Shared cstudy As String
    ''' <summary>
    ''' Open failures are swallowed and the connection is returned anyway; Fill opens a closed
    ''' connection itself, so a failure then surfaces in Load's Try block.
    ''' </summary>
    Private Function openconnection() As SqlConnection
        Dim conobj As New SqlConnection(CN3)
        Try
            conobj.Open()
        Catch ex As Exception

        End Try
        Return conobj
    End Function
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub str15_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pheight = st15collection.SplitContainer1.Panel1.Height
        Dim pwidth = st15collection.SplitContainer1.Panel1.Width
        Dim bordercolor1 = Color.Gainsboro
        Dim bordercolor2 = Color.FromArgb(206, 0, 0)

        ' Panels 1 and 3 become 5-pixel-wide vertical strips and panels 2 and 4 become
        ' 5-pixel-tall horizontal strips, all sized from the host's Panel1.
        Panel1.Size = New Size(5, pheight)
        Panel1.BackColor = bordercolor1
        Panel2.Size = New Size(pwidth, 5)
        Panel2.BackColor = bordercolor1
        Panel3.Size = New Size(5, pheight)
        Panel3.BackColor = bordercolor1
        Panel4.Size = New Size(pwidth, 5)
        Panel4.BackColor = bordercolor1

        Panel5.BackColor = Color.FromArgb(255, 255, 255)
        Panel5.ForeColor = Color.FromArgb(0, 0, 0)
        ' Skips the query when the box still holds "steno" or is not exactly 13 characters long,
        ' e.g. 12 characters. The fields then keep whatever they held, but the buttons below are
        ' still enabled.
        If st15collection.steno.Text <> "steno" And Len(st15collection.steno.Text) = 13 Then

            Dim pay_dt As New DataTable
            Dim pay_cmd As New SqlCommand("st2015_getfull")
            pay_cmd.CommandType = CommandType.StoredProcedure
            pay_cmd.Parameters.Clear()
            Dim pay_param(0) As SqlParameter
            pay_param(0) = New SqlParameter("@eno", SqlDbType.VarChar, 25)
            pay_param(0).Direction = ParameterDirection.Input
            ' The length test above uses the untrimmed text, while the trimmed text is what gets
            ' sent.
            pay_param(0).Value = Trim(st15collection.steno.Text)
            pay_cmd.Parameters.Add(pay_param(0))
            Dim pay_adp = New SqlDataAdapter(pay_cmd)
            pay_cmd.Connection = openconnection()
            Try
                pay_adp.Fill(pay_dt)
                If pay_dt.Rows.Count > 0 Then
                    ' Columns are read by position 0 to 4, and only the first row is used.
                    teno.Text = pay_dt.Rows(0).Item(0).ToString
                    tstudy.Text = pay_dt.Rows(0).Item(1).ToString
                    tsname.Text = pay_dt.Rows(0).Item(2).ToString
                    ttotins.Text = pay_dt.Rows(0).Item(3).ToString
                    tamt.Text = pay_dt.Rows(0).Item(4).ToString
                Else
                    MsgBox("No details found.")
                End If
            Catch ex As Exception
                MsgBox("Error in finding details")
            End Try
            ' Reached on success, on an empty result and after a caught error alike.
            newreg.CloseConnection(pay_cmd.Connection)
        End If
        Button1.Enabled = True
        Button2.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        st15collection.clearpanel12()
        st15collection.clearpanel21()
        st15collection.clearpanel22()
        ' Each button disables the other, so only one child view can be opened per load.
        Button1.Enabled = False
        If Len(teno.Text) = 13 Then
            Dim myform = New str15_2
            myform.TopLevel = False
            st15collection.SplitContainer1.Panel2.Controls.Add(myform)
            myform.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            myform.Dock = DockStyle.Fill
            Try
                ' Shared values are assigned before Show, whose load handling runs synchronously.
                totdue = Val(tamt.Text)
                cstudy = tstudy.Text
                myform.Show()
            Catch ex As Exception
                MsgBox("Error in opening form: " & ex.Message)
            End Try
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        st15collection.clearpanel12()
        st15collection.clearpanel21()
        st15collection.clearpanel22()
        Button2.Enabled = False
        Dim screens() As System.Windows.Forms.Screen = System.Windows.Forms.Screen.AllScreens
        Dim desktopheight = screens(0).Bounds.Height
        Dim desktopwidth = screens(0).Bounds.Width
        ' Uses the first entry of AllScreens; a 1920-pixel-wide screen gives a distance of 1900.
        st15collection.SplitContainer2.SplitterDistance = desktopwidth - 20
        If Len(teno.Text) = 13 Then
            Dim myform = New str15_each
            myform.TopLevel = False
            st15collection.SplitContainer2.Panel1.Controls.Add(myform)
            myform.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            myform.Dock = DockStyle.Fill
            Try
                myform.Show()
            Catch ex As Exception
                MsgBox("Error in opening form: " & ex.Message)
            End Try
        End If
    End Sub
End Class
