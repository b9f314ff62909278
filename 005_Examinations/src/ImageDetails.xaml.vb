' A WPF window for browsing student photos by exam centre, class and batch, and for storing,
' fetching and deleting those photos through stored procedures. On load it fills the class list
' and the centre list; when the class list loses focus it loads that centre and class's batches,
' and the button then lists photo records for the chosen centre and batches in the grid. A
' hyperlink whose NavigateUri text is an enrollment number loads that student's image into the
' picture box. Two background workers share the centres, batches, dpt, dtm and currentcnt fields
' with the UI code.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data
Imports System.Threading.Thread
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Media.Imaging

Public Class ImageDetails
    ''' <summary>
    ''' bw's DoWork handler reads the centres, batches and CC fields and writes dpt, dtm and
    ''' currentcnt.
    ''' </summary>
    Dim WithEvents bw As New System.ComponentModel.BackgroundWorker()
    ''' <summary>
    ''' bw1's DoWork only hands control back to the UI thread to switch the busy indicator on.
    ''' </summary>
    Dim WithEvents bw1 As New System.ComponentModel.BackgroundWorker()
    Dim MyDispatcher = System.Windows.Threading.Dispatcher.CurrentDispatcher
    Dim centres = ""
    Dim batches = ""
    Dim qpcodes = ""
    ''' <summary>
    ''' dpt holds the fn_imagecheck rows from bw_DoWork; dtm holds one student's details and is
    ''' cleared and refilled by each showdetail call.
    ''' </summary>
    Dim dpt As DataTable = New DataTable
    Dim dtm As DataTable = New DataTable
    ''' <summary>
    ''' Set to -1 when the image check returns no rows and to 0 when it returns some, as an index
    ''' into dpt.
    ''' </summary>
    Dim currentcnt As Integer
    Dim CC As Integer

    ''' <summary>
    ''' The enrollment number is the hyperlink's NavigateUri text. When GetImageFromDB returns
    ''' Nothing, the cast yields Nothing and the picture box is cleared.
    ''' </summary>
    Public Sub OnHyperlinkClick(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim link As Documents.Hyperlink = CType(e.OriginalSource, Documents.Hyperlink)
        Dim enrollno As String = link.NavigateUri.OriginalString
        Me.Picturebox1.Source = CType((GetImageFromDB(enrollno, "uspgetimage")), ImageSource)

    End Sub
    Public Function InsertImage(ByRef imgName As String, ByRef storedProc As String) As Boolean
        'Inserting an image into the portfolio
        'imgName => the name of the JPEG image file
        Try
            If IsDBNull(imgName) Then
                MessageBox.Show("Please provide an image to save.")
                Return False
            End If

            Dim myImg As FileInfo = New FileInfo(imgName)

            'Get file size
            Dim bytes As Long = myImg.Length

            Dim connStr As String = fmodule.CN3

            'Open file for binary read
            Using objFile As New FileStream(imgName.Trim, IO.FileMode.Open)

                ' A VB array bound is the upper index, so bytes - 1 gives exactly bytes elements;
                ' a 2048-byte file yields buffer(2047). Files too long for Int32 make
                ' Convert.ToInt32 throw, and that exception is caught below.
                Dim buffer(Convert.ToInt32(bytes - 1)) As Byte

                'Read image and store to buffer
                objFile.Read(buffer, 0, bytes)

                'Insert buffer into datatase
                Using conn As New System.Data.SqlClient.SqlConnection(connStr)
                    Using cmd As New System.Data.SqlClient.SqlCommand

                        conn.Open()
                        cmd.Connection = conn
                        cmd.CommandType = CommandType.StoredProcedure
                        cmd.CommandText = storedProc
                        cmd.Parameters.AddWithValue("@image_data", buffer)

                        Dim tempImgName As String = imgName

                        ' InStr is 1-based, so Substring(InStr(...)) starts just after the
                        ' backslash. The loop repeats until no separator remains: C:\img\A123.jpg
                        ' becomes img\A123.jpg, then A123.jpg.
                        While (InStr(tempImgName, "\") > 0)
                            tempImgName = tempImgName.Substring(InStr(tempImgName, "\"))
                        End While

                        ' Drops the extension, whatever its length: A123.jpg and A123.jpeg become A123.
                        tempImgName = Path.GetFileNameWithoutExtension(tempImgName)

                        ' The file's base name becomes the key, so image files must be named by
                        ' enrollment number for GetImageFromDB to find them later.
                        cmd.Parameters.AddWithValue("@enrollmentno", tempImgName)

                        cmd.ExecuteNonQuery()

                        InsertImage = True
                    End Using
                End Using
            End Using

        Catch ex As SqlException
            ' The message is cut to 120 characters so the box stays short; both branches return
            ' False.
            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)
                InsertImage = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))
                InsertImage = False
            End If
        Catch ex As Exception
            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)
                InsertImage = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))
                InsertImage = False
            End If

        End Try

    End Function
    Public Function GetImageFromDB(ByRef imgName As String, ByRef storedProc As String) As BitmapImage
        'Retrieving an image from the portfolio
        Dim connStr As String = My.Settings.ExamDB

        Dim ms As MemoryStream = Nothing
        Dim renderedImg As BitmapImage = New BitmapImage
        Dim imgHolder As Byte() = Nothing
        Dim dr As SqlDataReader = Nothing

        Try
            Using conn As New SqlConnection(connStr)
                Using cmd As New SqlCommand

                    cmd.Connection = conn
                    cmd.CommandType = CommandType.StoredProcedure

                    cmd.CommandText = storedProc

                    cmd.Parameters.AddWithValue("@enrollmentno", imgName)
                    cmd.Connection.Open()

                    dr = cmd.ExecuteReader

                    While (dr.Read)
                        ' Column 0 is cast straight to Byte(). A DBNull there raises
                        ' InvalidCastException, which the general handler shows and turns into
                        ' Nothing.
                        imgHolder = CType(dr.GetValue(0), Byte())
                        ms = New IO.MemoryStream(imgHolder, 0, imgHolder.Length)
                        renderedImg.BeginInit()
                        renderedImg.StreamSource = ms
                        renderedImg.EndInit()
                    End While
                    ' imgHolder stays Nothing only when the reader returned no rows, and that
                    ' tells the caller the image is missing.
                    If imgHolder Is Nothing Then Return Nothing
                    Return renderedImg

                End Using
            End Using
        Catch ex As SqlException
            MessageBox.Show(ex.ToString)
            Return Nothing
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return Nothing
        End Try
    End Function
    Public Function DeleteImageFromDB(ByRef imgName As String, ByRef storedProc As String) As String
        'Deleting an image from the portfolio
        Dim connStr As String = fmodule.CN3


        Dim ms As MemoryStream = Nothing
        Dim renderedImg As Image = Nothing
        Dim imgHolder As Byte() = Nothing
        Dim dr As SqlDataReader = Nothing

        Try
            Using conn As New SqlConnection(connStr)
                Using cmd As New SqlCommand

                    cmd.Connection = conn
                    cmd.CommandType = CommandType.StoredProcedure

                    cmd.CommandText = storedProc

                    cmd.Parameters.AddWithValue("@image_name", imgName)
                    cmd.Connection.Open()

                    cmd.ExecuteNonQuery()

                End Using
            End Using

            Return "TRUE"
        Catch ex As SqlException
            MessageBox.Show(ex.ToString)
            Return "FALSE"
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return "FALSE"
        End Try
    End Function

    ''' <summary>
    ''' Fills the class list with 5 through 12, then the centre list from ES_getcentres, filtered by
    ''' applicablecentres. Each centre item is the first column's text. Later handlers split it at
    ''' "-" and send the first part as the centre code, so "X01-Name" yields X01.
    ''' </summary>
    Private Sub ImageDetails1_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles ImageDetails1.Loaded


        c1.Items.Clear()

        For index As Int16 = 5 To 12
            c1.Items.Add(index.ToString())
        Next

        Dim dt As New DataTable
        Dim mcmd As New SqlCommand
        Dim mparm(0) As SqlParameter
        mparm(0) = New SqlParameter("@centres", applicablecentres)
        mparm(0).Direction = ParameterDirection.Input
        mparm(0).DbType = DbType.String

        Dim ds = New DBClass.Sovereign
        dt = ds.getSovereignEDataP("ES_getcentres", mparm)
        clcentres.Items.Clear()
        If dt.Rows.Count > 0 Then

            For Each dr As DataRow In dt.Rows

                clcentres.Items.Add(dr(0).ToString)

            Next

        End If

    End Sub

    Private Sub Image_button1_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Image_button1.Click

        Dim dss = New DBClass.Sovereign

        ' Both a centre and a class must be selected. The class gates the query but is not sent to
        ' ES_getphoto.
        If ((clcentres.Items.Count > 0 And Not IsNothing(clcentres.SelectedItem)) And (c1.Items.Count > 0 And Not IsNothing(c1.SelectedItem))) Then
            If (clcentres.SelectedItem.ToString <> "" And c1.SelectedItem.ToString <> "") Then
                Dim dtbatches As New DataTable
                Dim cmd As New SqlCommand
                Dim parm(1) As SqlParameter
                Dim centrecodes = clcentres.SelectedItem.ToString.Split("-")
                parm(0) = New SqlParameter("@centre", centrecodes(0))
                parm(0).Direction = ParameterDirection.Input
                parm(0).DbType = DbType.String
                Dim batchlistx = ""

                ' Selected batches are joined with commas, so B1 and B2 give "B1,B2". With none
                ' selected, @batches is sent as NULL and the procedure decides what that means.
                For Each item As String In clbatch.SelectedItems()

                    batchlistx = batchlistx & Trim(item) & ","

                Next
                batchlistx = batchlistx.TrimEnd(",")

                If batchlistx = "" Then
                    parm(1) = New SqlParameter("@batches", DBNull.Value)
                Else
                    parm(1) = New SqlParameter("@batches", batchlistx)
                End If

                parm(1).Direction = ParameterDirection.Input
                parm(1).DbType = DbType.String

                dtbatches = dss.getSovereignEDataP("ES_getphoto", parm)
                datagrid1.ItemsSource = dtbatches.DefaultView
                label3.Text = "Displaying " & dtbatches.Rows.Count & " records."

            End If
        End If

    End Sub

    ''' <summary>
    ''' Has no Handles clause. It shows the clicked button's name, then its content, in two message
    ''' boxes.
    ''' </summary>
    Private Sub UseThisMethodToLaunchPopup(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim btn As Button = CType(sender, Button)
        MsgBox(btn.Name.ToString)
        MsgBox(btn.Content.ToString)
    End Sub

    Private Sub clcentres_LostFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles clcentres.LostFocus
        Exit Sub
    End Sub

    ''' <summary>
    ''' Searches studentdetailst with CONTAINS over every full-text indexed column for eno, limited
    ''' to rows whose cstudy equals CC; this parameter hides the CC field. The results replace dtm's
    ''' contents. If the connection cannot open, the user is told and dtm keeps its earlier rows.
    ''' </summary>
    Private Sub showdetail(ByVal CC, ByVal eno)
        Dim cnn As SqlConnection = New SqlConnection(fmodule.CN3)

        Try
            cnn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim sqadp As SqlDataAdapter
        Dim dt = New DataTable
        Dim sqlstr = "SELECT * FROM studentdetailst WHERE  CONTAINS((*), @eno)  and cstudy=@cstudy"

        sqadp = New SqlDataAdapter(sqlstr, cnn)
        sqadp.SelectCommand.CommandType = CommandType.Text
        sqadp.SelectCommand.Parameters.AddWithValue("@eno", eno & "")
        sqadp.SelectCommand.Parameters.AddWithValue("@cstudy", CC & "")
        dtm.Clear()
        sqadp.Fill(dtm)

        cnn.Close()

    End Sub

    Private Sub clcentres_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles clcentres.SelectionChanged
        Exit Sub
    End Sub
  
    ''' <summary>
    ''' Queries fn_imagecheck with the current centres and batches into a fresh dpt. When rows come
    ''' back, it loads details for the first row's first column through showdetail and leaves
    ''' currentcnt at 0; otherwise currentcnt stays -1. It runs on a worker thread, so the fields it
    ''' reads must be set before the worker starts.
    ''' </summary>
    Private Sub bw_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw.DoWork
        Dim sqlstr = "SELECT * FROM studentdetailst WHERE  CONTAINS((batchcode,enrollmentno), '" & batches & "')  and cstudy='" & centres & "'"

        Dim cnn As SqlConnection = New SqlConnection(fmodule.CN3)

        Try
            cnn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        dpt = New DataTable
        Dim sqadp As New SqlDataAdapter
        sqadp = New SqlDataAdapter("SELECT * FROM fn_imagecheck (@centres, @batches)", cnn)
        sqadp.SelectCommand.CommandType = CommandType.Text
        sqadp.SelectCommand.Parameters.AddWithValue("@centres", centres & "")
        ' Wraps batches as a quoted prefix term, so B1 becomes "B1*", the full-text form that
        ' matches words starting with B1.
        sqadp.SelectCommand.Parameters.AddWithValue("@batches", """" & batches & "*""")
        sqadp.Fill(dpt)
        cnn.Close()
        currentcnt = -1

        If dpt.Rows.Count > 0 Then
            currentcnt = 0
        End If

        If dpt.Rows.Count > 0 Then
            showdetail(CC, dpt.Rows(0)(0).ToString())
            currentcnt = 0
        End If

    End Sub

    Private Sub bw1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw1.DoWork
        ' Invoke blocks until the UI thread has set IsBusy, because WPF controls can only be
        ' touched on the thread that owns them.
        Me.Dispatcher.Invoke(New Action(Sub() busybar.IsBusy = True))

    End Sub

    Private Sub bw1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw1.RunWorkerCompleted

    End Sub

    Private Sub ImageDetails1_Loaded_1(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub

    ''' <summary>
    ''' Always clears the batch list first, then refills it from ES_getclassbatch for the chosen
    ''' centre code and class. The grid also shows the raw batch rows. Changing the class therefore
    ''' drops any earlier batch selections, so batches must be picked after the class.
    ''' </summary>
    Private Sub c1_LostFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles c1.LostFocus

        clbatch.Items.Clear()

        If ((clcentres.Items.Count > 0 And Not IsNothing(clcentres.SelectedItem)) And (c1.Items.Count > 0 And Not IsNothing(c1.SelectedItem))) Then
            If (clcentres.SelectedItem.ToString <> "" And c1.SelectedItem.ToString <> "") Then

                Dim mbatches As New DataTable
                Dim cmd As New SqlCommand
                Dim parm(1) As SqlParameter
                Dim centrecodes = clcentres.SelectedItem.ToString.Split("-")

                parm(0) = New SqlParameter("@centre", centrecodes(0))
                parm(0).Direction = ParameterDirection.Input
                parm(0).DbType = DbType.String

                parm(1) = New SqlParameter("@class", c1.SelectedItem.ToString)
                parm(1).Direction = ParameterDirection.Input
                parm(1).DbType = DbType.String
                Dim dt = New DBClass.Sovereign
                mbatches = dt.getSovereignEDataP("ES_getclassbatch", parm)
                datagrid1.ItemsSource = mbatches.DefaultView

                If mbatches.Rows.Count > 0 Then

                    For Each dr As Object In mbatches.Rows
                        clbatch.Items.Add(dr.Item(0).ToString)
                    Next

                End If

            End If
        End If
    End Sub

    Private Sub c1_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles c1.SelectionChanged

    End Sub

    Private Sub datagrid1_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles datagrid1.SelectionChanged

    End Sub
End Class
