Imports MiveZa
Imports Xunit

' Cases of MIS reports (MISF1), from Home's Finance item after the login.
Public Class MisReportsTests

    ' A collection report (OTAT-Cash) and a tab report (Tab-Sales) of a range with no rows show zero
    ' rows, not an exception.
    <Fact>
    Public Sub MisReportsOfARangeWithNoRowsShowNone()
        Sql("sovereign", "DELETE FROM collections WHERE paydate BETWEEN '2001-01-01' AND '2001-01-31'")
        Dim labels As New List(Of String)
        Dim boxes = RunUi({}, Sub()
                                  Dim home = LoginHome()
                                  home.FinanceToolStripMenuItem2.PerformClick()
                                  Dim eform = CType(home.Panel7.Controls(0), Eform1)
                                  Dim misf = CType(eform.SplitContainer1.Panel1.Controls(0), MISF)
                                  For Each item In {misf.RegistrationToolStripMenuItem.DropDownItems(0), misf.ZaldedorToolStripMenuItem.DropDownItems(0)}
                                      item.PerformClick()
                                      Dim r = CType(eform.SplitContainer1.Panel2.Controls(0), MISF1)
                                      r.t_date1.Text = "01012001"
                                      r.t_date2.Text = "31012001"
                                      r.Button1.PerformClick()
                                      labels.Add(r.Label1.Text)
                                  Next
                              End Sub)
        Assert.Empty(boxes)
        Assert.Equal({"OTAT-Cash [2001-01-01 to 2001-01-31]", "Tab-Sales [2001-01-01 to 2001-01-31]"}, labels.Select(Function(l) l.Split({" is "}, StringSplitOptions.None)(0)).ToArray())
        Assert.All(labels, Sub(l) Assert.EndsWith(" __ 0 row(s)", l))
    End Sub
End Class
