' Main window of an examinations desktop application. Most handlers open another window with Show
' and return at once, so several windows can be open side by side. The template view rebuilds a
' shared grid of controls and fills a data grid from fn_template. The image section walks a chosen
' folder and sends each file's bytes to a stored procedure, keyed by the file name without folders
' or extension. GetImageFromDB goes the other way and writes stored image bytes to disk. Closing
' this window ends the whole process.
Imports System.Data
Imports System.Data.DataRow
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Controls
Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Media
Imports System.Windows.Media.Media3D
Imports System.Windows.Documents
Imports System.ComponentModel
Imports System.Windows.Media.Imaging
Imports System.Windows.Markup
Imports Forms = System.Windows.Forms
Imports System.Drawing
Imports Drawing = System.Drawing

Partial Public Class Window1

    ''' <summary>
    ''' Kept as fields, not locals, so the template view reuses the same grid, text box and data
    ''' grid on every click. bTemplate_view_click removes each one from its parent before adding it
    ''' again, because a WPF element that is already in a panel cannot be added to another.
    ''' </summary>
    Dim g As New Grid
    Dim t As New TextBox
    Dim dg As Microsoft.Windows.Controls.DataGrid = New Microsoft.Windows.Controls.DataGrid
    Dim clclass As New ListBox
    Dim cllevel As New ListBox
    Dim clsubject As New ListBox

    Dim page1visted = 0
    Dim page2visted = 0
    Dim page3visted = 0
    Dim page4visted = 0
    Dim pagefinal_visited = 0
    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to this worker. DoWork is empty, so any run
    ''' finishes at once and RunWorkerCompleted shows "Completed..".
    ''' </summary>
    Dim WithEvents backgroundworker1 As New System.ComponentModel.BackgroundWorker

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backgroundworker1.DoWork

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundworker1.RunWorkerCompleted
        MessageBox.Show("Completed..")
    End Sub
    ''' <summary>
    ''' Opens a separate half-transparent 500 by 500 window with Show, so the call returns at once
    ''' and does not block the caller.
    ''' </summary>
    Private Sub showmywindow()
        Dim win2 As New Window
        win2.Width = 500
        win2.Height = 500
        win2.Name = "Busy Window"
        win2.Opacity = 0.5
        win2.Show()
    End Sub
    ''' <summary>
    ''' End stops the whole process at once, so every window opened from the menus closes together
    ''' with this one.
    ''' </summary>
    Private Sub Window1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        End

    End Sub


#Region "Photo and Scan image upload"

    Function GetImageFromDB(ByRef imgName As String, ByRef storedProc As String) As BitmapImage
        Dim cnString As String = CN3A
        Dim mstream As System.IO.MemoryStream = Nothing
        Dim bm As New BitmapImage
        Dim arrImage() As Byte = Nothing
        Dim reader As SqlDataReader = Nothing
        Try
            Using con As New SqlConnection(cnString)
                Using sqlCommand As New SqlCommand()
                    With sqlCommand
                        .Connection = con
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = storedProc
                        .Parameters.AddWithValue("@enrollmentno", imgName)
                        .Connection.Open()
                        ' The reader is consumed inside the connection's Using, which must stay
                        ' open while Read runs, so the loop has to stay within these blocks.
                        reader = .ExecuteReader()
                    End With
                    Dim imageStream As System.IO.FileStream

                    While reader.Read
                        ' GetValue returns Object, and assigning it to a Byte array relies on
                        ' late-bound conversion. A DBNull in column 0 throws InvalidCastException,
                        ' which the generic Catch reports.
                        arrImage = reader.GetValue(0)

                        mstream = New System.IO.MemoryStream(arrImage, 0, arrImage.Length)

                        ' FileMode.Create overwrites an existing file of that name. A missing
                        ' folder throws DirectoryNotFoundException, which the generic Catch
                        ' handles.
                        imageStream = New System.IO.FileStream("d:\\eimages\\" & imgName & ".png", FileMode.Create, FileAccess.Write)
                        mstream.WriteTo(imageStream)
                        imageStream.Close()
                        mstream.Close()
                    End While
                End Using
            End Using

            Return bm
        Catch ex As SqlException 'handle database specific excations here
            MessageBox.Show(ex.ToString)
            Return Nothing
        Catch ex As Exception ' handle exceptions not captured in above catch block

            MessageBox.Show(ex.ToString)
            Return Nothing

        End Try
    End Function

    Function InsertImage1(ByRef imgName As String, ByRef storedProc As String) As Boolean
        Dim connString As String
        Dim img() As Byte
        Dim fsInfo As System.IO.FileInfo
        Dim fileSize As Long  'max size = 2,147,483,647
        Dim outFlag As Boolean
        Dim key As String
        Try
            ' if no image name then show msg and exit
            If IsDBNull(imgName) = True Then
                MessageBox.Show("Please provide an image to save.")
                Exit Function
            End If

            fsInfo = New System.IO.FileInfo(imgName)
            ' FileInfo.Length throws FileNotFoundException for a missing file. The generic Catch
            ' below turns that into a message and a False result.
            fileSize = fsInfo.Length

            connString = CN3
            Using fs As New FileStream(imgName.Trim, FileMode.Open)

                ' A VB array bound is the last index, so fileSize - 1 gives exactly fileSize
                ' elements: a 2048-byte file gives New Byte(2047), which holds 2048 bytes. An
                ' empty file gives New Byte(-1), an empty array. Convert.ToInt32 throws
                ' OverflowException for files above Int32.MaxValue bytes, and the generic Catch
                ' reports it.
                img = New Byte(Convert.ToInt32(fileSize - 1)) {}
                fs.Read(img, 0, fileSize)

                Using sqlconn As SqlConnection = New SqlConnection(connString)
                    Using sqlcmd As SqlCommand = New SqlCommand()
                        sqlconn.Open()
                        With sqlcmd
                            .Connection = sqlconn
                            .CommandType = CommandType.StoredProcedure
                            .CommandText = storedProc

                            .Parameters.AddWithValue("@image_data", img)
                            key = imgName

                            ' InStr is 1-based, so Substring(0, InStr) takes everything up to and
                            ' including the first backslash, and Replace with start 1 and count 1
                            ' cuts that prefix. For example, "D:\photos\12345.jpg" becomes
                            ' "photos\12345.jpg" and then "12345.jpg".
                            While InStr(key, "\") > 0
                                key = Replace(key, key.Substring(0, InStr(key, "\")), "", 1, 1)
                            End While
                            ' Drops the extension from the last dot onward, whatever its length:
                            ' "12345.jpg" and "12345.jpeg" both give the key "12345".
                            key = System.IO.Path.GetFileNameWithoutExtension(key)
                            .Parameters.AddWithValue("@enrollmentno", key)
                            .ExecuteNonQuery()
                        End With
                        ' Set only after ExecuteNonQuery returns without throwing, so True means
                        ' the procedure ran.
                        outFlag = True
                    End Using
                End Using
            End Using
        Catch ex As System.Data.SqlClient.SqlException 'please handle database specific exceptions accordingly.

            ' Long exception texts are cut to their first 120 characters to keep the message box
            ' small. A 500-character text with a stack trace shows only its opening part.
            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)

                outFlag = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))

                outFlag = False
            End If

        Catch ex As Exception 'Handle other generic exceptions
            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)

                outFlag = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))

                outFlag = False
            End If
        End Try
        Return outFlag
    End Function
    ''' <summary>
    ''' Shows the signed-in user value held in defaultuser as soon as the window has loaded.
    ''' </summary>
    Private Sub Window1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Label1.Content = defaultuser
    End Sub

    Private Sub Template_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Template
        a.Show()
    End Sub

    Private Sub sbatch_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)

        Dim a As New k()
        a.Show()
    End Sub

    Private Sub concept_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New ConceptCode()
        a.Show()
    End Sub
    ''' <summary>
    ''' Builds the template lookup on the shared grid g inside MainGrid: a prompt, the text box t, a
    ''' Proceed button wired back to this same method, and the data grid dg. It then fills dg from
    ''' fn_template using the trimmed text of t. Because Proceed calls this handler, each click both
    ''' rebuilds the layout and runs the query again with whatever is typed in t.
    ''' </summary>
    Friend Sub bTemplate_view_click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Removing g first lets it be added back to MainGrid below without the exception WPF
        ' raises for an element that already has a parent. On the first call g is not a child yet,
        ' and Remove has nothing to do.
        MainGrid.Children.Remove(g)
        Dim rtm As New RowDefinition()
        rtm.Height = New GridLength(0, GridUnitType.Auto)
        g.RowDefinitions.Add(rtm)
        Dim ctm As New ColumnDefinition()
        ctm.Width = New GridLength(0, GridUnitType.Auto)
        g.ColumnDefinitions.Add(ctm)

        ctm = New ColumnDefinition()
        g.ColumnDefinitions.Add(ctm)

        Dim tbock As New TextBlock()

        tbock.Height = "20"
        tbock.Width = "110"
        tbock.Text = "Enter Template Code"
        Grid.SetColumn(tbock, 0)
        Grid.SetRow(tbock, 2)
        g.Children.Add(tbock)
        g.HorizontalAlignment = HorizontalAlignment.Left
        tbock.HorizontalAlignment = HorizontalAlignment.Stretch
        tbock.VerticalAlignment = VerticalAlignment.Top


        ctm = New ColumnDefinition()
        g.ColumnDefinitions.Add(ctm)


        t.Height = "20"
        t.Width = "100"


        Grid.SetColumn(t, 1)
        Grid.SetRow(t, 2)
        ' t is removed and added again for the same parent rule. Since t is a field, the text the
        ' user typed survives the rebuild and is read by the query below.
        g.Children.Remove(t)
        g.Children.Add(t)
        t.HorizontalAlignment = HorizontalAlignment.Stretch
        t.VerticalAlignment = VerticalAlignment.Top


        ctm = New ColumnDefinition()

        g.ColumnDefinitions.Add(ctm)
        Dim b As New Button


        b.Name = "bTemplate_view"
        b.Height = "40"
        b.Width = "50"
        b.Content = "Proceed"
        b.FontWeight = FontWeights.Bold
        ' The new button's handler is this method, so pressing Proceed runs the whole layout and
        ' query sequence again.
        AddHandler b.Click, AddressOf bTemplate_view_click


        Grid.SetColumn(b, 2)
        Grid.SetRow(b, 2)

        g.Children.Add(b)
        b.HorizontalAlignment = HorizontalAlignment.Stretch
        b.VerticalAlignment = VerticalAlignment.Top

        g.ShowGridLines = True
        MainGrid.Children.Add(g)

        ' ItemsSource is cleared before the query runs, so dg shows no rows rather than the
        ' previous template's rows if the query below throws.
        dg.ItemsSource = Nothing
        g.Children.Remove(dg)

        Dim crm As New ColumnDefinition()
        crm.Width = New GridLength(0, GridUnitType.Auto)
        g.ColumnDefinitions.Add(crm)

        ctm = New ColumnDefinition()
        g.ColumnDefinitions.Add(ctm)


        dg.HorizontalAlignment = HorizontalAlignment.Left
        dg.VerticalAlignment = VerticalAlignment.Top
        dg.AutoGenerateColumns = True
        dg.Height = 300


        Dim linearGradientBrush01 As LinearGradientBrush = New LinearGradientBrush()
        linearGradientBrush01.GradientStops.Add(New GradientStop(Colors.YellowGreen, 0.0))
        linearGradientBrush01.GradientStops.Add(New GradientStop(Colors.Orange, 0.5))
        linearGradientBrush01.GradientStops.Add(New GradientStop(Colors.PeachPuff, 1.0))
        Dim linearGradientBrush As LinearGradientBrush = New LinearGradientBrush()
        linearGradientBrush.GradientStops.Add(New GradientStop(Colors.YellowGreen, 0.0))
        linearGradientBrush.GradientStops.Add(New GradientStop(Colors.White, 0.5))
        linearGradientBrush.GradientStops.Add(New GradientStop(Colors.PeachPuff, 1.0))


        ' The YellowGreen, White and PeachPuff brush colours every second row of results.
        dg.AlternatingRowBackground = linearGradientBrush


        dg.VerticalScrollBarVisibility = Controls.ScrollBarVisibility.Auto
        dg.HorizontalScrollBarVisibility = Controls.ScrollBarVisibility.Auto
        g.Children.Add(dg)


        Dim sad As SqlDataAdapter
        Dim cn3a As SqlConnection
        Dim dt As DataTable


        ' The connection string comes from CN3. Finally disposes the connection even when Open or
        ' Fill throws. There is no Catch here, so a database error propagates out of this click
        ' handler.
        cn3a = New SqlConnection(CN3)
        Try
        cn3a.Open()

        dt = New DataTable("zz")
        ' fn_template is queried as a table-valued function with the code passed as a parameter.
        ' Because AutoGenerateColumns is on, dg shows one column for each field the function
        ' returns.
        sad = New SqlDataAdapter("SELECT * FROM fn_template (@templatecode)", cn3a)
        sad.SelectCommand.Parameters.AddWithValue("@templatecode", Trim(t.Text))

        sad.SelectCommand.CommandType = CommandType.Text

        ' The connection is already open, so Fill leaves it open, and the Finally block closes it
        ' through Dispose.
        sad.Fill(dt)
        Finally
            cn3a.Dispose()
        End Try

        dg.ItemsSource = dt.DefaultView
        dg.ScrollIntoView(dt.DefaultView)

        ' The grid position is set after dg was added; attached Grid properties take effect on the
        ' next layout pass.
        Grid.SetColumn(dg, 4)
        Grid.SetRow(dg, 0)



    End Sub

    Private Sub batch_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New faculty()
        a.Show()
    End Sub

    Private Sub evalreport_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New EvalStatus()
        a.Show()
    End Sub

    Private Sub MarkStatement_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New MarkStatementReport()
        a.Show()
    End Sub
    Private Sub naoconcept_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New NaoConceptReport()
        a.Show()
    End Sub


    Private Sub naoattend_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New NaoAttendance()
        a.Show()
    End Sub


    Private Sub facper_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New FacultyPerformance()
        a.Show()
    End Sub

    Private Sub Studdet_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Studentdetail()
        a.Show()
    End Sub
    Private Sub Photoview_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New ImageDetails()
        a.Show()
    End Sub

    Private Sub schedulecreate_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Testschedule()
        a.Show()
    End Sub
    Private Sub markingschemecreate_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New markingscheme1()

        a.Show()
    End Sub

    Private Sub markingschemecopy_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Copymarkingscheme()
        a.Show()
    End Sub

    Private Sub correctanswercreate_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New correctanswers()
        a.Show()
    End Sub


    Private Sub conceptcreate_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New concept_input()
        a.Show()
    End Sub
    '' for 2013
    Private Sub subjectiveentry_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim pagea As New Subjectivemarkentry

        pagea.Show()

    End Sub

    Private Sub EditSchedule_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Editschedule()
        a.Show()
    End Sub

    Private Sub Editmarkingscheme_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Editmarkingscheme()
        a.Show()
    End Sub

    Private Sub Editcorrect_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Editcorrectanswers()
        a.Show()
    End Sub
    Private Sub Scheduleview_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Schedulesview()
        a.Show()
    End Sub

    Private Sub Editconcept_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Editconcept()
        a.Show()
    End Sub
    Private Sub Viewmarkingscheme_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        ' Reuses the edit window as a viewer: after Show, it makes datagridView1 read-only and
        ' renames the title. Editmarkingscheme_Click opens the same window with editing left on.
        Dim a As New Editmarkingscheme()
        a.Show()
        a.datagridView1.IsReadOnly = True
        a.Editmarkingschme1.Title = "VIEW MARKING SCHEME"
    End Sub

    Private Sub Viewcorrect_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        ' Opens the correct-answers editor, then makes its grid read-only and changes the title so
        ' it works as a viewer.
        Dim a As New Editcorrectanswers()
        a.Show()
        a.DatagridView1.IsReadOnly = True
        a.Window1.Title = "VIEW CORRECT ANSWERS"
    End Sub
    Private Sub Viewconcept_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        ' Opens the concept editor in view mode: grid read-only and title changed after Show.
        Dim a As New Editconcept()
        a.Show()
        a.DatagridView1.IsReadOnly = True
        a.Window1.Title = "VIEW CONCEPT CODES"
    End Sub
    Private Sub Printschedule_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Viewschedule()
        a.Show()
    End Sub

    Private Sub Rightbutton_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Rightbutton.Click

    End Sub

    Private Sub Printmarking_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Printmarking()
        a.Show()
    End Sub

    Private Sub Printcorrect_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Printcorrect()
        a.Show()
    End Sub

    Private Sub Printconcept_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Printconcept()
        a.Show()
    End Sub

    Private Sub Printsubject_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Printsubjective()
        a.Show()
    End Sub

    Private Sub Printstudreport_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Studentreport()
        a.Show()
    End Sub

    Private Sub Printhorizontal_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Horizontal()
        a.Show()
    End Sub

    Private Sub PrintperformanceLive_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New PerformancereportLive()
        a.Show()
    End Sub

    Private Sub Qpanalyse_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New QPanalysis()
        a.Show()
    End Sub

    Private Sub finalise_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Finalise()
        a.Show()
    End Sub

    Private Sub publish_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Apps()
        a.Show()
    End Sub

    Private Sub Sendmail_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New SendMail()
        a.Show()
    End Sub

    Private Sub Updatedets_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        ' Opens the same EvalStatus window as evalreport_Click.
        Dim a As New EvalStatus()
        a.Show()
    End Sub

    Private Sub Help_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Help()
        a.Show()
    End Sub

    Private Sub Import_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New export2()
        a.Show()
    End Sub

    Private Sub Editresponse_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New Editresponse()
        a.Show()
    End Sub

    Private Sub Onwizardhelp(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)

        MessageBox.Show("This wizrd will help you to schedule the test.", "TestSchedule", MessageBoxButton.OK, MessageBoxImage.Information, MessageBoxResult.OK)


    End Sub


    ''' <summary>
    ''' Asks for a folder and, for each file in it, shrinks the picture to 110 by 140 pixels and
    ''' saves it as JPEG over the original file. It then uploads the result through InsertImage1
    ''' with uspInsertImage. The student key is the file name without extension. A failure on one
    ''' file is reported and the loop moves on to the next.
    ''' </summary>
    Private Sub ImageUpload_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)

        MsgBox("This will move the pictures with studentid as filename with extension to central database. Also it resizes the images to passport size.")
        Dim folDlg As New Forms.FolderBrowserDialog
        Dim fold As String

        If folDlg.ShowDialog = Forms.DialogResult.OK Then
            fold = folDlg.SelectedPath
            ' Changing CurrentDirectory affects the whole process, so later relative paths in any
            ' window resolve against this folder.
            My.Computer.FileSystem.CurrentDirectory = fold
            ' GetFiles lists only the top folder and every file in it, whatever its extension. A
            ' file that is not an image fails at FromFile and is reported by the Catch below.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.CurrentDirectory)
                Try
                    Dim newimage As Bitmap
                    ' The Using disposes the original before the save below. Image.FromFile keeps
                    ' the file locked until the image is disposed, so writing over foundFile while
                    ' it was still open would fail.
                    Using originalImage = Drawing.Image.FromFile(foundFile)
                        ' Stretches the picture to exactly 110 by 140 pixels, whatever its
                        ' original proportions.
                        newimage = New Bitmap(originalImage, 110, 140)
                    End Using
                    ' Overwrites the source file with JPEG data even when its extension names
                    ' another format. The upload below reads this resized file.
                    newimage.Save(foundFile, Drawing.Imaging.ImageFormat.Jpeg)
                    newimage.Dispose()


                    ' InsertImage1 catches its own errors, shows them and returns False. Its
                    ' result is not checked, so this Catch sees only resize and save errors.
                    InsertImage1(foundFile, "uspInsertImage")

                Catch exex As Exception 'handle exceptions not captured in above catch block


                    If exex.ToString.Length <= 120 Then
                        MsgBox(exex.ToString)
                    Else
                        MsgBox(exex.ToString.Substring(0, 120))
                    End If

                End Try
            Next
            ' Shown once the loop ends, whether or not every file was uploaded.
            MsgBox("Completed.")
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Draws the image read from fromStream into a fixed 70 by 85 pixel bitmap using high-quality
    ''' bicubic interpolation. It writes the result to toStream in the source image's own format.
    ''' The save must come before OriginalImage is disposed, because RawFormat is read from it.
    ''' Neither stream is closed here; the caller keeps ownership of both.
    ''' </summary>
    Public Sub ResizeImage(scaleFactor As Double, fromStream As System.IO.Stream, toStream As System.IO.Stream)
        Dim OriginalImage As Drawing.Image = Drawing.Image.FromStream(fromStream)
        Dim HorizontalSizeRate As Integer = 70
        Dim VerticalSizeRate As Integer = 85
        Dim ResizedImage As New Drawing.Bitmap(HorizontalSizeRate, VerticalSizeRate)

        Dim graphicsHandle As Drawing.Graphics = Drawing.Graphics.FromImage(ResizedImage)

        graphicsHandle.CompositingQuality = Drawing.Drawing2D.CompositingQuality.HighQuality
        graphicsHandle.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighQuality
        graphicsHandle.InterpolationMode = Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        Dim rectangle As New Drawing.Rectangle(0, 0, HorizontalSizeRate, VerticalSizeRate)

        graphicsHandle.DrawImage(OriginalImage, rectangle)
        ResizedImage.Save(toStream, OriginalImage.RawFormat)
        graphicsHandle.Dispose()
        ResizedImage.Dispose()
        OriginalImage.Dispose()

    End Sub

    ''' <summary>
    ''' This function will add the selected image to the images table in database
    ''' </summary>
    ''' <param name="imgName">name of image to be added</param>
    ''' <returns>True if image added successfully else false</returns>
    ''' <remarks></remarks>
    Function InsertImage(ByRef imgName As String, ByRef storedProc As String) As Boolean
        ' Follows InsertImage1 step for step: the same @image_data and @enrollmentno parameters,
        ' the same key taken from the file name, the same True or False result and the same
        ' 120-character error display. The caller picks the stored procedure.
        Dim connString As String
        Dim img() As Byte
        Dim fsInfo As System.IO.FileInfo
        Dim fileSize As Long  'max size = 2,147,483,647
        Dim outFlag As Boolean
        Dim key As String
        Try
            ' if no image name then show msg and exit

            If IsDBNull(imgName) = True Then
                MessageBox.Show("Please provide an image to save.")
                Exit Function
            End If

            fsInfo = New System.IO.FileInfo(imgName)
            fileSize = fsInfo.Length

            connString = CN3
            Using fs As New FileStream(imgName.Trim, FileMode.Open)

                img = New Byte(Convert.ToInt32(fileSize - 1)) {}
                fs.Read(img, 0, fileSize)

                Using sqlconn As SqlConnection = New SqlConnection(connString)
                    Using sqlcmd As SqlCommand = New SqlCommand()
                        sqlconn.Open()
                        With sqlcmd
                            .Connection = sqlconn
                            .CommandType = CommandType.StoredProcedure
                            .CommandText = storedProc

                            .Parameters.AddWithValue("@image_data", img)
                            key = imgName

                            While InStr(key, "\") > 0
                                key = Replace(key, key.Substring(0, InStr(key, "\")), "", 1, 1)
                            End While
                            key = System.IO.Path.GetFileNameWithoutExtension(key)
                            .Parameters.AddWithValue("@enrollmentno", key)
                            .ExecuteNonQuery()
                        End With
                        outFlag = True
                    End Using
                End Using
            End Using
        Catch ex As System.Data.SqlClient.SqlException 'please handle database specific exceptions accordingly.

            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)

                outFlag = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))

                outFlag = False
            End If

        Catch ex As Exception 'Handle other generic exceptions
            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)

                outFlag = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))

                outFlag = False
            End If
        End Try
        Return outFlag
    End Function

#Region "Scan image upload"

    ''' <summary>
    ''' Asks for a folder and sends each file in it, unchanged and without resizing, to
    ''' uspInsertScanImage through InsertScanImage. Each file is keyed by its name without
    ''' extension. Errors on one file are reported and the loop continues.
    ''' </summary>
    Private Sub ScanImageUpload_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)

        MsgBox("This will move the scan images to central database.")
        Dim folDlg As New Forms.FolderBrowserDialog
        Dim fold As String

        If folDlg.ShowDialog = Forms.DialogResult.OK Then
            fold = folDlg.SelectedPath
            My.Computer.FileSystem.CurrentDirectory = fold
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.CurrentDirectory)
                Try

                    InsertScanImage(foundFile, "uspInsertScanImage")

                Catch exey As Exception 'handle exceptions not captured in above catch block


                    If exey.ToString.Length <= 120 Then
                        MsgBox(exey.ToString)
                    Else
                        MsgBox(exey.ToString.Substring(0, 120))
                    End If

                End Try
            Next
            MsgBox("Completed.")
        End If
        Exit Sub
    End Sub

    Function InsertScanImage(ByRef imgName As String, ByRef storedProc As String) As Boolean
        Dim connString As String
        Dim img() As Byte
        Dim fsInfo As System.IO.FileInfo
        Dim fileSize As Long  'max size = 2,147,483,647
        Dim outFlag As Boolean
        Dim key As String
        Try
            ' if no image name then show msg and exit
            If IsDBNull(imgName) = True Then
                MessageBox.Show("Please provide an image to save.")
                Exit Function
            End If

            fsInfo = New System.IO.FileInfo(imgName)
            fileSize = fsInfo.Length

            connString = CN3
            Using fs As New FileStream(imgName.Trim, FileMode.Open)

                img = New Byte(Convert.ToInt32(fileSize - 1)) {}
                fs.Read(img, 0, fileSize)

                Using sqlconn As SqlConnection = New SqlConnection(connString)
                    Using sqlcmd As SqlCommand = New SqlCommand()
                        sqlconn.Open()
                        With sqlcmd
                            .Connection = sqlconn
                            .CommandType = CommandType.StoredProcedure
                            .CommandText = storedProc

                            .Parameters.AddWithValue("@scan_image", img)
                            key = imgName

                            While InStr(key, "\") > 0
                                key = Replace(key, key.Substring(0, InStr(key, "\")), "", 1, 1)
                            End While
                            key = System.IO.Path.GetFileNameWithoutExtension(key)
                            .Parameters.AddWithValue("@filename", key)
                            .ExecuteNonQuery()
                        End With
                        outFlag = True
                    End Using
                End Using
            End Using
        Catch ex As System.Data.SqlClient.SqlException 'please handle database specific exceptions accordingly.

            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)

                outFlag = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))

                outFlag = False
            End If

        Catch ex As Exception 'Handle other generic exceptions
            If ex.ToString.Length <= 120 Then
                MessageBox.Show(ex.ToString)

                outFlag = False
            Else
                MessageBox.Show(ex.ToString.Substring(0, 120))

                outFlag = False
            End If
        End Try
        Return outFlag
    End Function
#End Region

#End Region
    Private Sub schedulecopy_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New c()
        a.Show()
    End Sub

    Private Sub Batchreport_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New BatchReport()
        a.Show()
    End Sub

    Private Sub rpirank_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)

        Dim a As New rpientry()
        a.Show()
    End Sub

    Private Sub markB_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim a As New BatchReportM()
        a.Show()

    End Sub

    Private Sub markstatement1_click()
        Dim a As New Horizontal()
        a.Show()


    End Sub
    ''' <summary>
    ''' This parameterless overload opens Horizontal, unlike the two-argument concept_Click above,
    ''' which opens ConceptCode.
    ''' </summary>
    Private Sub concept_Click()
        Dim a As New Horizontal()
        a.Show()


    End Sub
    Private Sub studentwise_click()
        Dim a As New BatchReportC()
        a.Show()


    End Sub
    Private Sub batchwise_click()

        Dim a As New batchwiseD()
        a.Show()
    End Sub

    Private Sub fbatchwise_click()
        Dim a As New FacReport()
        a.Show()
    End Sub

    Private Sub centrewise_click()
        Dim a As New FacCentreReport()
        a.Show()
    End Sub

    Private Sub absentee_click()
        Dim a As New markabsentee()
        a.Show()
    End Sub

    ''' <summary>
    ''' Opens the same markabsentee window as absentee_click but hides Button3 after showing it.
    ''' Hidden keeps the button's layout space, unlike Collapsed.
    ''' </summary>
    Private Sub absentee_click1()
        Dim a As New markabsentee()
        a.Show()
        a.Button3.Visibility = Visibility.Hidden
    End Sub
    Private Sub faculty_details_click()
        Dim a As New faculty()
        a.Show()
    End Sub

    Private Sub bulkImport_click()
        Dim a As New bulkexport()
        a.Show()

    End Sub
    Private Sub faculty_mails_click()
        ' Split always returns at least one element, so arrsplit(0) exists even when defaultuser
        ' has no "-". Or evaluates all three tests. For example, "14031 - X" gives "14031 " and
        ' then "14031" after Trim, InStr returns 1, and the window opens. When none of the tests
        ' match, nothing happens and no message is shown.
        Dim arrsplit() As String = Split(defaultuser, "-")
        If defaultsccode = "08" Or InStr(Trim(arrsplit(0)), "14031") > 0 Or InStr(Trim(arrsplit(0)), "14204") > 0 Then
            Dim a As New Facultymail()
            a.Show()
        End If
    End Sub

    Private Sub viewchallenge_Click()
        Dim a As New viewchallenge()
        a.Show()
    End Sub

    Private Sub MenuItem1_Click(sender As Object, e As RoutedEventArgs) Handles MenuItem1.Click
    End Sub

    Private Sub Applive_Click(sender As Object, e As RoutedEventArgs)
        Dim a As New Apps()
        a.Show()
    End Sub

    Private Sub SendReport_Click(sender As Object, e As RoutedEventArgs)
        Dim a As New n()
        a.Show()
    End Sub

    ''' <summary>
    ''' A borderless, always-on-top 400 by 300 window whose background and canvas are fully
    ''' transparent, so only content drawn on the canvas would be visible.
    ''' </summary>
    Public Class WPFWindow
        Inherits Window
        Private canvas As Canvas

        Public Sub New()
            MyBase.New()

            canvas = New Canvas()
            ' WPF accepts AllowsTransparency only with WindowStyle None and throws
            ' InvalidOperationException on Show otherwise, so both are set together in the
            ' constructor.
            AllowsTransparency = True
            WindowStyle = System.Windows.WindowStyle.None
            ' An alpha of 0 makes the brush fully transparent whatever its colour channels.
            Background = New SolidColorBrush(System.Windows.Media.Color.FromArgb(0, 0, 0, 0)) 'transparent
            Topmost = True

            Width = 400
            Height = 300

            ' Copied after Width and Height are set, so the canvas starts at 400 by 300. These are
            ' plain values, not bindings, so resizing the window later leaves the canvas size
            ' unchanged.
            canvas.Width = Width
            canvas.Height = Height
            canvas.Background = New SolidColorBrush(System.Windows.Media.Color.FromArgb(0, 0, 0, 0))
            Content = canvas
        End Sub

    End Class

End Class
