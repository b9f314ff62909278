' Screens of Home whose files are missing: plain forms with only the members their callers use.
' Their menu items open them; they hold no job of their own (README, 008_MiveZa).
Public Class Bcollect : Inherits Form : End Class
Public Class ChkRegSchedule : Inherits Form : End Class
Public Class Communications : Inherits Form : End Class
Public Class DepositSlip : Inherits Form : End Class
Public Class ExportConfirmation : Inherits Form : End Class
Public Class ExportEnrCor : Inherits Form : End Class
Public Class ExportRegCor : Inherits Form : End Class
Public Class ExportValidation : Inherits Form : End Class
Public Class FinanceDNoteMega : Inherits Form : End Class
Public Class MISFr : Inherits Form : End Class
Public Class ManualDeposit : Inherits Form : End Class
Public Class NEFT : Inherits Form : End Class
Public Class NEFTAdmin : Inherits Form : End Class
Public Class NEFTCheck : Inherits Form : End Class
Public Class NEFTfollow : Inherits Form : End Class
Public Class NameChange : Inherits Form : End Class
Public Class RegCollection : Inherits Form : End Class
Public Class RegCount : Inherits Form : End Class
Public Class RegNrlT : Inherits Form : End Class
Public Class SMS3 : Inherits Form : End Class
Public Class SMS4 : Inherits Form : End Class
Public Class SMSN : Inherits Form : End Class
Public Class Schedule : Inherits Form : End Class
Public Class Studycentres : Inherits Form : End Class
Public Class UploadResult : Inherits Form : End Class
Public Class Uploadtestschedule : Inherits Form : End Class
Public Class VerifyBank : Inherits Form : End Class
Public Class batchdet : Inherits Form : End Class
Public Class batchdet1 : Inherits Form : End Class
Public Class cancelreg : Inherits Form : End Class
Public Class eApplication : Inherits Form : End Class
Public Class enosearch : Inherits Form : End Class
Public Class enrapp : Inherits Form : End Class
Public Class enrapp1 : Inherits Form : End Class
Public Class enrscr1 : Inherits Form : End Class
Public Class expIITJEE : Inherits Form : End Class
Public Class expSNJ : Inherits Form : End Class
Public Class expdues : Inherits Form : End Class
Public Class expenr : Inherits Form : End Class
Public Class expfullcor : Inherits Form : End Class
Public Class exportaxisb : Inherits Form : End Class
Public Class exportbounce : Inherits Form : End Class
Public Class exportdues : Inherits Form : End Class
Public Class exportpayments : Inherits Form : End Class
Public Class exportreg : Inherits Form : End Class
Public Class exportresult : Inherits Form : End Class
Public Class exppay : Inherits Form : End Class
Public Class expstr : Inherits Form : End Class
Public Class expstrc : Inherits Form : End Class
Public Class mreg : Inherits Form : End Class
Public Class regfollow : Inherits Form : End Class
Public Class regsearch : Inherits Form : End Class
Public Class retfollow : Inherits Form : End Class
Public Class strdprint : Inherits Form : End Class
Public Class testcentres : Inherits Form : End Class
Public Class testschedule : Inherits Form : End Class
Public Class transfer10 : Inherits Form : End Class
Public Class transfer11 : Inherits Form : End Class
Public Class uploadfeeplan : Inherits Form : End Class
Public Class v_feeplan : Inherits Form : End Class
Public Class Admin : Inherits Form
    ''' <summary>
    ''' The only member its callers use, a self-sizing label placed on the form.
    ''' </summary>
    Friend Label1 As New Label With {.Parent = Me, .AutoSize = True}
End Class
Public Class AcEno : Inherits Form
    ''' <summary>
    ''' Five boxes at tops 10, 40, 70, 100 and 130, each 30 pixels below the last and 300 wide, so
    ''' none overlaps.
    ''' </summary>
    Friend t1 As New TextBox With {.Parent = Me, .Top = 10, .Width = 300}
    Friend t2 As New TextBox With {.Parent = Me, .Top = 40, .Width = 300}
    Friend t3 As New TextBox With {.Parent = Me, .Top = 70, .Width = 300}
    Friend t4 As New TextBox With {.Parent = Me, .Top = 100, .Width = 300}
    Friend t5 As New TextBox With {.Parent = Me, .Top = 130, .Width = 300}
End Class
Public Class escrren3 : Inherits Form
    ''' <summary>
    ''' tstudy sits 30 pixels below tprogram, which keeps the default top of 0.
    ''' </summary>
    Friend tprogram As New TextBox With {.Parent = Me}
    Friend tstudy As New TextBox With {.Parent = Me, .Top = 30}
    Public Sub generateFormAck(ByVal regno As String, ByVal x As String)
    End Sub
End Class
Public Class feecalc2 : Inherits Form
    Friend Button3 As New Button With {.Parent = Me}
    ''' <summary>
    ''' Left 80 places Button4 beside Button3 instead of on top of it.
    ''' </summary>
    Friend Button4 As New Button With {.Parent = Me, .Left = 80}
End Class
Public Class feecalc3 : Inherits Form
    ''' <summary>
    ''' The grid fills the whole form.
    ''' </summary>
    Friend dgschol As New DataGridView With {.Parent = Me, .Dock = DockStyle.Fill}
End Class
''' <summary>
''' The MIS-Finance menu: each report item sets the Shared MISFOption and opens MISF1 beside it.
''' </summary>
Public Class MISF : Inherits Form
    ''' <summary>
    ''' Shared, so the value set by openreport lives on the class and is already set when MISF1 is
    ''' created and shown.
    ''' </summary>
    Public Shared MISFOption As String = ""
    ''' <summary>
    ''' Fill with a vertical stack lays the top-level items down the form as a side menu.
    ''' </summary>
    Friend MenuStrip1 As New MenuStrip With {.Dock = DockStyle.Fill, .LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow}
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body. MenuStrip1,
    ''' declared above, already exists when menu() adds to it; moving these fields above it would
    ''' make menu() fail on Nothing. Items appear in this order.
    ''' </summary>
    Friend RegistrationToolStripMenuItem As ToolStripMenuItem = menu("Registration", "OTAT-Cash", "OTAT-Wallet", "OTAT-Card", "OTAT-NEFT", "OTATo", "OTATc")
    Friend EnrollmentToolStripMenuItem As ToolStripMenuItem = menu("Enrollment", "EnrData", "transCC", "transPP")
    Friend ZaldedorToolStripMenuItem As ToolStripMenuItem = menu("Zaldedor", "Tab-Sales", "Tab-Purchase", "Tab-Collection")
    ''' <summary>
    ''' Called with no options, so this item has no drop-down entries and no click handler.
    ''' </summary>
    Friend USAUQToolStripMenuItem As ToolStripMenuItem = menu("USAUQ")
    Friend FinanceToolStripMenuItem As ToolStripMenuItem = menu("Finance", "PDCStatus-I", "PDCStatusRet-I", "PDCStatusRR-I", "NEFT-Modify", "View Reconc")
    Public Sub New()
        ' The strip already holds its items; only now is it put on the form.
        Controls.Add(MenuStrip1)
    End Sub
    ''' <summary>
    ''' Each option becomes a drop-down entry whose text is the option and whose click runs
    ''' openreport, so the text is the only thing that tells the reports apart.
    ''' </summary>
    Private Function menu(ByVal title As String, ByVal ParamArray options() As String) As ToolStripMenuItem
        Dim m As New ToolStripMenuItem(title)
        For Each o In options
            m.DropDownItems.Add(o, Nothing, AddressOf openreport)
        Next
        MenuStrip1.Items.Add(m)
        Return m
    End Function
    Private Sub openreport(ByVal sender As Object, ByVal e As EventArgs)
        ' The clicked entry's text, for example "OTAT-Cash", becomes the option.
        MISFOption = CType(sender, ToolStripItem).Text
        ' Disposes whatever is hosted in SplitContainer1.Panel2 and SplitContainer2.Panel2 before
        ' the report screen takes Panel2.
        clearpanel12()
        clearpanel22()
        Dim f As New MISF1
        ' A form must stop being top-level before it can be added to another control's Controls;
        ' adding it otherwise throws.
        f.TopLevel = False
        Eform1.SplitContainer1.Panel2.Controls.Add(f)
        f.FormBorderStyle = FormBorderStyle.None
        f.Dock = DockStyle.Fill
        f.Show()
    End Sub
End Class
