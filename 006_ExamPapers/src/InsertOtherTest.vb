' Inserts one row into the Papers table from the values entered on this form, and fills the
' centre-code list when the form loads. Load takes the centre codes from the main form's text box,
' either by splitting a comma list or by querying every study centre. The insert runs only once a
' code is chosen. Each date picker's ValueChanged handler copies its date into a paired text box.
' The insert handler then writes NULL for any column whose text box is empty, and the picker's
' value otherwise.
Imports System.Data.SqlClient
Public Class InsertOtherTest

    ''' <summary>
    ''' Holds the INSERT text built by the click handler; it is rebuilt from scratch on each click.
    ''' </summary>
    Dim st As String
    Dim con As SqlConnection = New SqlConnection
    Dim cmd As SqlCommand = New SqlCommand
    Dim ds As DataSet = New DataSet
    Dim da As SqlDataAdapter = New SqlDataAdapter
    ''' <summary>
    ''' Shared connection string read from application settings, used by both the insert and the
    ''' centre lookup on load.
    ''' </summary>
    Public Shared ReadOnly conn1 As String = My.Settings.Sovereign

    Private Sub cmdInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInsert.Click
        Dim i As Integer
        ' The insert runs only when CentreChecking returns 1; any other value makes the click do
        ' nothing.
        i = CentreChecking(cmbCC.Text)
        If i = 1 Then
            If cmbCC.Text <> "" Then
                ' The VALUES list is built piece by piece so its order matches the column list.
                ' Each date slot becomes either a parameter or NULL. The non-date parameters that
                ' follow a date (@Validator, @CentCode and the two descriptions) are appended in
                ' both branches, so neither path drops them.
                st = "Insert Into Papers(Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV,CentCode,DOInsert,ScheduleDatOfExam,DescripAuthor,DescripValidator) Values (@Lot,@Class,@ProgramType,@PaperType,@TestNo,@Subject,@Author"
                ' The text box works only as a flag: it is filled when the paired picker changes,
                ' so an untouched picker leaves it empty and the column gets NULL. For example, if
                ' only the due date was picked, @DueDOS is used and the allotment and actual dates
                ' become NULL.
                If txtDAA.Text <> "" Then
                    st = st & ",@DatofAllot"
                Else
                    st = st & ",NULL"
                End If
                If txtDDOS.Text <> "" Then
                    st = st & ",@DueDOS"
                Else
                    st = st & ",NULL"
                End If
                If txtADOS.Text <> "" Then
                    st = st & ",@ActDOS,@Validator"
                Else
                    st = st & ",NULL,@Validator"
                End If
                If txtDAV.Text <> "" Then
                    st = st & ",@DatOfAllotV"
                Else
                    st = st & ",NULL"
                End If
                If txtDDOSV.Text <> "" Then
                    st = st & ",@DueDOSV"
                Else
                    st = st & ",NULL"
                End If
                If txtADOSV.Text <> "" Then
                    st = st & ",@ActDOSV,@CentCode"
                Else
                    st = st & ",NULL,@CentCode"
                End If
                If txtDOI.Text <> "" Then
                    st = st & ",@DOInsert"
                Else
                    st = st & ",NULL"
                End If
                If txtSDE.Text <> "" Then
                    st = st & ",@ScheduleDatOfExam,@DescripAuthor,@DescripValidator)"
                Else
                    st = st & ",NULL,@DescripAuthor,@DescripValidator)"
                End If

                ' A fresh connection, data set and adapter are made on each click, so parameters
                ' from an earlier insert are not carried over.
                con = New SqlConnection
                con.ConnectionString = conn1
                ds = New DataSet
                da = New SqlDataAdapter(st, con)
                ' Every parameter is added whether or not the statement uses it. The date
                ' parameters take the picker values formatted as yyyy-MM-dd, not the dd-MMM-yyyy
                ' text shown in the boxes.
                With da.SelectCommand.Parameters
                    .AddWithValue("@Lot", txtBL.Text)
                    .AddWithValue("@Class", cmbCls.Text)
                    .AddWithValue("@ProgramType", txtPrT.Text)
                    .AddWithValue("@PaperType", txtPT.Text)
                    .AddWithValue("@TestNo", txtTN.Text)
                    .AddWithValue("@Subject", cmbSub.Text)
                    .AddWithValue("@Author", txtAut.Text)
                    .AddWithValue("@DatofAllot", Format(DAA.Value, "yyyy-MM-dd"))
                    .AddWithValue("@DueDOS", Format(DDOS.Value, "yyyy-MM-dd"))
                    .AddWithValue("@ActDOS", Format(ADOS.Value, "yyyy-MM-dd"))
                    .AddWithValue("@Validator", txtVal.Text)
                    .AddWithValue("@DatOfAllotV", Format(DAV.Value, "yyyy-MM-dd"))
                    .AddWithValue("@DueDOSV", Format(DDOSV.Value, "yyyy-MM-dd"))
                    .AddWithValue("@ActDOSV", Format(ADOSV.Value, "yyyy-MM-dd"))
                    .AddWithValue("@CentCode", cmbCC.Text)
                    .AddWithValue("@DOInsert", Format(DOI.Value, "yyyy-MM-dd"))
                    .AddWithValue("@ScheduleDatOfExam", Format(SDE.Value, "yyyy-MM-dd"))
                    .AddWithValue("@DescripAuthor", txtAD.Text)
                    .AddWithValue("@DescripValidator", txtVD.Text)
                End With
                con.Open()
                ' Fill executes the statement through the adapter's SelectCommand, which is how
                ' the INSERT reaches the server; an exception here skips Close and the success
                ' message.
                da.Fill(ds, "Papers")
                con.Close()
                MsgBox("Success")

            Else
                ' Reached when CentreChecking returned 1 but no centre code is selected.
                MsgBox("Please select your centre code.")
                cmbCC.Focus()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Each ValueChanged handler mirrors its picker into the paired text box so the insert can tell
    ''' a chosen date from an untouched one.
    ''' </summary>
    Private Sub DDOS_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DDOS.ValueChanged
        txtDDOS.Text = Format(DDOS.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub ADOS_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADOS.ValueChanged
        txtADOS.Text = Format(ADOS.Value, "dd-MMM-yyyy")
    End Sub


    Private Sub DDOSV_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DDOSV.ValueChanged
        txtDDOSV.Text = Format(DDOSV.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub ADOSV_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADOSV.ValueChanged
        txtADOSV.Text = Format(ADOSV.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub DAA_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAA.ValueChanged
        txtDAA.Text = Format(DAA.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub DAV_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAV.ValueChanged
        txtDAV.Text = Format(DAV.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub DOI_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DOI.ValueChanged
        txtDOI.Text = Format(DOI.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub SDE_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SDE.ValueChanged
        ' The same pattern applies to the scheduled exam date, which decides whether
        ' @ScheduleDatOfExam or NULL is inserted.
        txtSDE.Text = Format(SDE.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub InsertOtherTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty centre code leaves the list empty. "*" loads every centre from the database.
        ' Anything else is split on commas and trimmed, so "A1, B2" gives "A1" and "B2".
        If Mainfrm.txtCC.Text <> "" Then
            If Mainfrm.txtCC.Text <> "*" Then
                Dim words As String()
                Dim i As Integer
                Dim lookUpCC As String = Mainfrm.txtCC.Text
                words = lookUpCC.Split(New Char() {","c})
                ' UBound gives the last index, so every piece is added, including an empty entry
                ' when the list ends with a comma, as in "A1,".
                For i = 0 To UBound(words)
                    cmbCC.Items.Add(words(i).Trim)
                Next i
            Else
                Dim conn2 As SqlConnection = New SqlConnection
                conn2.ConnectionString = conn1
                Dim cmd2 As SqlCommand
                Dim MyDataReader As SqlDataReader

                Dim sqltext As String
                ' Distinct makes each centre code appear once in the list; each code is trimmed
                ' before it is added.
                sqltext = "select distinct studycentrecode from studycentres"

                cmd2 = New SqlCommand(sqltext, conn2)
                conn2.Open()
                ' Call ExecuteReader method of command object to
                ' retrieve records.
                MyDataReader = cmd2.ExecuteReader()
                ' Read retrieves one record at a time. The first
                ' column of each record is added to the centre
                ' code list on the form.
                If MyDataReader.HasRows Then
                    Do While MyDataReader.Read()
                        cmbCC.Items.Add(MyDataReader.Item(0).ToString.Trim)
                    Loop
                End If
                conn2.Close()
            End If
        End If

    End Sub
End Class
