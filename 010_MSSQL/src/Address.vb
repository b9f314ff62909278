' Lets the user pick a registration centre and saves its code and number to the registry. Load
' fills two combo boxes with names and codes from regaddresses in one row order. Leaving the name
' box maps the name to its code by index and reads the number from stregnos. The save button
' writes both under LocalMachine and closes.
Imports Microsoft.Win32
Public Class Address


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '-----------------------------------reg data-----------------------------------------
        Dim reg As RegistryKey
        reg = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        ' Creates Sovereign if absent; opening it again below gives a writable handle for the
        ' values.
        reg.CreateSubKey("Sovereign").Close()
        reg.Close()
        reg = Registry.LocalMachine.OpenSubKey("Software\Sovereign", True)
        reg.SetValue("AppName", "Admissions")
        ' A Double is not an Int32, so it is stored as a string value.
        reg.SetValue("Version", 2.1)
        reg.SetValue("Centre", cmbrcc.Text)
        reg.SetValue("Strno", tstr.Text)
        reg.Close()
        '-------------------------------------------------------------------------------------------
        Me.Close()
    End Sub


    Private Sub cmbrc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbrc.LostFocus
        ' A name typed in full is found in the list as a picked one is.
        Dim i As Integer = cmbrc.FindStringExact(cmbrc.Text)
        ' Non-empty text not in the list is rejected; empty text is ignored.
        If cmbrc.Text <> "" And i < 0 Then
            MsgBox("Invalid Centre")
        ElseIf cmbrc.Text <> "" Then
            ' The same index works in cmbrcc because load added both lists row by row.
            cmbrcc.Text = cmbrcc.Items.Item(i)
            ' Quotes are doubled so a code containing an apostrophe stays one SQL literal.
            mastersql("Select * from stregnos where regcode = '" & Replace(Trim(cmbrcc.Text), "'", "''") & "'", "scentre")
            If dsMaster.Tables(0).Rows.Count > 0 Then
                tstr.Text = dsMaster.Tables(0).Rows(0).Item(0).ToString
            Else
                MsgBox("Invalid Centre")
            End If
        End If
    End Sub

    Private Sub cmbrc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbrc.SelectedIndexChanged

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Address_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, False)
        cmbrc.Items.Clear()
        cmbrcc.Items.Clear()
        mastersql1("Select * from regaddresses order by regcentrename asc", "scentre")
        Dim i As Object
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            For i = 0 To dsMaster1.Tables(0).Rows.Count - 1
                cmbrc.Items.Add(dsMaster1.Tables(0).Rows(i).Item(0))
                cmbrcc.Items.Add(dsMaster1.Tables(0).Rows(i).Item(1))

            Next
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Address_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
End Class
