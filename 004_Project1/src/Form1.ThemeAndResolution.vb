' Styles and scales forms: settheme1 recolors menu drop-down items, formback paints a diagonal
' gradient, and the other two methods scale against a 1024x768 base measured on the first entry of
' Screen.AllScreens. Change_Resolution resizes and recenters a form, then passes both ratios to
' Resize_For_Resolution.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb

Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' frm is late-bound; each of its top-level Items is treated as a ToolStripMenuItem, and items
    ''' are recolored down to three drop-down levels below it.
    ''' </summary>
    Public Sub settheme1(ByVal frm)
        Dim mI As ToolStripMenuItem

        For Each mI In frm.Items
            Dim i1, I2, I3 As ToolStripItem
            Dim mI1, mI2 As ToolStripMenuItem

            For Each i1 In mI.DropDown.Items
                i1.BackColor = Color.FromArgb(230, 220, 120)
                i1.ForeColor = Color.Blue
                ' Items with these two names are recolored, but their sub-menus are not walked.
                If i1.Name <> "ToolStripMenuItem1" And i1.Name <> "ToolStripMenuItem3" Then
                    mI1 = i1
                    For Each I2 In mI1.DropDown.Items
                        I2.BackColor = Color.FromArgb(230, 220, 120)
                        I2.ForeColor = Color.Blue
                        mI2 = I2
                        For Each I3 In mI2.DropDown.Items
                            I3.BackColor = Color.FromArgb(230, 220, 120)
                            I3.ForeColor = Color.Blue
                        Next
                    Next
                End If
            Next
        Next
    End Sub
    Public Sub formback(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g = e.Graphics
        ' The gradient spans the sender's full current size on each repaint.
        Dim rect As New Rectangle(0, 0, sender.Width, sender.Height)
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, Color.FromArgb(139, 139, 0), Color.FromArgb(205, 205, 0), LinearGradientMode.ForwardDiagonal)
        g.FillRectangle(myBrush, rect)
        myBrush.Dispose()
    End Sub
    Public Function Get_Column_Size(ByVal i_OrigSize As Integer) As String
        Try
            Dim mysize As Screen() = Screen.AllScreens
            Dim i_BaseScreenWidth As Integer = 1024
            Dim i_ScreenWidth As Integer = mysize(0).Bounds.Width
            Dim s_ColSize As Single
            ' On a 1280-pixel-wide screen the ratio is 1.25, so 100 returns "125"; if an exception
            ' is thrown, the function returns Nothing.
            s_ColSize = i_ScreenWidth / i_BaseScreenWidth
            Return (i_OrigSize * s_ColSize).ToString()
        Catch ex As Exception
        End Try
    End Function
    Public Sub Change_Resolution(ByVal def_MyForm As System.Windows.Forms.Form, ByVal b_ResizeForm As Boolean)
        Try
            Dim mysize As Screen() = Screen.AllScreens
            ' At exactly 1024x768 nothing changes, and any exception is swallowed.
            If Not (mysize(0).Bounds.Height = 768 And mysize(0).Bounds.Width = 1024) Then
                Dim i_BaseScreenWidth, i_BaseScreenHeight As Integer
                Dim i_ScreenWidth, i_ScreenHeight As Integer
                Dim s_FontChangeRatio, s_WidthChangeRatio, s_BaseChangeRatio As Single
                i_BaseScreenWidth = 1024
                i_BaseScreenHeight = 768
                i_ScreenHeight = mysize(0).Bounds.Height
                i_ScreenWidth = mysize(0).Bounds.Width
                s_FontChangeRatio = i_ScreenWidth / i_BaseScreenWidth
                s_WidthChangeRatio = i_ScreenHeight / i_BaseScreenHeight
                If b_ResizeForm = True Then
                    ' Width follows the width ratio and height follows the height ratio: on
                    ' 1920x1080, an 800x600 form becomes 1500x844 and is placed at 210,118.
                    def_MyForm.Width = def_MyForm.Width * s_FontChangeRatio
                    def_MyForm.Height = def_MyForm.Height * s_WidthChangeRatio
                    def_MyForm.Left = (mysize(0).Bounds.Width - def_MyForm.Width) / 2
                    def_MyForm.Top = (mysize(0).Bounds.Height - def_MyForm.Height) / 2
                    Resize_For_Resolution(s_FontChangeRatio, s_WidthChangeRatio, def_MyForm)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
