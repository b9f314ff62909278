' Builds a list of registration centres the current user may see and writes account-group and
' ledger elements for an XML import file. xcentrecheck looks up the user's security row through
' mastersql1, whose result is read from dsMaster1, and then loads centre rows through mastersql,
' whose result is read from dsMaster, into cmbstudy. groupxml and ledgerxml write through the
' late-bound writerg, which must already hold an open XML writer placed where each new element
' belongs. repltxt then rewrites a finished file as plain text.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Object
Imports System.Text.RegularExpressions


Partial Public Class tally
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbstudy As System.Windows.Forms.ComboBox
    Dim writerg As Object
    Dim rights As Object
    Private Sub xcentrecheck()
        Dim i As Object
        cmbstudy.Items.Clear()
        ' Uses the first five characters of regby as the user id, so text shorter than five
        ' characters makes Substring throw; single quotes are doubled so the value stays inside
        ' the SQL literal.
        mastersql1("Select * from security where userid='" & Form1.regby.Text.ToString.Substring(0, 5).Replace("'", "''") & "' and rights='XTA'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            ' Set only when a security row exists; otherwise rights keeps its previous value.
            rights = True
            ' The third column holds the centre pattern list, and a lone "*" grants every centre.
            If dsMaster1.Tables(0).Rows(0).Item(2) = "*" Then

                mastersql("Select regcentrecode + ' ' + shortname from regaddresses order by shortname asc", "studys")

                For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                    cmbstudy.Items.Add(dsMaster.Tables(0).Rows(i).Item(0))
                Next
            ElseIf dsMaster1.Tables(0).Rows(0).Item(2) <> "" Then
                Dim univs As Object = ""
                Dim alpha As Object = ""
                Dim basic As Object = ""
                Dim basicl As Object = ""
                Dim cnt As Object = 0
                Dim bwh As Object = ""
                Dim condition As Object = ""
                ' Trailing commas are trimmed and exactly one is added so that every entry ends
                ' with a comma, e.g. "AB*,CD,," becomes "AB*,CD,".
                univs = dsMaster1.Tables(0).Rows(0).Item(2).ToString
                univs = univs.ToString().TrimEnd(",")
                univs = univs & ","

                If InStr(univs, "*") > 0 Or InStr(univs, ",") > 0 Then
                    ' "*" becomes the SQL LIKE wildcard "%", so "AB*" matches every centre code
                    ' starting with AB.
                    univs = Replace(univs, "*", "%")
                    While InStr(univs, ",") > 0
                        ' Takes the text before the first comma as the current pattern.
                        basic = Mid(univs, 1, InStr(univs, ",") - 1)
                        mastersql("Select regcentrecode + ' ' + shortname from regaddresses  where regcentrecode like '" & Replace(basic, "'", "''") & "'", "studys")
                        For cnt = 0 To dsMaster.Tables(0).Rows.Count - 1
                            cmbstudy.Items.Add(dsMaster.Tables(0).Rows(cnt).Item(0))
                        Next
                        ' Removes the first occurrence of the leading entry and its comma, so
                        ' "AB%,CD," becomes "CD," and then "", which ends the loop.
                        univs = Replace(univs, Mid(univs, 1, InStr(univs, ",")), "", 1, 1)
                    End While

                End If
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Writes one complete GROUP element with the group name as both attribute and list entry, the
    ''' given parent, and fixed Yes/No property values.
    ''' </summary>
    Private Sub groupxml(ByVal gpname, ByVal parentname)
        writerg.WriteStartElement("GROUP")
        writerg.WriteAttributeString("NAME", gpname)
        writerg.WriteAttributeString("ACTION", "Create")
        writerg.WriteStartElement("NAME.LIST")
        writerg.WriteStartElement("NAME")
        writerg.WriteString(gpname)
        writerg.WriteEndElement()
        writerg.WriteEndElement()
        writerg.WriteStartElement("PARENT")
        writerg.WriteString(parentname)
        writerg.WriteEndElement()
        writerg.WriteStartElement("BASICGROUPISCALCULABLE")
        writerg.WriteString("No")
        writerg.WriteEndElement()
        writerg.WriteStartElement("ISBILLWISEON")
        writerg.WriteString("Yes")
        writerg.WriteEndElement()
        writerg.WriteStartElement("ISADDABLE")
        writerg.WriteString("No")
        writerg.WriteEndElement()
        writerg.WriteStartElement("ISREVENUE")
        writerg.WriteString("No")
        writerg.WriteEndElement()
        writerg.WriteStartElement("AFFECTSGROSSPROFIT")
        writerg.WriteString("No")
        writerg.WriteEndElement()
        writerg.WriteStartElement("ISDEEMEDPOSITIVE")
        writerg.WriteString("Yes")
        writerg.WriteEndElement()
        writerg.WriteStartElement("TRACKNEGATIVEBALANCES")
        writerg.WriteString("No")
        writerg.WriteEndElement()
        writerg.WriteStartElement("ISCONDENSED")
        writerg.WriteString("No")
        writerg.WriteEndElement()
        writerg.WriteStartElement("AFFECTSSTOCK")
        writerg.WriteString("No")
        writerg.WriteEndElement()
        writerg.WriteStartElement("SORTPOSITION")
        writerg.WriteString("No")
        writerg.WriteEndElement()
        writerg.WriteStartElement("ISSUBLEDGER")
        writerg.WriteString("No")
        writerg.WriteEndElement()
        writerg.WriteStartElement("ISBILLWISEON")
        writerg.WriteString("Yes")
        writerg.WriteEndElement()
        writerg.WriteStartElement("ISCOSTCENTRESON")
        writerg.WriteString("Yes")
        writerg.WriteEndElement()
        ' Closes the GROUP element opened at the start.
        writerg.WriteEndElement()

    End Sub
    ''' <summary>
    ''' Writes one LEDGER element with the name repeated in its additional-name and name lists under
    ''' the given parent.
    ''' </summary>
    Private Sub ledgerxml(ByVal gpname, ByVal parentname)
        writerg.WriteStartElement("LEDGER")
        writerg.WriteAttributeString("NAME", gpname)
        writerg.WriteAttributeString("ACTION", "Create")
        writerg.WriteStartElement("ADDITIONALNAME.LIST")
        writerg.WriteStartElement("ADDITIONALNAME")
        writerg.WriteString(gpname)
        writerg.WriteEndElement()
        writerg.WriteEndElement()
        writerg.WriteStartElement("PARENT")
        writerg.WriteString(parentname)
        writerg.WriteEndElement()
        writerg.WriteStartElement("NAME.LIST")
        writerg.WriteStartElement("NAME")
        writerg.WriteString(gpname)
        writerg.WriteEndElement()
        writerg.WriteEndElement()
        writerg.WriteEndElement()

    End Sub
    ''' <summary>
    ''' Reads the whole file with FileSystemObject in read mode, then overwrites it with the edited
    ''' text.
    ''' </summary>
    Private Sub repltxt(ByVal fin)
        Dim fs As Object, fl As Object, fw As Object, str As String
        fs = CreateObject("Scripting.FileSystemObject")
        fl = fs.OpenTextFile(fin, 1)
        str = fl.ReadAll
        fl.Close()
        ' Drops the UDF namespace declaration from closing message tags, leaving a bare closing
        ' tag name.
        str = Replace(str, "/TALLYMESSAGE xmlns:UDF=""TallyUDF""", "/TALLYMESSAGE")
        fw = fs.CreateTextFile(fin, True)
        fw.Write(str)
        fw.Close()
    End Sub
End Class
