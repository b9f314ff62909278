' Shared helpers for the application's forms: connection strings read from settings, one
' module-level connection, adapter and dataset used to load query results, and routines that
' colour menus, paint a gradient background and rescale forms laid out for a 1024x768 screen.
' Change_Resolution works out horizontal and vertical scale factors from the primary screen and
' passes them to Resize_For_Resolution, which walks the form's top-level controls and recurses
' through Resize_Encapsulations into panels and group boxes. tempmaster and tempmaster3 share
' conMastertc and dsMastertc, so each call wipes the rows of the previous load before filling the
' named table. MyRenderer gives a selected menu item the look of a button.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Module MainModule
    Public conMastertc As SqlConnection = New SqlConnection
    Public daMastertc As SqlDataAdapter = New sqlDataAdapter
    Public sqlMastertc As New SqlCommand 'sets the sql objects
    Public cmdBuilderMastertc As New SqlCommandBuilder 'sets automatic update
    Public dsMastertc As New DataSet ' stores the master  
    Public Error_Number
    Public sccodeapplicable


    ''' <summary>
    ''' CON3 and CON1 read the same setting, so tempmaster3 (CON3) and tempmaster (CON1) currently
    ''' connect to the same database.
    ''' </summary>
    Public CON3 = My.Settings.CampusDataConnectionString
    Public CON4 = My.Settings.TimeTableConnectionString


    Public CON1 = My.Settings.CampusDataConnectionString
    Public CON2 = My.Settings.AcademicsConnectionString

   
    ''' <summary>
    ''' frm is late bound and must expose Items whose elements are all ToolStripMenuItem, as a
    ''' MenuStrip does. Only the drop-down entries are recoloured; the top-level items keep their
    ''' colours.
    ''' </summary>
    Public Sub settheme(ByVal frm)
        Dim m As System.Windows.Forms.ToolStripMenuItem
        Dim d As System.Windows.Forms.ToolStripItem
        For Each m In frm.Items
            For Each d In (m.DropDown.Items)
                d.BackColor = Color.Yellow
                d.ForeColor = Color.Brown
            Next
        Next
    End Sub

    ''' <summary>
    ''' The signature fits a Paint handler. sender is late bound and must have Width and Height. The
    ''' brush is disposed after the fill because a new one is made on every paint.
    ''' </summary>
    Public Sub formback(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim r As System.Drawing.Rectangle = New System.Drawing.Rectangle(0, 0, sender.Width, sender.Height)
        Dim b As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(r, Color.FromArgb(240, 155, 0), Color.FromArgb(180, 180, 180), Drawing2D.LinearGradientMode.ForwardDiagonal)
        g.FillRectangle(b, r)
        b.Dispose()

    End Sub
    ''' <summary>
    ''' Scales a size designed for a 1024-pixel-wide screen to the primary screen's width. For
    ''' example, 200 on a 1280-wide screen gives a factor of 1.25 and returns "250". Any exception
    ''' is swallowed and the function returns Nothing.
    ''' </summary>
    Public Function Get_Column_Size(ByVal i_OrigSize As Integer) As String
        Try

            Dim objscreens() As Screen = Screen.AllScreens
            Dim i_OrigWidth As Integer = 1024
            Dim i_CurWidth As Integer = objscreens(0).Bounds.Width
            Dim sin_SFX As Single = i_CurWidth / i_OrigWidth
            Return (i_OrigSize * sin_SFX).ToString()
        Catch ex As Exception
        End Try
    End Function
    Public Sub Change_Resolution(ByVal def_MyForm As System.Windows.Forms.Form, ByVal b_ResizeForm As Boolean)
        Try
            Dim objscreens() As Screen = Screen.AllScreens
            ' Forms are left untouched on an exact 1024x768 primary screen. On 1366x768, SFX is
            ' about 1.334 and SFY is 1. When b_ResizeForm is False, nothing is rescaled at all,
            ' not even controls.
            If objscreens(0).Bounds.Height <> 768 Or objscreens(0).Bounds.Width <> 1024 Then
                Dim i_OrigWidth As Integer = 1024
                Dim i_OrigHeight As Integer = 768
                Dim i_CurWidth As Integer = objscreens(0).Bounds.Width
                Dim i_CurHeight As Integer = objscreens(0).Bounds.Height
                Dim sin_SFX As Single = i_CurWidth / i_OrigWidth
                Dim sin_SFY As Single = i_CurHeight / i_OrigHeight
                If b_ResizeForm = True Then
                    def_MyForm.Width = CInt(def_MyForm.Width * sin_SFX)
                    def_MyForm.Height = CInt(def_MyForm.Height * sin_SFY)
                    ' Centres the resized form on the primary screen. The division yields a
                    ' Double, which is rounded when it is assigned to the Integer property.
                    def_MyForm.Left = (objscreens(0).Bounds.Width - def_MyForm.Width) / 2
                    def_MyForm.Top = (objscreens(0).Bounds.Height - def_MyForm.Height) / 2
                    Call Resize_For_Resolution(sin_SFX, sin_SFY, def_MyForm)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Applies the same factors to the children of a container. Combo boxes keep their height
    ''' because only position and width are scaled. Panels and group boxes are resized and then
    ''' recursed into, so nested layouts scale all the way down. Fonts are not changed at this
    ''' level.
    ''' </summary>
    Public Sub Resize_Encapsulations(ByVal cc_Controls As System.Windows.Forms.Control, ByVal sin_SFX As Single, ByVal sin_SFY As Single)
        Try
            With cc_Controls
                For i = 0 To cc_Controls.Controls.Count - 1
                    If TypeOf .Controls.Item(i) Is System.Windows.Forms.ComboBox Then
                        .Controls.Item(i).Left = CInt(.Controls.Item(i).Left * sin_SFX)
                        .Controls.Item(i).Top = CInt(.Controls.Item(i).Top * sin_SFY)
                        .Controls.Item(i).Width = CInt(.Controls.Item(i).Width * sin_SFX)
                    ElseIf TypeOf .Controls.Item(i) Is System.Windows.Forms.Panel Then
                        .Controls.Item(i).Left = CInt(.Controls.Item(i).Left * sin_SFX)
                        .Controls.Item(i).Top = CInt(.Controls.Item(i).Top * sin_SFY)
                        .Controls.Item(i).Width = CInt(.Controls.Item(i).Width * sin_SFX)
                        .Controls.Item(i).Height = CInt(.Controls.Item(i).Height * sin_SFY)
                        Call Resize_Encapsulations(.Controls.Item(i), sin_SFX, sin_SFY)
                    ElseIf TypeOf .Controls.Item(i) Is System.Windows.Forms.GroupBox Then
                        .Controls.Item(i).Left = CInt(.Controls.Item(i).Left * sin_SFX)
                        .Controls.Item(i).Top = CInt(.Controls.Item(i).Top * sin_SFY)
                        .Controls.Item(i).Width = CInt(.Controls.Item(i).Width * sin_SFX)
                        .Controls.Item(i).Height = CInt(.Controls.Item(i).Height * sin_SFY)
                        Call Resize_Encapsulations(.Controls.Item(i), sin_SFX, sin_SFY)
                    Else
                        .Controls.Item(i).Left = CInt(.Controls.Item(i).Left * sin_SFX)
                        .Controls.Item(i).Top = CInt(.Controls.Item(i).Top * sin_SFY)
                        .Controls.Item(i).Width = CInt(.Controls.Item(i).Width * sin_SFX)
                        .Controls.Item(i).Height = CInt(.Controls.Item(i).Height * sin_SFY)
                    End If
                Next
            End With
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Resize_For_Resolution(ByVal sin_SFX As Single, ByVal sin_SFY As Single, ByVal def_MyForm As System.Windows.Forms.Form)
        Try
            ' Fonts use the average of both factors so that text grows evenly. With 1.334 and 1,
            ' SFZ is about 1.167, so an 8.25-point font becomes about 9.63.
            Dim sin_SFZ As Single = ((sin_SFX + sin_SFY) / 2)
            With def_MyForm
                For ua = 0 To .Controls.Count - 1
                    If TypeOf .Controls.Item(ua) Is System.Windows.Forms.ComboBox Then
                        .Controls.Item(ua).Left = CInt(.Controls.Item(ua).Left * sin_SFX)
                        .Controls.Item(ua).Top = CInt(.Controls.Item(ua).Top * sin_SFY)
                        .Controls.Item(ua).Width = CInt(.Controls.Item(ua).Width * sin_SFX)
                    ElseIf TypeOf .Controls.Item(ua) Is System.Windows.Forms.Panel Then
                        .Controls.Item(ua).Left = CInt(.Controls.Item(ua).Left * sin_SFX)
                        .Controls.Item(ua).Top = CInt(.Controls.Item(ua).Top * sin_SFY)
                        .Controls.Item(ua).Width = CInt(.Controls.Item(ua).Width * sin_SFX)
                        .Controls.Item(ua).Height = CInt(.Controls.Item(ua).Height * sin_SFY)
                        Call Resize_Encapsulations(.Controls.Item(ua), sin_SFX, sin_SFY)
                    ElseIf TypeOf .Controls.Item(ua) Is System.Windows.Forms.GroupBox Then
                        .Controls.Item(ua).Left = CInt(.Controls.Item(ua).Left * sin_SFX)
                        .Controls.Item(ua).Top = CInt(.Controls.Item(ua).Top * sin_SFY)
                        .Controls.Item(ua).Width = CInt(.Controls.Item(ua).Width * sin_SFX)
                        .Controls.Item(ua).Height = CInt(.Controls.Item(ua).Height * sin_SFY)
                        Call Resize_Encapsulations(.Controls.Item(ua), sin_SFX, sin_SFY)
                    Else
                        .Controls.Item(ua).Left = CInt(.Controls.Item(ua).Left * sin_SFX)
                        .Controls.Item(ua).Top = CInt(.Controls.Item(ua).Top * sin_SFY)
                        .Controls.Item(ua).Width = CInt(.Controls.Item(ua).Width * sin_SFX)
                        .Controls.Item(ua).Height = CInt(.Controls.Item(ua).Height * sin_SFY)
                    End If
                    ' Only top-level controls of the form get a new Font here. The style of the
                    ' old font is not carried over.
                    .Controls.Item(ua).Font = New Font(.Controls.Item(ua).Font.Name, (.Controls.Item(ua).Font.Size * sin_SFZ))
                Next
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the result of sqlst into table tn of dsMastertc over the CON1 connection. Any open
    ''' connection is closed first so the connection string can be changed. dsMastertc.Clear empties
    ''' the rows of every table in the dataset, not just tn, so callers must copy out earlier
    ''' results before calling again. The connection is left open afterwards. On failure the message
    ''' is shown and the dataset may be left empty.
    ''' </summary>
    Public Sub tempmaster(ByVal sqlst As String, ByVal tn As String)
        Try

            If conMastertc.State = ConnectionState.Open Then conMastertc.Close()
            conMastertc.ConnectionString = CON1
            conMastertc.Open()
            sqlMastertc = New SqlCommand(sqlst, conMastertc)
            daMastertc = New SqlDataAdapter
            daMastertc.SelectCommand = sqlMastertc
            dsMastertc.Clear()
            daMastertc.Fill(dsMastertc, tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Identical to tempmaster except that it connects with CON3. It shares the same connection and
    ''' dataset, so calls to the two methods also overwrite each other's results.
    ''' </summary>
    Public Sub tempmaster3(ByVal sqlst As String, ByVal tn As String)
        Try
            If conMastertc.State = ConnectionState.Open Then conMastertc.Close()
            conMastertc.ConnectionString = CON3
            conMastertc.Open()
            sqlMastertc = New SqlCommand(sqlst, conMastertc)
            daMastertc = New SqlDataAdapter
            daMastertc.SelectCommand = sqlMastertc
            dsMastertc.Clear()
            daMastertc.Fill(dsMastertc, tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Module

''' <summary>
''' Assigning this renderer to a ToolStrip changes how item backgrounds are drawn. Unselected items
''' get no background painting, because the base method is not called.
''' </summary>
Public Class MyRenderer
    Inherits System.Windows.Forms.ToolStripProfessionalRenderer


    Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs)
        Dim rc As New Rectangle(Point.Empty, e.Item.Size)
        If (e.Item.Selected) Then
            Dim b As New Button
            ' The Size is converted to a Point and back again to produce the button's Size. A
            ' throwaway button is drawn to a bitmap so the highlight matches the standard button
            ' look. The bitmap and the button are disposed on each paint.
            b.Size = New Size(CType(e.Item.Size, Point))
            Dim bitmap As New Bitmap(b.Width, b.Height)
            b.DrawToBitmap(bitmap, rc)
            e.Graphics.DrawImage(bitmap, Point.Empty)
            bitmap.Dispose()
            b.Dispose()

        End If
    End Sub

End Class
