' Handles Button8 by requiring exactly one selected row in dgboth, then marking abutton, showing
' aappsold, and filling four count labels from queries.
Partial Public Class axis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a type, so it holds an Object.
    ''' </summary>
    Private abutton

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If dgboth.SelectedRows.Count = 1 Then
            abutton = 2

            aappsold.Show()
            ' Each count is read from dsMaster13's first cell straight after its temppub13 call,
            ' so each query and its read must stay paired in order.
            temppub13("Select count(*) from axisbank ", "aload")
            abcount.Text = dsMaster13.Tables(0).Rows(0).Item(0).ToString
            temppub13("Select count(*) from aapps ", "aload")
            cscount.Text = dsMaster13.Tables(0).Rows(0).Item(0).ToString
            temppub13("Select count(*) from axisbank  where registeredon is not null", "aload")
            regcount.Text = dsMaster13.Tables(0).Rows(0).Item(0).ToString
            temppub13("Select count(*) from axisbank where courier is not null ", "aload")
            couriercount.Text = dsMaster13.Tables(0).Rows(0).Item(0).ToString
        Else
            MsgBox("Please select a single record to proceed.")
        End If

    End Sub


End Class
