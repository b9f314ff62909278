<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Home
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents RegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckScheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintHallticketToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnrollmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinanceToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorporateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents NewToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NEFTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameChangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameChangeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepositSlipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FollowupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FollowupsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeecalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrationDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EApplicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportValidationDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportConfirmationDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdmissionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportRegDataToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NEFTApprovalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportEnrollmentDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportFeeduesDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportPaymentsDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportRegistrationDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportEnrDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportResultDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportResultDataToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportAxisBankDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportFeedetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestScheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadTestscheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadTestResultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerifyBankStmtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnrollmentDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeeduesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TRansfersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForwardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApprovalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelDuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestCentresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudyCentresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FPEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FollowupsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedNotJoinedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportFullDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrengthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumentReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STDifferenceDemandToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogoUploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScholarshipsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BouncingInstrumentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeeplanCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankCollectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportTransferDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STDifferenceDemandToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchoolDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STRCollectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateWalletToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyTestScheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelRegToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MregCashCollectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STRFollowupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestResultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintFeecalcSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreResultAnalysisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MISToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinanceToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintFormAckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateDirectInstToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintManualDepositSlipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineAcStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents PaytmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PromotionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransactionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrationReversalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportOnExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NEFTACDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestCentresToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudyCentresToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeePlansToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScholarshipsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestSchedulesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgramsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommencementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineAcStatusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HallticketUserPassToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameCorrectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DemandNoteMegacosmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MissingHallticketToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadOtherScholarshipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
End Class
