<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationRegistrationType = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationRegistrationScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationNewRegistrationScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationRegistrationSplitScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationRegistrationWizard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationEditRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationEapps = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationEappsEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationApplicationForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationOfflineRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationOfflineRegistrationEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationRegistrationTestCentre = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationUsaUniversityRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationApplicationFormUsaunivQuest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationMassRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationAlterRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationCheckOldRecord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationSearchRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationSearchEnrollment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationPrintHallTicket = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationTestCentres = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationPrograms = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationAddSchool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegistrationCleanSchoolNames = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentEnrollmentScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentFeeCollectionOld = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentAdditionalPayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentFeeCollectionApproval = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentAdminCharges = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentOnlineAccountProfileStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentOnlinePaymentStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentNeftControl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentStCollection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentServiceTaxRevision2015Circular = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentEditStudent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentOnlineUpdateRequests = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentOnlineUpdateRequestsReview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentBatchChangeRequests = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentBankStatementLinking = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentBatchAssociation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnrollmentImportData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestSchedules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestSchedulesView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestSchedulesEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestSchedulesSeatingPlan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestSchedulesInsertMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdmissionTestResult = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdmissionTestResultResultViewingStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdmissionTestResultTestResultExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdmissionTestResultTestResultExportMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdmissionTestResultSelectedNotJoined = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdmissionTestResultSelectedNotJoinedAid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdmissionTestResultNotSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdmissionTestResultNotSelectedR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFeeDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFeeDetailsFeeHeads = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFeeDetailsFeePlans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFeeDetailsExamSchedules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsFeeCollection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsSelectedNotJoined = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsEnrollmentCount = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsRegistrationCount = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsCashFlow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsCentreEnrollments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsCentreXProgramme = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsEnrollmentReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTransfers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsRegistrationNumberUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsRegistrationNumberExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsRegistrationCount1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsRegistrationCountCentre = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsGoalSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsFacultyPerformanceAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsCashMis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsAxisBankTransactions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsAxisBankApplications = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportsTallyExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESchedule = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEScheduleSmsCreditMgmt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConsignmentMgmt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConsignmentMgmtConsignments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGeneral = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGeneralChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGeneralInstallationCentreDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGeneralSetClock = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.regby = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RegCentreCode = New System.Windows.Forms.Label()
        Me.RegCentre = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRegistration, Me.mnuEnrollment, Me.mnuTestSchedules, Me.mnuAdmissionTestResult, Me.mnuFeeDetails, Me.mnuReports, Me.mnuESchedule, Me.mnuConsignmentMgmt, Me.mnuGeneral})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        '
        'mnuRegistrationRegistrationType
        '
        Me.mnuRegistrationRegistrationType.Name = "mnuRegistrationRegistrationType"
        Me.mnuRegistrationRegistrationType.Text = "Registration Type"
        Me.mnuRegistrationRegistrationType.Tag = "reg1"
        '
        'mnuRegistrationRegistrationScreen
        '
        Me.mnuRegistrationRegistrationScreen.Name = "mnuRegistrationRegistrationScreen"
        Me.mnuRegistrationRegistrationScreen.Text = "Registration Screen"
        Me.mnuRegistrationRegistrationScreen.Tag = "Quick"
        '
        'mnuRegistrationNewRegistrationScreen
        '
        Me.mnuRegistrationNewRegistrationScreen.Name = "mnuRegistrationNewRegistrationScreen"
        Me.mnuRegistrationNewRegistrationScreen.Text = "New Registration Screen"
        Me.mnuRegistrationNewRegistrationScreen.Tag = "Reg15"
        '
        'mnuRegistrationRegistration
        '
        Me.mnuRegistrationRegistration.Name = "mnuRegistrationRegistration"
        Me.mnuRegistrationRegistration.Text = "Registration"
        Me.mnuRegistrationRegistration.Tag = "reg16"
        '
        'mnuRegistrationRegistrationSplitScreen
        '
        Me.mnuRegistrationRegistrationSplitScreen.Name = "mnuRegistrationRegistrationSplitScreen"
        Me.mnuRegistrationRegistrationSplitScreen.Text = "Registration (Split Screen)"
        Me.mnuRegistrationRegistrationSplitScreen.Tag = "Reg14"
        '
        'mnuRegistrationRegistrationWizard
        '
        Me.mnuRegistrationRegistrationWizard.Name = "mnuRegistrationRegistrationWizard"
        Me.mnuRegistrationRegistrationWizard.Text = "Registration Wizard"
        Me.mnuRegistrationRegistrationWizard.Tag = "regedit"
        '
        'mnuRegistrationEditRegistration
        '
        Me.mnuRegistrationEditRegistration.Name = "mnuRegistrationEditRegistration"
        Me.mnuRegistrationEditRegistration.Text = "Edit Registration"
        Me.mnuRegistrationEditRegistration.Tag = "RegEditN"
        '
        'mnuRegistrationEapps
        '
        Me.mnuRegistrationEapps.Name = "mnuRegistrationEapps"
        Me.mnuRegistrationEapps.Text = "eApps"
        Me.mnuRegistrationEapps.Tag = "editregnew"
        '
        'mnuRegistrationEappsEntry
        '
        Me.mnuRegistrationEappsEntry.Name = "mnuRegistrationEappsEntry"
        Me.mnuRegistrationEappsEntry.Text = "eApps Entry"
        Me.mnuRegistrationEappsEntry.Tag = "eAppsN"
        '
        'mnuRegistrationApplicationForm
        '
        Me.mnuRegistrationApplicationForm.Name = "mnuRegistrationApplicationForm"
        Me.mnuRegistrationApplicationForm.Text = "Application Form"
        Me.mnuRegistrationApplicationForm.Tag = "regform"
        '
        'mnuRegistrationOfflineRegistration
        '
        Me.mnuRegistrationOfflineRegistration.Name = "mnuRegistrationOfflineRegistration"
        Me.mnuRegistrationOfflineRegistration.Text = "Offline Registration"
        Me.mnuRegistrationOfflineRegistration.Tag = "offreg"
        '
        'mnuRegistrationOfflineRegistrationEntry
        '
        Me.mnuRegistrationOfflineRegistrationEntry.Name = "mnuRegistrationOfflineRegistrationEntry"
        Me.mnuRegistrationOfflineRegistrationEntry.Text = "Offline Registration Entry"
        Me.mnuRegistrationOfflineRegistrationEntry.Tag = "Vital"
        '
        'mnuRegistrationRegistrationTestCentre
        '
        Me.mnuRegistrationRegistrationTestCentre.Name = "mnuRegistrationRegistrationTestCentre"
        Me.mnuRegistrationRegistrationTestCentre.Text = "Registration - Test Centre"
        Me.mnuRegistrationRegistrationTestCentre.Tag = "TCRegNew"
        '
        'mnuRegistrationUsaUniversityRegistration
        '
        Me.mnuRegistrationUsaUniversityRegistration.Name = "mnuRegistrationUsaUniversityRegistration"
        Me.mnuRegistrationUsaUniversityRegistration.Text = "USA University Registration"
        Me.mnuRegistrationUsaUniversityRegistration.Tag = "reguniv"
        '
        'mnuRegistrationApplicationFormUsaunivQuest
        '
        Me.mnuRegistrationApplicationFormUsaunivQuest.Name = "mnuRegistrationApplicationFormUsaunivQuest"
        Me.mnuRegistrationApplicationFormUsaunivQuest.Text = "Application Form - USAUNIV QUEST"
        Me.mnuRegistrationApplicationFormUsaunivQuest.Tag = "regusauniv"
        '
        'mnuRegistrationMassRegistration
        '
        Me.mnuRegistrationMassRegistration.Name = "mnuRegistrationMassRegistration"
        Me.mnuRegistrationMassRegistration.Text = "Mass Registration"
        Me.mnuRegistrationMassRegistration.Tag = "mass1"
        '
        'mnuRegistrationAlterRegistration
        '
        Me.mnuRegistrationAlterRegistration.Name = "mnuRegistrationAlterRegistration"
        Me.mnuRegistrationAlterRegistration.Text = "Alter Registration"
        Me.mnuRegistrationAlterRegistration.Tag = "AlterReg"
        '
        'mnuRegistrationCheckOldRecord
        '
        Me.mnuRegistrationCheckOldRecord.Name = "mnuRegistrationCheckOldRecord"
        Me.mnuRegistrationCheckOldRecord.Text = "Check Old Record"
        Me.mnuRegistrationCheckOldRecord.Tag = "oldcheck"
        '
        'mnuRegistrationEnquiry
        '
        Me.mnuRegistrationEnquiry.Name = "mnuRegistrationEnquiry"
        Me.mnuRegistrationEnquiry.Text = "Enquiry"
        Me.mnuRegistrationEnquiry.Tag = "enquiry"
        '
        'mnuRegistrationSearchRegistration
        '
        Me.mnuRegistrationSearchRegistration.Name = "mnuRegistrationSearchRegistration"
        Me.mnuRegistrationSearchRegistration.Text = "Search Registration"
        Me.mnuRegistrationSearchRegistration.Tag = "Search"
        '
        'mnuRegistrationSearchEnrollment
        '
        Me.mnuRegistrationSearchEnrollment.Name = "mnuRegistrationSearchEnrollment"
        Me.mnuRegistrationSearchEnrollment.Text = "Search Enrollment"
        Me.mnuRegistrationSearchEnrollment.Tag = "searcheno"
        '
        'mnuRegistrationPrintHallTicket
        '
        Me.mnuRegistrationPrintHallTicket.Name = "mnuRegistrationPrintHallTicket"
        Me.mnuRegistrationPrintHallTicket.Text = "Print Hall Ticket"
        Me.mnuRegistrationPrintHallTicket.Tag = "printscr"
        '
        'mnuRegistrationPrintPreview
        '
        Me.mnuRegistrationPrintPreview.Name = "mnuRegistrationPrintPreview"
        Me.mnuRegistrationPrintPreview.Text = "Print Preview"
        Me.mnuRegistrationPrintPreview.Tag = "printview"
        '
        'mnuRegistrationTestCentres
        '
        Me.mnuRegistrationTestCentres.Name = "mnuRegistrationTestCentres"
        Me.mnuRegistrationTestCentres.Text = "Test Centres"
        Me.mnuRegistrationTestCentres.Tag = "testcents"
        '
        'mnuRegistrationPrograms
        '
        Me.mnuRegistrationPrograms.Name = "mnuRegistrationPrograms"
        Me.mnuRegistrationPrograms.Text = "Programs"
        Me.mnuRegistrationPrograms.Tag = "programs"
        '
        'mnuRegistrationAddSchool
        '
        Me.mnuRegistrationAddSchool.Name = "mnuRegistrationAddSchool"
        Me.mnuRegistrationAddSchool.Text = "Add School"
        Me.mnuRegistrationAddSchool.Tag = "schooladd"
        '
        'mnuRegistrationCleanSchoolNames
        '
        Me.mnuRegistrationCleanSchoolNames.Name = "mnuRegistrationCleanSchoolNames"
        Me.mnuRegistrationCleanSchoolNames.Text = "Clean School Names"
        Me.mnuRegistrationCleanSchoolNames.Tag = "cleanschool"
        '
        'mnuRegistration
        '
        Me.mnuRegistration.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRegistrationRegistrationType, Me.mnuRegistrationRegistrationScreen, Me.mnuRegistrationNewRegistrationScreen, Me.mnuRegistrationRegistration, Me.mnuRegistrationRegistrationSplitScreen, Me.mnuRegistrationRegistrationWizard, Me.mnuRegistrationEditRegistration, Me.mnuRegistrationEapps, Me.mnuRegistrationEappsEntry, Me.mnuRegistrationApplicationForm, Me.mnuRegistrationOfflineRegistration, Me.mnuRegistrationOfflineRegistrationEntry, Me.mnuRegistrationRegistrationTestCentre, Me.mnuRegistrationUsaUniversityRegistration, Me.mnuRegistrationApplicationFormUsaunivQuest, Me.mnuRegistrationMassRegistration, Me.mnuRegistrationAlterRegistration, Me.mnuRegistrationCheckOldRecord, Me.mnuRegistrationEnquiry, Me.mnuRegistrationSearchRegistration, Me.mnuRegistrationSearchEnrollment, Me.mnuRegistrationPrintHallTicket, Me.mnuRegistrationPrintPreview, Me.mnuRegistrationTestCentres, Me.mnuRegistrationPrograms, Me.mnuRegistrationAddSchool, Me.mnuRegistrationCleanSchoolNames})
        Me.mnuRegistration.Name = "mnuRegistration"
        Me.mnuRegistration.Text = "Registration"
        '
        'mnuEnrollmentEnrollmentScreen
        '
        Me.mnuEnrollmentEnrollmentScreen.Name = "mnuEnrollmentEnrollmentScreen"
        Me.mnuEnrollmentEnrollmentScreen.Text = "Enrollment Screen"
        Me.mnuEnrollmentEnrollmentScreen.Tag = "Enroll"
        '
        'mnuEnrollmentFeeCollectionOld
        '
        Me.mnuEnrollmentFeeCollectionOld.Name = "mnuEnrollmentFeeCollectionOld"
        Me.mnuEnrollmentFeeCollectionOld.Text = "Fee Collection (Old)"
        Me.mnuEnrollmentFeeCollectionOld.Tag = "enrollment2"
        '
        'mnuEnrollmentAdditionalPayment
        '
        Me.mnuEnrollmentAdditionalPayment.Name = "mnuEnrollmentAdditionalPayment"
        Me.mnuEnrollmentAdditionalPayment.Text = "Additional Payment"
        Me.mnuEnrollmentAdditionalPayment.Tag = "additional"
        '
        'mnuEnrollmentFeeCollectionApproval
        '
        Me.mnuEnrollmentFeeCollectionApproval.Name = "mnuEnrollmentFeeCollectionApproval"
        Me.mnuEnrollmentFeeCollectionApproval.Text = "Fee Collection Approval"
        Me.mnuEnrollmentFeeCollectionApproval.Tag = "feeapprove1"
        '
        'mnuEnrollmentAdminCharges
        '
        Me.mnuEnrollmentAdminCharges.Name = "mnuEnrollmentAdminCharges"
        Me.mnuEnrollmentAdminCharges.Text = "Admin Charges"
        Me.mnuEnrollmentAdminCharges.Tag = "Admincharges"
        '
        'mnuEnrollmentTransfer
        '
        Me.mnuEnrollmentTransfer.Name = "mnuEnrollmentTransfer"
        Me.mnuEnrollmentTransfer.Text = "Transfer"
        Me.mnuEnrollmentTransfer.Tag = "transmenuc"
        '
        'mnuEnrollmentOnlineAccountProfileStatus
        '
        Me.mnuEnrollmentOnlineAccountProfileStatus.Name = "mnuEnrollmentOnlineAccountProfileStatus"
        Me.mnuEnrollmentOnlineAccountProfileStatus.Text = "Online Account / Profile Status"
        Me.mnuEnrollmentOnlineAccountProfileStatus.Tag = "checkOAC"
        '
        'mnuEnrollmentOnlinePaymentStatus
        '
        Me.mnuEnrollmentOnlinePaymentStatus.Name = "mnuEnrollmentOnlinePaymentStatus"
        Me.mnuEnrollmentOnlinePaymentStatus.Text = "Online Payment Status"
        Me.mnuEnrollmentOnlinePaymentStatus.Tag = "checkOnline"
        '
        'mnuEnrollmentNeftControl
        '
        Me.mnuEnrollmentNeftControl.Name = "mnuEnrollmentNeftControl"
        Me.mnuEnrollmentNeftControl.Text = "NEFT Control"
        Me.mnuEnrollmentNeftControl.Tag = "NEFTcontrol"
        '
        'mnuEnrollmentStCollection
        '
        Me.mnuEnrollmentStCollection.Name = "mnuEnrollmentStCollection"
        Me.mnuEnrollmentStCollection.Text = "ST Collection"
        Me.mnuEnrollmentStCollection.Tag = "st15collection"
        '
        'mnuEnrollmentServiceTaxRevision2015Circular
        '
        Me.mnuEnrollmentServiceTaxRevision2015Circular.Name = "mnuEnrollmentServiceTaxRevision2015Circular"
        Me.mnuEnrollmentServiceTaxRevision2015Circular.Text = "Service Tax Revision 2015 - Circular"
        Me.mnuEnrollmentServiceTaxRevision2015Circular.Tag = "str15_demand"
        '
        'mnuEnrollmentEditStudent
        '
        Me.mnuEnrollmentEditStudent.Name = "mnuEnrollmentEditStudent"
        Me.mnuEnrollmentEditStudent.Text = "Edit Student"
        Me.mnuEnrollmentEditStudent.Tag = "studedit"
        '
        'mnuEnrollmentOnlineUpdateRequests
        '
        Me.mnuEnrollmentOnlineUpdateRequests.Name = "mnuEnrollmentOnlineUpdateRequests"
        Me.mnuEnrollmentOnlineUpdateRequests.Text = "Online Update Requests"
        Me.mnuEnrollmentOnlineUpdateRequests.Tag = "webedit"
        '
        'mnuEnrollmentOnlineUpdateRequestsReview
        '
        Me.mnuEnrollmentOnlineUpdateRequestsReview.Name = "mnuEnrollmentOnlineUpdateRequestsReview"
        Me.mnuEnrollmentOnlineUpdateRequestsReview.Text = "Online Update Requests (Review)"
        Me.mnuEnrollmentOnlineUpdateRequestsReview.Tag = "webedit1"
        '
        'mnuEnrollmentBatchChangeRequests
        '
        Me.mnuEnrollmentBatchChangeRequests.Name = "mnuEnrollmentBatchChangeRequests"
        Me.mnuEnrollmentBatchChangeRequests.Text = "Batch Change Requests"
        Me.mnuEnrollmentBatchChangeRequests.Tag = "webedit2"
        '
        'mnuEnrollmentBankStatementLinking
        '
        Me.mnuEnrollmentBankStatementLinking.Name = "mnuEnrollmentBankStatementLinking"
        Me.mnuEnrollmentBankStatementLinking.Text = "Bank Statement Linking"
        Me.mnuEnrollmentBankStatementLinking.Tag = "Insupdate"
        '
        'mnuEnrollmentBatchAssociation
        '
        Me.mnuEnrollmentBatchAssociation.Name = "mnuEnrollmentBatchAssociation"
        Me.mnuEnrollmentBatchAssociation.Text = "Batch Association"
        Me.mnuEnrollmentBatchAssociation.Tag = "batchassociate3"
        '
        'mnuEnrollmentImportData
        '
        Me.mnuEnrollmentImportData.Name = "mnuEnrollmentImportData"
        Me.mnuEnrollmentImportData.Text = "Import Data"
        Me.mnuEnrollmentImportData.Tag = "Importscr"
        '
        'mnuEnrollment
        '
        Me.mnuEnrollment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEnrollmentEnrollmentScreen, Me.mnuEnrollmentFeeCollectionOld, Me.mnuEnrollmentAdditionalPayment, Me.mnuEnrollmentFeeCollectionApproval, Me.mnuEnrollmentAdminCharges, Me.mnuEnrollmentTransfer, Me.mnuEnrollmentOnlineAccountProfileStatus, Me.mnuEnrollmentOnlinePaymentStatus, Me.mnuEnrollmentNeftControl, Me.mnuEnrollmentStCollection, Me.mnuEnrollmentServiceTaxRevision2015Circular, Me.mnuEnrollmentEditStudent, Me.mnuEnrollmentOnlineUpdateRequests, Me.mnuEnrollmentOnlineUpdateRequestsReview, Me.mnuEnrollmentBatchChangeRequests, Me.mnuEnrollmentBankStatementLinking, Me.mnuEnrollmentBatchAssociation, Me.mnuEnrollmentImportData})
        Me.mnuEnrollment.Name = "mnuEnrollment"
        Me.mnuEnrollment.Text = "Enrollment"
        '
        'mnuTestSchedulesView
        '
        Me.mnuTestSchedulesView.Name = "mnuTestSchedulesView"
        Me.mnuTestSchedulesView.Text = "View"
        Me.mnuTestSchedulesView.Tag = "Controlsview"
        '
        'mnuTestSchedulesEdit
        '
        Me.mnuTestSchedulesEdit.Name = "mnuTestSchedulesEdit"
        Me.mnuTestSchedulesEdit.Text = "Edit"
        Me.mnuTestSchedulesEdit.Tag = "Schedule"
        '
        'mnuTestSchedulesSeatingPlan
        '
        Me.mnuTestSchedulesSeatingPlan.Name = "mnuTestSchedulesSeatingPlan"
        Me.mnuTestSchedulesSeatingPlan.Text = "Seating Plan"
        Me.mnuTestSchedulesSeatingPlan.Tag = "schedules1"
        '
        'mnuTestSchedulesInsertMessage
        '
        Me.mnuTestSchedulesInsertMessage.Name = "mnuTestSchedulesInsertMessage"
        Me.mnuTestSchedulesInsertMessage.Text = "Insert Message"
        Me.mnuTestSchedulesInsertMessage.Tag = "sendsched"
        '
        'mnuTestSchedules
        '
        Me.mnuTestSchedules.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTestSchedulesView, Me.mnuTestSchedulesEdit, Me.mnuTestSchedulesSeatingPlan, Me.mnuTestSchedulesInsertMessage})
        Me.mnuTestSchedules.Name = "mnuTestSchedules"
        Me.mnuTestSchedules.Text = "Test Schedules"
        '
        'mnuAdmissionTestResultResultViewingStatus
        '
        Me.mnuAdmissionTestResultResultViewingStatus.Name = "mnuAdmissionTestResultResultViewingStatus"
        Me.mnuAdmissionTestResultResultViewingStatus.Text = "Result Viewing Status"
        Me.mnuAdmissionTestResultResultViewingStatus.Tag = "rvstatus"
        '
        'mnuAdmissionTestResultTestResultExport
        '
        Me.mnuAdmissionTestResultTestResultExport.Name = "mnuAdmissionTestResultTestResultExport"
        Me.mnuAdmissionTestResultTestResultExport.Text = "Test Result Export"
        Me.mnuAdmissionTestResultTestResultExport.Tag = "Testexport"
        '
        'mnuAdmissionTestResultTestResultExportMonth
        '
        Me.mnuAdmissionTestResultTestResultExportMonth.Name = "mnuAdmissionTestResultTestResultExportMonth"
        Me.mnuAdmissionTestResultTestResultExportMonth.Text = "Test Result Export (Month)"
        Me.mnuAdmissionTestResultTestResultExportMonth.Tag = "testexport1"
        '
        'mnuAdmissionTestResultSelectedNotJoined
        '
        Me.mnuAdmissionTestResultSelectedNotJoined.Name = "mnuAdmissionTestResultSelectedNotJoined"
        Me.mnuAdmissionTestResultSelectedNotJoined.Text = "Selected Not Joined"
        Me.mnuAdmissionTestResultSelectedNotJoined.Tag = "snjexport"
        '
        'mnuAdmissionTestResultSelectedNotJoinedAid
        '
        Me.mnuAdmissionTestResultSelectedNotJoinedAid.Name = "mnuAdmissionTestResultSelectedNotJoinedAid"
        Me.mnuAdmissionTestResultSelectedNotJoinedAid.Text = "Selected Not Joined (Aid)"
        Me.mnuAdmissionTestResultSelectedNotJoinedAid.Tag = "sNJexportR"
        '
        'mnuAdmissionTestResultNotSelected
        '
        Me.mnuAdmissionTestResultNotSelected.Name = "mnuAdmissionTestResultNotSelected"
        Me.mnuAdmissionTestResultNotSelected.Text = "Not Selected"
        Me.mnuAdmissionTestResultNotSelected.Tag = "NotSelected"
        '
        'mnuAdmissionTestResultNotSelectedR
        '
        Me.mnuAdmissionTestResultNotSelectedR.Name = "mnuAdmissionTestResultNotSelectedR"
        Me.mnuAdmissionTestResultNotSelectedR.Text = "Not Selected (R)"
        Me.mnuAdmissionTestResultNotSelectedR.Tag = "NotSelectedR"
        '
        'mnuAdmissionTestResult
        '
        Me.mnuAdmissionTestResult.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdmissionTestResultResultViewingStatus, Me.mnuAdmissionTestResultTestResultExport, Me.mnuAdmissionTestResultTestResultExportMonth, Me.mnuAdmissionTestResultSelectedNotJoined, Me.mnuAdmissionTestResultSelectedNotJoinedAid, Me.mnuAdmissionTestResultNotSelected, Me.mnuAdmissionTestResultNotSelectedR})
        Me.mnuAdmissionTestResult.Name = "mnuAdmissionTestResult"
        Me.mnuAdmissionTestResult.Text = "Admission Test Result"
        '
        'mnuFeeDetailsFeeHeads
        '
        Me.mnuFeeDetailsFeeHeads.Name = "mnuFeeDetailsFeeHeads"
        Me.mnuFeeDetailsFeeHeads.Text = "Fee Heads"
        Me.mnuFeeDetailsFeeHeads.Tag = "controltables:2"
        '
        'mnuFeeDetailsFeePlans
        '
        Me.mnuFeeDetailsFeePlans.Name = "mnuFeeDetailsFeePlans"
        Me.mnuFeeDetailsFeePlans.Text = "Fee Plans"
        Me.mnuFeeDetailsFeePlans.Tag = "controltables:3"
        '
        'mnuFeeDetailsExamSchedules
        '
        Me.mnuFeeDetailsExamSchedules.Name = "mnuFeeDetailsExamSchedules"
        Me.mnuFeeDetailsExamSchedules.Text = "Exam Schedules"
        Me.mnuFeeDetailsExamSchedules.Tag = "controltables:4"
        '
        'mnuFeeDetails
        '
        Me.mnuFeeDetails.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFeeDetailsFeeHeads, Me.mnuFeeDetailsFeePlans, Me.mnuFeeDetailsExamSchedules})
        Me.mnuFeeDetails.Name = "mnuFeeDetails"
        Me.mnuFeeDetails.Text = "Fee Details"
        '
        'mnuReportsFeeCollection
        '
        Me.mnuReportsFeeCollection.Name = "mnuReportsFeeCollection"
        Me.mnuReportsFeeCollection.Text = "Fee Collection"
        Me.mnuReportsFeeCollection.Tag = "CrReports:1"
        '
        'mnuReportsSelectedNotJoined
        '
        Me.mnuReportsSelectedNotJoined.Name = "mnuReportsSelectedNotJoined"
        Me.mnuReportsSelectedNotJoined.Text = "Selected / Not Joined"
        Me.mnuReportsSelectedNotJoined.Tag = "CrReports:2"
        '
        'mnuReportsEnrollmentCount
        '
        Me.mnuReportsEnrollmentCount.Name = "mnuReportsEnrollmentCount"
        Me.mnuReportsEnrollmentCount.Text = "Enrollment Count"
        Me.mnuReportsEnrollmentCount.Tag = "CrReports:8"
        '
        'mnuReportsRegistrationCount
        '
        Me.mnuReportsRegistrationCount.Name = "mnuReportsRegistrationCount"
        Me.mnuReportsRegistrationCount.Text = "Registration Count"
        Me.mnuReportsRegistrationCount.Tag = "CrReports:9"
        '
        'mnuReportsUpdates
        '
        Me.mnuReportsUpdates.Name = "mnuReportsUpdates"
        Me.mnuReportsUpdates.Text = "Updates"
        Me.mnuReportsUpdates.Tag = "CrReports:11"
        '
        'mnuReportsCashFlow
        '
        Me.mnuReportsCashFlow.Name = "mnuReportsCashFlow"
        Me.mnuReportsCashFlow.Text = "Cash Flow"
        Me.mnuReportsCashFlow.Tag = "CrReports:51"
        '
        'mnuReportsCentreEnrollments
        '
        Me.mnuReportsCentreEnrollments.Name = "mnuReportsCentreEnrollments"
        Me.mnuReportsCentreEnrollments.Text = "Centre Enrollments"
        Me.mnuReportsCentreEnrollments.Tag = "CrReports:52"
        '
        'mnuReportsCentreXProgramme
        '
        Me.mnuReportsCentreXProgramme.Name = "mnuReportsCentreXProgramme"
        Me.mnuReportsCentreXProgramme.Text = "Centre x Programme"
        Me.mnuReportsCentreXProgramme.Tag = "CrReports:53"
        '
        'mnuReportsEnrollmentReports
        '
        Me.mnuReportsEnrollmentReports.Name = "mnuReportsEnrollmentReports"
        Me.mnuReportsEnrollmentReports.Text = "Enrollment Reports"
        Me.mnuReportsEnrollmentReports.Tag = "reports"
        '
        'mnuReportsTransfers
        '
        Me.mnuReportsTransfers.Name = "mnuReportsTransfers"
        Me.mnuReportsTransfers.Text = "Transfers"
        Me.mnuReportsTransfers.Tag = "transrep"
        '
        'mnuReportsRegistrationNumberUpdate
        '
        Me.mnuReportsRegistrationNumberUpdate.Name = "mnuReportsRegistrationNumberUpdate"
        Me.mnuReportsRegistrationNumberUpdate.Text = "Registration Number Update"
        Me.mnuReportsRegistrationNumberUpdate.Tag = "regupr"
        '
        'mnuReportsRegistrationNumberExport
        '
        Me.mnuReportsRegistrationNumberExport.Name = "mnuReportsRegistrationNumberExport"
        Me.mnuReportsRegistrationNumberExport.Text = "Registration Number Export"
        Me.mnuReportsRegistrationNumberExport.Tag = "rno1"
        '
        'mnuReportsRegistrationCount1
        '
        Me.mnuReportsRegistrationCount1.Name = "mnuReportsRegistrationCount1"
        Me.mnuReportsRegistrationCount1.Text = "Registration Count"
        Me.mnuReportsRegistrationCount1.Tag = "Nregcount"
        '
        'mnuReportsRegistrationCountCentre
        '
        Me.mnuReportsRegistrationCountCentre.Name = "mnuReportsRegistrationCountCentre"
        Me.mnuReportsRegistrationCountCentre.Text = "Registration Count (Centre)"
        Me.mnuReportsRegistrationCountCentre.Tag = "Nregcount1"
        '
        'mnuReportsGoalSetting
        '
        Me.mnuReportsGoalSetting.Name = "mnuReportsGoalSetting"
        Me.mnuReportsGoalSetting.Text = "Goal Setting"
        Me.mnuReportsGoalSetting.Tag = "Goals"
        '
        'mnuReportsFacultyPerformanceAnalysis
        '
        Me.mnuReportsFacultyPerformanceAnalysis.Name = "mnuReportsFacultyPerformanceAnalysis"
        Me.mnuReportsFacultyPerformanceAnalysis.Text = "Faculty Performance Analysis"
        Me.mnuReportsFacultyPerformanceAnalysis.Tag = "facperformance"
        '
        'mnuReportsCashMis
        '
        Me.mnuReportsCashMis.Name = "mnuReportsCashMis"
        Me.mnuReportsCashMis.Text = "Cash MIS"
        Me.mnuReportsCashMis.Tag = "CashMIS"
        '
        'mnuReportsAxisBankTransactions
        '
        Me.mnuReportsAxisBankTransactions.Name = "mnuReportsAxisBankTransactions"
        Me.mnuReportsAxisBankTransactions.Text = "Axis Bank Transactions"
        Me.mnuReportsAxisBankTransactions.Tag = "Axisb"
        '
        'mnuReportsAxisBankApplications
        '
        Me.mnuReportsAxisBankApplications.Name = "mnuReportsAxisBankApplications"
        Me.mnuReportsAxisBankApplications.Text = "Axis Bank Applications"
        Me.mnuReportsAxisBankApplications.Tag = "axis"
        '
        'mnuReportsTallyExport
        '
        Me.mnuReportsTallyExport.Name = "mnuReportsTallyExport"
        Me.mnuReportsTallyExport.Text = "Tally Export"
        Me.mnuReportsTallyExport.Tag = "tally"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportsFeeCollection, Me.mnuReportsSelectedNotJoined, Me.mnuReportsEnrollmentCount, Me.mnuReportsRegistrationCount, Me.mnuReportsUpdates, Me.mnuReportsCashFlow, Me.mnuReportsCentreEnrollments, Me.mnuReportsCentreXProgramme, Me.mnuReportsEnrollmentReports, Me.mnuReportsTransfers, Me.mnuReportsRegistrationNumberUpdate, Me.mnuReportsRegistrationNumberExport, Me.mnuReportsRegistrationCount1, Me.mnuReportsRegistrationCountCentre, Me.mnuReportsGoalSetting, Me.mnuReportsFacultyPerformanceAnalysis, Me.mnuReportsCashMis, Me.mnuReportsAxisBankTransactions, Me.mnuReportsAxisBankApplications, Me.mnuReportsTallyExport})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Text = "Reports"
        '
        'mnuEScheduleSmsCreditMgmt
        '
        Me.mnuEScheduleSmsCreditMgmt.Name = "mnuEScheduleSmsCreditMgmt"
        Me.mnuEScheduleSmsCreditMgmt.Text = "SMS Credit Mgmt."
        Me.mnuEScheduleSmsCreditMgmt.Tag = "sms"
        '
        'mnuESchedule
        '
        Me.mnuESchedule.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEScheduleSmsCreditMgmt})
        Me.mnuESchedule.Name = "mnuESchedule"
        Me.mnuESchedule.Text = "E Schedule"
        '
        'mnuConsignmentMgmtConsignments
        '
        Me.mnuConsignmentMgmtConsignments.Name = "mnuConsignmentMgmtConsignments"
        Me.mnuConsignmentMgmtConsignments.Text = "Consignments"
        Me.mnuConsignmentMgmtConsignments.Tag = "Consignment1"
        '
        'mnuConsignmentMgmt
        '
        Me.mnuConsignmentMgmt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConsignmentMgmtConsignments})
        Me.mnuConsignmentMgmt.Name = "mnuConsignmentMgmt"
        Me.mnuConsignmentMgmt.Text = "Consignment Mgmt."
        '
        'mnuGeneralChangePassword
        '
        Me.mnuGeneralChangePassword.Name = "mnuGeneralChangePassword"
        Me.mnuGeneralChangePassword.Text = "Change Password"
        Me.mnuGeneralChangePassword.Tag = "changepass"
        '
        'mnuGeneralInstallationCentreDetails
        '
        Me.mnuGeneralInstallationCentreDetails.Name = "mnuGeneralInstallationCentreDetails"
        Me.mnuGeneralInstallationCentreDetails.Text = "Installation Centre Details"
        Me.mnuGeneralInstallationCentreDetails.Tag = "Address"
        '
        'mnuGeneralSetClock
        '
        Me.mnuGeneralSetClock.Name = "mnuGeneralSetClock"
        Me.mnuGeneralSetClock.Text = "Set Clock"
        Me.mnuGeneralSetClock.Tag = "cschedule2"
        '
        'mnuGeneral
        '
        Me.mnuGeneral.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGeneralChangePassword, Me.mnuGeneralInstallationCentreDetails, Me.mnuGeneralSetClock})
        Me.mnuGeneral.Name = "mnuGeneral"
        Me.mnuGeneral.Text = "General"
        '
        'StatusPanel: the logged-in user and the installation's registration centre
        '
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusPanel.Height = 28
        Me.StatusPanel.Controls.Add(Me.Label1)
        Me.StatusPanel.Controls.Add(Me.regby)
        Me.StatusPanel.Controls.Add(Me.Label2)
        Me.StatusPanel.Controls.Add(Me.RegCentreCode)
        Me.StatusPanel.Controls.Add(Me.RegCentre)
        Me.Label1.AutoSize = True
        Me.Label1.Text = "User:"
        Me.regby.AutoSize = True
        Me.regby.Name = "regby"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Registration centre:"
        Me.RegCentreCode.AutoSize = True
        Me.RegCentreCode.Name = "RegCentreCode"
        Me.RegCentre.AutoSize = True
        Me.RegCentre.Name = "RegCentre"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.StatusPanel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = False
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Admissions"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationRegistrationType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationRegistrationScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationNewRegistrationScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationRegistrationSplitScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationRegistrationWizard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationEditRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationEapps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationEappsEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationApplicationForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationOfflineRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationOfflineRegistrationEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationRegistrationTestCentre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationUsaUniversityRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationApplicationFormUsaunivQuest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationMassRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationAlterRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationCheckOldRecord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationSearchRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationSearchEnrollment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationPrintHallTicket As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationTestCentres As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationPrograms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationAddSchool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegistrationCleanSchoolNames As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentEnrollmentScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentFeeCollectionOld As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentAdditionalPayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentFeeCollectionApproval As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentAdminCharges As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentTransfer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentOnlineAccountProfileStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentOnlinePaymentStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentNeftControl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentStCollection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentServiceTaxRevision2015Circular As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentEditStudent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentOnlineUpdateRequests As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentOnlineUpdateRequestsReview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentBatchChangeRequests As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentBankStatementLinking As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentBatchAssociation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnrollmentImportData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestSchedules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestSchedulesView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestSchedulesEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestSchedulesSeatingPlan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestSchedulesInsertMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdmissionTestResult As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdmissionTestResultResultViewingStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdmissionTestResultTestResultExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdmissionTestResultTestResultExportMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdmissionTestResultSelectedNotJoined As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdmissionTestResultSelectedNotJoinedAid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdmissionTestResultNotSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdmissionTestResultNotSelectedR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFeeDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFeeDetailsFeeHeads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFeeDetailsFeePlans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFeeDetailsExamSchedules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsFeeCollection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsSelectedNotJoined As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsEnrollmentCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsRegistrationCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsCashFlow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsCentreEnrollments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsCentreXProgramme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsEnrollmentReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsTransfers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsRegistrationNumberUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsRegistrationNumberExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsRegistrationCount1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsRegistrationCountCentre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsGoalSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsFacultyPerformanceAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsCashMis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsAxisBankTransactions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsAxisBankApplications As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportsTallyExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuESchedule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEScheduleSmsCreditMgmt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConsignmentMgmt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConsignmentMgmtConsignments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGeneral As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGeneralChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGeneralInstallationCentreDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGeneralSetClock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents regby As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RegCentreCode As System.Windows.Forms.Label
    Friend WithEvents RegCentre As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
