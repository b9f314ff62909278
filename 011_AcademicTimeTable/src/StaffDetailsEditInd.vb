' Opens the form in a locked state. On load it calls Change_Resolution with the form itself and
' True, hides TC1, and runs Disable to switch off every data-entry box. It then disables the edit
' and delete buttons and also hides delete. cmdView is not changed here, so it keeps whatever
' state the designer gave it and is the one command button left as designed.
Partial Public Class StaffDetailsEditInd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that methods of the form can handle these controls' events through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtFE1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFM As System.Windows.Forms.Label
    Friend WithEvents txtFM2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFM1 As System.Windows.Forms.Label
    Friend WithEvents txtFM1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFN As System.Windows.Forms.Label
    Friend WithEvents txtFN As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdView As System.Windows.Forms.Button
    Friend WithEvents lblECode As System.Windows.Forms.Label
    Friend WithEvents txtECode As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs once, when the form is first loaded. Every control change made here applies before the
    ''' user can act on the form.
    ''' </summary>
    Private Sub StaffDetailsEditInd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call Change_Resolution(Me, True)

        TC1.Visible = False
        ' Disable only switches off the data fields; it never touches the command buttons, so the
        ' next three lines set those separately.
        Call Disable()
        cmdEdit.Enabled = False
        cmdDelete.Enabled = False
        ' Delete is both disabled and hidden, so setting Enabled back to True on its own would
        ' still leave it invisible.
        cmdDelete.Visible = False
    End Sub

    ''' <summary>
    ''' Sets Enabled to False on each listed text box and on the two combo boxes, cmbCat and cmbWO.
    ''' A field added to the form stays editable unless it is also added to this list.
    ''' </summary>
    Private Sub Disable()
        txtEID.Enabled = False
        txtEC.Enabled = False
        txtEN.Enabled = False
        txtShN.Enabled = False
        cmbCat.Enabled = False
        txtEM.Enabled = False
        txtDept.Enabled = False
        txtCCentre.Enabled = False
        txtDoJC.Enabled = False
        txtCDesign.Enabled = False
        txtDobA.Enabled = False
        txtDobP.Enabled = False
        txtDoJF.Enabled = False
        cmbWO.Enabled = False
        txtSSA.Enabled = False
        txtLTO.Enabled = False
        txtDueProb.Enabled = False
        txtActProb.Enabled = False
        txtDueCon.Enabled = False
        txtActCon.Enabled = False
        txtMA.Enabled = False
        txtMC.Enabled = False
        txtMS.Enabled = False
        txtMP.Enabled = False
        txtMPh.Enabled = False
        txtMM.Enabled = False
        txtCA.Enabled = False
        txtCC.Enabled = False
        txtCS.Enabled = False
        txtCP.Enabled = False
        txtCPh.Enabled = False
        txtCM.Enabled = False
        txtPA.Enabled = False
        txtPC.Enabled = False
        txtPS.Enabled = False
        txtPP.Enabled = False
        txtPPh.Enabled = False
        txtPM.Enabled = False
        txtFN.Enabled = False
        txtFM1.Enabled = False
        txtFM2.Enabled = False
        txtFE1.Enabled = False
        txtFE2.Enabled = False
        txtFLL1.Enabled = False
        txtFLL2.Enabled = False
        txtMN.Enabled = False
        txtMMo1.Enabled = False
        txtMMo2.Enabled = False
        txtME1.Enabled = False
        txtME2.Enabled = False
        txtMLL1.Enabled = False
        txtMLL2.Enabled = False
        txtSN.Enabled = False
        txtSM1.Enabled = False
        txtSM2.Enabled = False
        txtSE1.Enabled = False
        txtSE2.Enabled = False
        txtSLL1.Enabled = False
        txtSLL2.Enabled = False
        txtChN1.Enabled = False
        txtCh1LL1.Enabled = False
        txtCh1LL2.Enabled = False
        txtChN2.Enabled = False
        txtCh2LL1.Enabled = False
        txtCh2LL2.Enabled = False
        txtChN3.Enabled = False
        txtCh3LL1.Enabled = False
        txtCh3LL2.Enabled = False
        txtChN4.Enabled = False
        txtCh4LL1.Enabled = False
        txtCh4LL2.Enabled = False
    End Sub

End Class
