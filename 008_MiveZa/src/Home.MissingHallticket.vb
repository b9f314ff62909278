' Adds two Home form actions: a menu item that passes a registration number to
' gst_fillhalltickets_missing through enrcheck14J and shows the first cell returned, and a link
' that opens the release-notes address held in settings. It also nests sms1, a flat record whose
' public string fields serialize under an XML root named data.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Xml.Serialization

Partial Public Class Home
    Inherits System.Windows.Forms.Form

    Private Sub MissingHallticketToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MissingHallticketToolStripMenuItem.Click
        Dim regno As String
        Dim dt As New DataTable
        regno = InputBox("Enter the Registration number", "REGNO")
        ' The input is trimmed before the check, so only exactly 19 non-blank characters go on; a
        ' cancelled InputBox gives an empty string and stops here.
        If Trim(regno).Length <> 19 Then
            Exit Sub
        End If
        Dim sp(0) As SqlParameter
        sp(0) = New SqlParameter("@rno", SqlDbType.NVarChar, 20)
        sp(0).Direction = ParameterDirection.Input
        sp(0).Value = Trim(regno)
        dt = enrcheck14J("gst_fillhalltickets_missing", sp)
        ' Only the first column of the first row is shown, prefixed as an output message; an empty
        ' result shows nothing.
        If dt.Rows.Count > 0 Then
            MsgBox("Out Msg:" & dt.Rows(0).Item(0).ToString)
        End If
    End Sub

    <XmlRoot("data", Namespace:="http://www.cpandl.com", IsNullable:=False)> _
Public Class sms1
        Public slno, id, customid, customid1, customid2, mobile, status As String
    End Class

    
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim relno As String = ""
        Try
            relno = My.Settings.ReleaseNotesUrl
            Process.Start(relno)
        Catch ex As Exception
            relno = "Error"
        End Try
    End Sub
End Class
