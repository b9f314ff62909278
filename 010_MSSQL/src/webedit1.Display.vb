' Builds SQL filter text and fills the edit form from shared state. controlcents turns a
' comma-separated code list into an rc clause, which it returns, and a centres LIKE clause, which
' it stores in PASSCENTRES. display copies row RECD of dsMaster's first table into the text boxes
' by column position. xcentrecheck and xprogcheck query the security table through mastersql1 and
' clear rights when nothing comes back in dsMaster1.
Imports MySql.Data.MySqlClient


Partial Public Class webedit1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns "" for "*", "NO" for an empty input or any exception, and otherwise an OR-joined rc
    ''' clause. For example, "A1,B2" returns "rc = 'A1' or  rc = 'B2'" and sets PASSCENTRES to
    ''' "centres like '%A1%' or centres like '%B2%'". For "*", PASSCENTRES is left as it was.
    ''' </summary>
    Public Function controlcents(ByVal t) As Object
        Dim a As Object
        a = ""
        Try
            If t <> "" Then
                If t = "*" Then
                    a = ""
                Else
                    a = "~"
                    ' Escaping happens before the split, so the commas stay in place as
                    ' separators.
                    t = MySqlHelper.EscapeString(t.ToString)
                    ' InStr is 1-based, so InStr - 1 is the length of the piece before the comma,
                    ' and Substring(InStr) starts just past the comma.
                    Do Until InStr(t, ",") <= 0
                        ' The "~" marker means no piece has been added yet, so the first piece
                        ' starts both clauses instead of appending " or".
                        If a = "~" Then
                            a = "rc = '" & (t.ToString.Substring(0, InStr(t, ",") - 1) & "'")
                            PASSCENTRES = "centres like '%" & (t.ToString.Substring(0, InStr(t, ",") - 1) & "%'")

                            t = t.ToString.Substring(InStr(t, ","))

                        Else
                            a = a & " or rc = '" & (t.ToString.Substring(0, InStr(t, ",") - 1)) & "'"
                            PASSCENTRES = PASSCENTRES & " or centres like '%" & (t.ToString.Substring(0, InStr(t, ",") - 1) & "%'")

                            t = t.ToString.Substring(InStr(t, ","))

                        End If
                    Loop
                    ' This adds the text after the last comma, or the whole input when it has no
                    ' comma. With "A1", a becomes "rc = 'A1'" and PASSCENTRES becomes " centres
                    ' like '%A1%'".
                    If a = "~" Then
                        a = "rc = '" & (t) & "'"
                        PASSCENTRES = " centres like '%" & (t) & "%'"
                    Else
                        a = a & " or  rc = '" & (t) & "'"
                        PASSCENTRES = PASSCENTRES & " or centres like '%" & (t) & "%'"
                    End If

                End If


                controlcents = a
            Else
                controlcents = "NO"
            End If
        Catch ex As Exception
            controlcents = "NO"
        End Try

    End Function

    Private Sub display()

        ' RECD must be a valid row index in the first table. Every field is read by column
        ' position, so a change in the table's column order would shift every box.
        lsid.Text = dsMaster.Tables(0).Rows(RECD)(63).ToString
        ' Names are trimmed and set to proper case, so "SMITH " shows as "Smith".
        tsname.Text = StrConv(Trim(dsMaster.Tables(0).Rows(RECD)(1).ToString), VbStrConv.ProperCase)
        tfname.Text = StrConv(Trim(dsMaster.Tables(0).Rows(RECD)(2).ToString), VbStrConv.ProperCase)

        tmname.Text = StrConv(Trim(dsMaster.Tables(0).Rows(RECD)(35).ToString), VbStrConv.ProperCase)
        tma1.Text = dsMaster.Tables(0).Rows(RECD)(16).ToString
        tma2.Text = dsMaster.Tables(0).Rows(RECD)(17).ToString
        tmc.Text = dsMaster.Tables(0).Rows(RECD)(18).ToString
        tms.Text = dsMaster.Tables(0).Rows(RECD)(19).ToString
        tmp.Text = dsMaster.Tables(0).Rows(RECD)(21).ToString

        tpa1.Text = dsMaster.Tables(0).Rows(RECD)(22).ToString
        tpa2.Text = dsMaster.Tables(0).Rows(RECD)(23).ToString
        tpc.Text = dsMaster.Tables(0).Rows(RECD)(24).ToString
        tps.Text = dsMaster.Tables(0).Rows(RECD)(25).ToString
        tpp.Text = dsMaster.Tables(0).Rows(RECD)(27).ToString
        tla1.Text = dsMaster.Tables(0).Rows(RECD)(28).ToString
        tla2.Text = dsMaster.Tables(0).Rows(RECD)(29).ToString
        tlc.Text = dsMaster.Tables(0).Rows(RECD)(30).ToString
        tls.Text = dsMaster.Tables(0).Rows(RECD)(31).ToString
        tlp.Text = dsMaster.Tables(0).Rows(RECD)(33).ToString

        tsmo.Text = dsMaster.Tables(0).Rows(RECD)(7).ToString
        tfmo.Text = dsMaster.Tables(0).Rows(RECD)(46).ToString
        tmmo.Text = dsMaster.Tables(0).Rows(RECD)(58).ToString

        tsma.Text = dsMaster.Tables(0).Rows(RECD)(8).ToString
        tfma.Text = dsMaster.Tables(0).Rows(RECD)(47).ToString
        tmma.Text = dsMaster.Tables(0).Rows(RECD)(59).ToString

        ' Keeps only the text before the first space, dropping the time part. If there is no
        ' space, the text is shown whole.
        Dim sdob As String = dsMaster.Tables(0).Rows(RECD)(3).ToString
        If sdob.IndexOf(" ") >= 0 Then sdob = sdob.Remove(sdob.IndexOf(" "))
        tdob.Text = sdob

        ' Only the exact text "True" gives M. Any other value, including an empty one, shows F.
        If dsMaster.Tables(0).Rows(RECD)(4).ToString = "True" Then
            tsex.Text = "M"
        Else
            tsex.Text = "F"
        End If
        tph.Text = dsMaster.Tables(0).Rows(RECD)(6).ToString

        tfq.Text = dsMaster.Tables(0).Rows(RECD)(36).ToString
        tfoc.Text = dsMaster.Tables(0).Rows(RECD)(37).ToString

        tfor.Text = dsMaster.Tables(0).Rows(RECD)(39).ToString
        tfoad1.Text = dsMaster.Tables(0).Rows(RECD)(40).ToString
        tfoad2.Text = dsMaster.Tables(0).Rows(RECD)(41).ToString
        tfoph.Text = dsMaster.Tables(0).Rows(RECD)(43).ToString
        tfph.Text = dsMaster.Tables(0).Rows(RECD)(44).ToString


        tmq.Text = dsMaster.Tables(0).Rows(RECD)(48).ToString
        tmoc.Text = dsMaster.Tables(0).Rows(RECD)(49).ToString
        tmor.Text = dsMaster.Tables(0).Rows(RECD)(51).ToString
        tmoad1.Text = dsMaster.Tables(0).Rows(RECD)(52).ToString
        tmoad2.Text = dsMaster.Tables(0).Rows(RECD)(53).ToString
        tmoph.Text = dsMaster.Tables(0).Rows(RECD)(55).ToString
        tmph.Text = dsMaster.Tables(0).Rows(RECD)(56).ToString

        tpt.Text = dsMaster.Tables(0).Rows(RECD)(81).ToString
        tct.Text = dsMaster.Tables(0).Rows(RECD)(82).ToString
        tmt.Text = dsMaster.Tables(0).Rows(RECD)(83).ToString
        tbt.Text = dsMaster.Tables(0).Rows(RECD)(84).ToString
        tpr.Text = dsMaster.Tables(0).Rows(RECD)(85).ToString

    End Sub

    Private Sub xcentrecheck()
        ' The user id is the first five characters of Form1.regby, so that text needs at least
        ' five characters or Substring throws. Results arrive in dsMaster1.Tables(0) under the
        ' name "scentre".
        mastersql1("Select * from security where userid='" & MySqlHelper.EscapeString(Form1.regby.Text.ToString.Substring(0, 5)) & "' and rights='UCD'", "scentre")
        ' Only a missing match changes rights. A match leaves whatever value rights already holds.
        If dsMaster1.Tables(0).Rows.Count <= 0 Then
            rights = False
        End If
    End Sub

    Private Sub xprogcheck()
        ' Runs the same query and check as xcentrecheck, on the same user id and the same UCD
        ' right.
        mastersql1("Select * from security where userid='" & MySqlHelper.EscapeString(Form1.regby.Text.ToString.Substring(0, 5)) & "' and rights='UCD'", "scentre")
        If dsMaster1.Tables(0).Rows.Count <= 0 Then
            rights = False
        End If

    End Sub

End Class
