Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.
        'Do not modify it using the code editor.
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.showtab = New System.Windows.Forms.ToolStripMenuItem
        Me.tm = New System.Windows.Forms.ToolStripMenuItem
        Me.bat = New System.Windows.Forms.ToolStripMenuItem
        Me.ctb = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditStudent = New System.Windows.Forms.ToolStripMenuItem
        Me.cct = New System.Windows.Forms.ToolStripMenuItem
        Me.at = New System.Windows.Forms.ToolStripMenuItem
        Me.sda = New System.Windows.Forms.ToolStripMenuItem
        Me.bda = New System.Windows.Forms.ToolStripMenuItem
        Me.pna = New System.Windows.Forms.ToolStripMenuItem
        Me.PhotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsc = New System.Windows.Forms.ToolStripMenuItem
        Me.st = New System.Windows.Forms.ToolStripMenuItem
        Me.mst = New System.Windows.Forms.ToolStripMenuItem
        Me.ca = New System.Windows.Forms.ToolStripMenuItem
        Me.caa = New System.Windows.Forms.ToolStripMenuItem
        Me.cap = New System.Windows.Forms.ToolStripMenuItem
        Me.cc = New System.Windows.Forms.ToolStripMenuItem
        Me.tsn = New System.Windows.Forms.ToolStripMenuItem
        Me.pr = New System.Windows.Forms.ToolStripMenuItem
        Me.rt = New System.Windows.Forms.ToolStripMenuItem
        Me.ft = New System.Windows.Forms.ToolStripMenuItem
        Me.mt = New System.Windows.Forms.ToolStripMenuItem
        Me.fp = New System.Windows.Forms.ToolStripMenuItem
        Me.pcr = New System.Windows.Forms.ToolStripMenuItem
        Me.FE = New System.Windows.Forms.ToolStripMenuItem
        Me.re = New System.Windows.Forms.ToolStripMenuItem
        Me.feq = New System.Windows.Forms.ToolStripMenuItem
        Me.fsb = New System.Windows.Forms.ToolStripMenuItem
        Me.fss1 = New System.Windows.Forms.ToolStripMenuItem
        Me.fel = New System.Windows.Forms.ToolStripMenuItem
        Me.pa = New System.Windows.Forms.ToolStripMenuItem
        Me.mem = New System.Windows.Forms.ToolStripMenuItem
        Me.qw = New System.Windows.Forms.ToolStripMenuItem
        Me.mema = New System.Windows.Forms.ToolStripMenuItem
        Me.meme = New System.Windows.Forms.ToolStripMenuItem
        Me.te = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cam = New System.Windows.Forms.ToolStripMenuItem
        Me.rpi = New System.Windows.Forms.ToolStripMenuItem
        Me.rpip = New System.Windows.Forms.ToolStripMenuItem
        Me.rpiq = New System.Windows.Forms.ToolStripMenuItem
        Me.iat = New System.Windows.Forms.ToolStripMenuItem
        Me.rp = New System.Windows.Forms.ToolStripMenuItem
        Me.nsr = New System.Windows.Forms.ToolStripMenuItem
        Me.TRSSS = New System.Windows.Forms.ToolStripMenuItem
        Me.TRSB = New System.Windows.Forms.ToolStripMenuItem
        Me.trpp = New System.Windows.Forms.ToolStripMenuItem
        Me.srpp = New System.Windows.Forms.ToolStripMenuItem
        Me.br = New System.Windows.Forms.ToolStripMenuItem
        Me.hrm = New System.Windows.Forms.ToolStripMenuItem
        Me.hrmb = New System.Windows.Forms.ToolStripMenuItem
        Me.hrbeno = New System.Windows.Forms.ToolStripMenuItem
        Me.hrbmark = New System.Windows.Forms.ToolStripMenuItem
        Me.hrms = New System.Windows.Forms.ToolStripMenuItem
        Me.trst = New System.Windows.Forms.ToolStripMenuItem
        Me.qpr = New System.Windows.Forms.ToolStripMenuItem
        Me.crp = New System.Windows.Forms.ToolStripMenuItem
        Me.cpr = New System.Windows.Forms.ToolStripMenuItem
        Me.fss = New System.Windows.Forms.ToolStripMenuItem
        Me.fb = New System.Windows.Forms.ToolStripMenuItem
        Me.gphm = New System.Windows.Forms.ToolStripMenuItem
        Me.gphs = New System.Windows.Forms.ToolStripMenuItem()
        Me.gphb = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoginTestPerformanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ml = New System.Windows.Forms.ToolStripMenuItem
        Me.tss = New System.Windows.Forms.ToolStripMenuItem
        Me.tbl = New System.Windows.Forms.ToolStripMenuItem
        Me.tqc = New System.Windows.Forms.ToolStripMenuItem
        Me.ttd = New System.Windows.Forms.ToolStripMenuItem
        Me.tau = New System.Windows.Forms.ToolStripMenuItem
        Me.imp = New System.Windows.Forms.ToolStripMenuItem
        Me.sd = New System.Windows.Forms.ToolStripMenuItem
        Me.scd = New System.Windows.Forms.ToolStripMenuItem
        Me.tmpl = New System.Windows.Forms.ToolStripMenuItem
        Me.ed = New System.Windows.Forms.ToolStripMenuItem
        Me.pda = New System.Windows.Forms.ToolStripMenuItem
        Me.mdt = New System.Windows.Forms.ToolStripMenuItem
        Me.tw = New System.Windows.Forms.ToolStripMenuItem
        Me.PPD = New System.Windows.Forms.ToolStripMenuItem
        Me.uqp = New System.Windows.Forms.ToolStripMenuItem
        Me.uf = New System.Windows.Forms.ToolStripMenuItem
        Me.gdd = New System.Windows.Forms.ToolStripMenuItem
        Me.gbc = New System.Windows.Forms.ToolStripMenuItem
        Me.gf = New System.Windows.Forms.ToolStripMenuItem
        Me.ExamPapersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SynchroniseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FullToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecifiedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LocalToCentralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FullToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecifiedToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ConvertOldDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CorrectAnswersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FinalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkingSchemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PapercodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TestSchedulesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PerformanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.xit = New System.Windows.Forms.ToolStripMenuItem
        Me.FEE = New System.Windows.Forms.ToolStripMenuItem
        Me.lsd = New System.Windows.Forms.ToolStripMenuItem
        Me.la = New System.Windows.Forms.ToolStripMenuItem
        Me.p1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ra = New System.Windows.Forms.ToolStripMenuItem
        Me.pat = New System.Windows.Forms.ToolStripMenuItem
        Me.p2 = New System.Windows.Forms.ToolStripMenuItem
        Me.p3 = New System.Windows.Forms.ToolStripMenuItem
        Me.a1 = New System.Windows.Forms.ToolStripMenuItem
        Me.a2 = New System.Windows.Forms.ToolStripMenuItem
        Me.eval = New System.Windows.Forms.ToolStripMenuItem
        Me.sft = New System.Windows.Forms.ToolStripMenuItem
        Me.registrationcentre = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Ccentre = New System.Windows.Forms.ComboBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'MainMenu1
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.showtab, Me.tsc, Me.pr, Me.fp, Me.rp, Me.ml, Me.imp, Me.ed, Me.ExamPapersToolStripMenuItem, Me.SynchroniseToolStripMenuItem, Me.xit, Me.FEE})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1016, 24)
        Me.MainMenu1.TabIndex = 12
        'showtab
        Me.showtab.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tm, Me.bat, Me.ctb, Me.mnuEditStudent, Me.cct, Me.at, Me.sda, Me.bda, Me.pna, Me.PhotoToolStripMenuItem})
        Me.showtab.Name = "showtab"
        Me.showtab.Size = New System.Drawing.Size(88, 20)
        Me.showtab.Text = "Control Tables"
        'tm
        Me.tm.Name = "tm"
        Me.tm.Size = New System.Drawing.Size(224, 22)
        Me.tm.Text = "Templates"
        'bat
        Me.bat.Name = "bat"
        Me.bat.Size = New System.Drawing.Size(224, 22)
        Me.bat.Text = "Batch Association Table"
        'ctb
        Me.ctb.Name = "ctb"
        Me.ctb.Size = New System.Drawing.Size(224, 22)
        Me.ctb.Text = "Student Table"
        'mnuEditStudent
        Me.mnuEditStudent.Enabled = False
        Me.mnuEditStudent.Name = "mnuEditStudent"
        Me.mnuEditStudent.Size = New System.Drawing.Size(224, 22)
        Me.mnuEditStudent.Text = "Edit Student Details"
        Me.mnuEditStudent.Visible = False
        'cct
        Me.cct.Name = "cct"
        Me.cct.Size = New System.Drawing.Size(224, 22)
        Me.cct.Text = "Concept Codes Table"
        'at
        Me.at.Name = "at"
        Me.at.Size = New System.Drawing.Size(224, 22)
        Me.at.Text = "Address Table"
        'sda
        Me.sda.Name = "sda"
        Me.sda.Size = New System.Drawing.Size(224, 22)
        Me.sda.Text = "Student Details Not Available"
        'bda
        Me.bda.Name = "bda"
        Me.bda.Size = New System.Drawing.Size(224, 22)
        Me.bda.Text = "Batch Details Not Available"
        'pna
        Me.pna.Name = "pna"
        Me.pna.Size = New System.Drawing.Size(224, 22)
        Me.pna.Text = "Photo Not Available"
        'PhotoToolStripMenuItem
        Me.PhotoToolStripMenuItem.Name = "PhotoToolStripMenuItem"
        Me.PhotoToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.PhotoToolStripMenuItem.Text = "Photo Management"
        'tsc
        Me.tsc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.st, Me.mst, Me.ca, Me.cc, Me.tsn})
        Me.tsc.Name = "tsc"
        Me.tsc.Size = New System.Drawing.Size(94, 20)
        Me.tsc.Text = "Test Scheduling"
        'st
        Me.st.Name = "st"
        Me.st.Size = New System.Drawing.Size(203, 22)
        Me.st.Text = "Schedule Table"
        'mst
        Me.mst.Name = "mst"
        Me.mst.Size = New System.Drawing.Size(203, 22)
        Me.mst.Text = "Marking Scheme Table"
        'ca
        Me.ca.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.caa, Me.cap})
        Me.ca.Name = "ca"
        Me.ca.Size = New System.Drawing.Size(203, 22)
        Me.ca.Text = "Correct Answers"
        'caa
        Me.caa.Name = "caa"
        Me.caa.Size = New System.Drawing.Size(152, 22)
        Me.caa.Text = "Entry"
        'cap
        Me.cap.Name = "cap"
        Me.cap.Size = New System.Drawing.Size(152, 22)
        Me.cap.Text = "Print"
        'cc
        Me.cc.Name = "cc"
        Me.cc.Size = New System.Drawing.Size(203, 22)
        Me.cc.Text = "Concept Codes Involved"
        'tsn
        Me.tsn.Name = "tsn"
        Me.tsn.Size = New System.Drawing.Size(203, 22)
        Me.tsn.Text = "Test Schedule Notice"
        'pr
        Me.pr.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rt, Me.ft, Me.mt})
        Me.pr.Name = "pr"
        Me.pr.Size = New System.Drawing.Size(114, 20)
        Me.pr.Text = "Evaluation  Records"
        'rt
        Me.rt.Name = "rt"
        Me.rt.Size = New System.Drawing.Size(161, 22)
        Me.rt.Text = "Response Table"
        'ft
        Me.ft.Name = "ft"
        Me.ft.Size = New System.Drawing.Size(161, 22)
        Me.ft.Text = "Final Table"
        'mt
        Me.mt.Name = "mt"
        Me.mt.Size = New System.Drawing.Size(161, 22)
        Me.mt.Text = "Marks Table"
        'fp
        Me.fp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pcr, Me.FE, Me.re, Me.fel, Me.pa, Me.mem, Me.cam, Me.rpi, Me.iat})
        Me.fp.Name = "fp"
        Me.fp.Size = New System.Drawing.Size(98, 20)
        Me.fp.Text = "Process Records"
        'pcr
        Me.pcr.Name = "pcr"
        Me.pcr.Size = New System.Drawing.Size(224, 22)
        Me.pcr.Text = "Pass Records"
        'FE
        Me.FE.Name = "FE"
        Me.FE.Size = New System.Drawing.Size(224, 22)
        Me.FE.Text = "Fresh Evaluation"
        're
        Me.re.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.feq, Me.fsb, Me.fss1})
        Me.re.Name = "re"
        Me.re.Size = New System.Drawing.Size(224, 22)
        Me.re.Text = "Re Evaluation"
        'feq
        Me.feq.Name = "feq"
        Me.feq.Size = New System.Drawing.Size(173, 22)
        Me.feq.Text = "For Entire QP"
        'fsb
        Me.fsb.Enabled = False
        Me.fsb.Name = "fsb"
        Me.fsb.Size = New System.Drawing.Size(173, 22)
        Me.fsb.Text = "For Single Batch"
        'fss1
        Me.fss1.Name = "fss1"
        Me.fss1.Size = New System.Drawing.Size(173, 22)
        Me.fss1.Text = "For Single Student"
        'fel
        Me.fel.Name = "fel"
        Me.fel.Size = New System.Drawing.Size(224, 22)
        Me.fel.Text = "Finalise Evaluation"
        'pa
        Me.pa.Name = "pa"
        Me.pa.Size = New System.Drawing.Size(224, 22)
        Me.pa.Text = "Performance Table"
        'mem
        Me.mem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.qw, Me.te, Me.ReportToolStripMenuItem})
        Me.mem.Name = "mem"
        Me.mem.Size = New System.Drawing.Size(224, 22)
        Me.mem.Text = "Manual Entry of Marks"
        'qw
        Me.qw.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mema, Me.meme})
        Me.qw.Name = "qw"
        Me.qw.Size = New System.Drawing.Size(149, 22)
        Me.qw.Text = "Questionwise"
        'mema
        Me.mema.Name = "mema"
        Me.mema.Size = New System.Drawing.Size(104, 22)
        Me.mema.Text = "Add"
        'meme
        Me.meme.Name = "meme"
        Me.meme.Size = New System.Drawing.Size(104, 22)
        Me.meme.Text = "Edit"
        'te
        Me.te.Name = "te"
        Me.te.Size = New System.Drawing.Size(149, 22)
        Me.te.Text = "Totals Entry"
        'ReportToolStripMenuItem
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ReportToolStripMenuItem.Text = "Print"
        'cam
        Me.cam.Name = "cam"
        Me.cam.Size = New System.Drawing.Size(224, 22)
        Me.cam.Text = "Re Calculate Avg, Max"
        'rpi
        Me.rpi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.rpip, Me.rpiq})
        Me.rpi.Name = "rpi"
        Me.rpi.Size = New System.Drawing.Size(224, 22)
        Me.rpi.Text = "RPI "
        'rpip
        Me.rpip.Name = "rpip"
        Me.rpip.Size = New System.Drawing.Size(171, 22)
        Me.rpip.Text = "Subjectwise Entry"
        'rpiq
        Me.rpiq.Name = "rpiq"
        Me.rpiq.Size = New System.Drawing.Size(171, 22)
        Me.rpiq.Text = "Finalise"
        'iat
        Me.iat.Name = "iat"
        Me.iat.Size = New System.Drawing.Size(224, 22)
        Me.iat.Text = "Import Admission Test Result"
        'rp
        Me.rp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.nsr, Me.br, Me.hrm, Me.trst, Me.qpr, Me.crp, Me.cpr, Me.gphm, Me.LoginTestPerformanceToolStripMenuItem})
        Me.rp.Name = "rp"
        Me.rp.Size = New System.Drawing.Size(57, 20)
        Me.rp.Text = "Reports"
        'nsr
        Me.nsr.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TRSSS, Me.TRSB})
        Me.nsr.Name = "nsr"
        Me.nsr.Size = New System.Drawing.Size(314, 22)
        Me.nsr.Text = "Test Report - Student"
        'TRSSS
        Me.TRSSS.Name = "TRSSS"
        Me.TRSSS.Size = New System.Drawing.Size(182, 22)
        Me.TRSSS.Text = "For a Single Student"
        'TRSB
        Me.TRSB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.trpp, Me.srpp})
        Me.TRSB.Name = "TRSB"
        Me.TRSB.Size = New System.Drawing.Size(182, 22)
        Me.TRSB.Text = "For a Batch"
        'trpp
        Me.trpp.Name = "trpp"
        Me.trpp.Size = New System.Drawing.Size(195, 22)
        Me.trpp.Text = "Two Reports per Page"
        Me.trpp.Visible = False
        'srpp
        Me.srpp.Name = "srpp"
        Me.srpp.Size = New System.Drawing.Size(195, 22)
        Me.srpp.Text = "Single Report per Page"
        'br
        Me.br.Name = "br"
        Me.br.Size = New System.Drawing.Size(314, 22)
        Me.br.Text = "Test Report - Batch"
        'hrm
        Me.hrm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.hrmb, Me.hrms})
        Me.hrm.Name = "hrm"
        Me.hrm.Size = New System.Drawing.Size(314, 22)
        Me.hrm.Text = "Horizontal Report"
        'hrmb
        Me.hrmb.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.hrbeno, Me.hrbmark})
        Me.hrmb.Name = "hrmb"
        Me.hrmb.Size = New System.Drawing.Size(181, 22)
        Me.hrmb.Text = "for a Batch"
        'hrbeno
        Me.hrbeno.Name = "hrbeno"
        Me.hrbeno.Size = New System.Drawing.Size(174, 22)
        Me.hrbeno.Text = "Enrollment no wise"
        'hrbmark
        Me.hrbmark.Name = "hrbmark"
        Me.hrbmark.Size = New System.Drawing.Size(174, 22)
        Me.hrbmark.Text = "Total wise"
        'hrms
        Me.hrms.Name = "hrms"
        Me.hrms.Size = New System.Drawing.Size(181, 22)
        Me.hrms.Text = "For a single Student"
        'trst
        Me.trst.Name = "trst"
        Me.trst.Size = New System.Drawing.Size(314, 22)
        Me.trst.Text = "Test Report - Batch Detailed"
        'qpr
        Me.qpr.Name = "qpr"
        Me.qpr.Size = New System.Drawing.Size(314, 22)
        Me.qpr.Text = "QP Analysis"
        'crp
        Me.crp.Name = "crp"
        Me.crp.Size = New System.Drawing.Size(314, 22)
        Me.crp.Text = "Comprehensive Performance Report - Concepts"
        Me.crp.Visible = False
        'cpr
        Me.cpr.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fss, Me.fb})
        Me.cpr.Name = "cpr"
        Me.cpr.Size = New System.Drawing.Size(314, 22)
        Me.cpr.Text = "Comprehensive Performance Report - Marks"
        'fss
        Me.fss.Name = "fss"
        Me.fss.Size = New System.Drawing.Size(182, 22)
        Me.fss.Text = "For a Single Student"
        'fb
        Me.fb.Name = "fb"
        Me.fb.Size = New System.Drawing.Size(182, 22)
        Me.fb.Text = "For a Batch"
        'gphm
        Me.gphm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gphs, Me.gphb})
        Me.gphm.Name = "gphm"
        Me.gphm.Size = New System.Drawing.Size(314, 22)
        Me.gphm.Text = "Comprehensive Performance Report - Graph"
        'gphs
        Me.gphs.Name = "gphs"
        Me.gphs.Size = New System.Drawing.Size(173, 22)
        Me.gphs.Text = "For Single Student"
        'gphb
        Me.gphb.Name = "gphb"
        Me.gphb.Size = New System.Drawing.Size(173, 22)
        Me.gphb.Text = "For a Batch"
        'LoginTestPerformanceToolStripMenuItem
        Me.LoginTestPerformanceToolStripMenuItem.Name = "LoginTestPerformanceToolStripMenuItem"
        Me.LoginTestPerformanceToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.LoginTestPerformanceToolStripMenuItem.Text = "Login Test Performance"
        'ml
        Me.ml.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tss, Me.tbl, Me.tqc, Me.ttd, Me.tau})
        Me.ml.Name = "ml"
        Me.ml.Size = New System.Drawing.Size(37, 20)
        Me.ml.Text = "Mail"
        Me.ml.Visible = False
        'tss
        Me.tss.Name = "tss"
        Me.tss.Size = New System.Drawing.Size(178, 22)
        Me.tss.Text = "To a Single Student"
        'tbl
        Me.tbl.Name = "tbl"
        Me.tbl.Size = New System.Drawing.Size(178, 22)
        Me.tbl.Text = "To a BatchLot"
        'tqc
        Me.tqc.Name = "tqc"
        Me.tqc.Size = New System.Drawing.Size(178, 22)
        Me.tqc.Text = "To Qpcode"
        'ttd
        Me.ttd.Name = "ttd"
        Me.ttd.Size = New System.Drawing.Size(178, 22)
        Me.ttd.Text = "To Test Date"
        'tau
        Me.tau.Name = "tau"
        Me.tau.Size = New System.Drawing.Size(178, 22)
        Me.tau.Text = "To All Unsent"
        'imp
        Me.imp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sd, Me.scd, Me.tmpl})
        Me.imp.Name = "imp"
        Me.imp.Size = New System.Drawing.Size(77, 20)
        Me.imp.Text = "Import Data"
        'sd
        Me.sd.Name = "sd"
        Me.sd.Size = New System.Drawing.Size(152, 22)
        Me.sd.Text = "Student Data"
        Me.sd.Visible = False
        'scd
        Me.scd.Name = "scd"
        Me.scd.Size = New System.Drawing.Size(152, 22)
        Me.scd.Text = "Scanned Data"
        'tmpl
        Me.tmpl.Name = "tmpl"
        Me.tmpl.Size = New System.Drawing.Size(152, 22)
        Me.tmpl.Text = "Templates"
        'ed
        Me.ed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pda, Me.mdt, Me.tw})
        Me.ed.Name = "ed"
        Me.ed.Size = New System.Drawing.Size(77, 20)
        Me.ed.Text = "Export Data"
        'pda
        Me.pda.Name = "pda"
        Me.pda.Size = New System.Drawing.Size(172, 22)
        Me.pda.Text = "Performance Data"
        'mdt
        Me.mdt.Name = "mdt"
        Me.mdt.Size = New System.Drawing.Size(172, 22)
        Me.mdt.Text = "Marks Data"
        'tw
        Me.tw.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PPD, Me.gdd})
        Me.tw.Name = "tw"
        Me.tw.Size = New System.Drawing.Size(172, 22)
        Me.tw.Text = "Publish on Web"
        'PPD
        Me.PPD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.uqp, Me.uf})
        Me.PPD.Name = "PPD"
        Me.PPD.Size = New System.Drawing.Size(172, 22)
        Me.PPD.Text = "Performance Data"
        'uqp
        Me.uqp.Name = "uqp"
        Me.uqp.Size = New System.Drawing.Size(159, 22)
        Me.uqp.Text = "Using  QPCODE"
        'uf
        Me.uf.Name = "uf"
        Me.uf.Size = New System.Drawing.Size(159, 22)
        Me.uf.Text = "Fully"
        'gdd
        Me.gdd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gbc, Me.gf})
        Me.gdd.Name = "gdd"
        Me.gdd.Size = New System.Drawing.Size(172, 22)
        Me.gdd.Text = "Grpahical Data"
        'gbc
        Me.gbc.Name = "gbc"
        Me.gbc.Size = New System.Drawing.Size(156, 22)
        Me.gbc.Text = "Using QP Code"
        'gf
        Me.gf.Name = "gf"
        Me.gf.Size = New System.Drawing.Size(156, 22)
        Me.gf.Text = "Fully"
        'ExamPapersToolStripMenuItem
        Me.ExamPapersToolStripMenuItem.Name = "ExamPapersToolStripMenuItem"
        Me.ExamPapersToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.ExamPapersToolStripMenuItem.Text = "Exam Papers"
        'SynchroniseToolStripMenuItem
        Me.SynchroniseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllToolStripMenuItem, Me.LocalToCentralToolStripMenuItem, Me.ConvertOldDataToolStripMenuItem})
        Me.SynchroniseToolStripMenuItem.Name = "SynchroniseToolStripMenuItem"
        Me.SynchroniseToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.SynchroniseToolStripMenuItem.Text = "Synchronise"
        'AllToolStripMenuItem
        Me.AllToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullToolStripMenuItem, Me.SpecifiedToolStripMenuItem})
        Me.AllToolStripMenuItem.Name = "AllToolStripMenuItem"
        Me.AllToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AllToolStripMenuItem.Text = "Central to local"
        'FullToolStripMenuItem
        Me.FullToolStripMenuItem.Name = "FullToolStripMenuItem"
        Me.FullToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.FullToolStripMenuItem.Text = "Full"
        'SpecifiedToolStripMenuItem
        Me.SpecifiedToolStripMenuItem.Name = "SpecifiedToolStripMenuItem"
        Me.SpecifiedToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.SpecifiedToolStripMenuItem.Text = "Specified"
        Me.SpecifiedToolStripMenuItem.Visible = False
        'LocalToCentralToolStripMenuItem
        Me.LocalToCentralToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullToolStripMenuItem1, Me.SpecifiedToolStripMenuItem1})
        Me.LocalToCentralToolStripMenuItem.Name = "LocalToCentralToolStripMenuItem"
        Me.LocalToCentralToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.LocalToCentralToolStripMenuItem.Text = "Local to central"
        'FullToolStripMenuItem1
        Me.FullToolStripMenuItem1.Name = "FullToolStripMenuItem1"
        Me.FullToolStripMenuItem1.Size = New System.Drawing.Size(128, 22)
        Me.FullToolStripMenuItem1.Text = "Full"
        'SpecifiedToolStripMenuItem1
        Me.SpecifiedToolStripMenuItem1.Name = "SpecifiedToolStripMenuItem1"
        Me.SpecifiedToolStripMenuItem1.Size = New System.Drawing.Size(128, 22)
        Me.SpecifiedToolStripMenuItem1.Text = "Specified"
        Me.SpecifiedToolStripMenuItem1.Visible = False
        'ConvertOldDataToolStripMenuItem
        Me.ConvertOldDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CorrectAnswersToolStripMenuItem, Me.FinalToolStripMenuItem, Me.MarkingSchemeToolStripMenuItem, Me.PapercodesToolStripMenuItem, Me.TestSchedulesToolStripMenuItem, Me.MarksToolStripMenuItem, Me.PerformanceToolStripMenuItem})
        Me.ConvertOldDataToolStripMenuItem.Name = "ConvertOldDataToolStripMenuItem"
        Me.ConvertOldDataToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ConvertOldDataToolStripMenuItem.Text = "Migrate Old Data"
        'CorrectAnswersToolStripMenuItem
        Me.CorrectAnswersToolStripMenuItem.Name = "CorrectAnswersToolStripMenuItem"
        Me.CorrectAnswersToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.CorrectAnswersToolStripMenuItem.Text = "Correct Answers"
        'FinalToolStripMenuItem
        Me.FinalToolStripMenuItem.Name = "FinalToolStripMenuItem"
        Me.FinalToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.FinalToolStripMenuItem.Text = "Final"
        'MarkingSchemeToolStripMenuItem
        Me.MarkingSchemeToolStripMenuItem.Name = "MarkingSchemeToolStripMenuItem"
        Me.MarkingSchemeToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.MarkingSchemeToolStripMenuItem.Text = "Marking Scheme"
        'PapercodesToolStripMenuItem
        Me.PapercodesToolStripMenuItem.Name = "PapercodesToolStripMenuItem"
        Me.PapercodesToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.PapercodesToolStripMenuItem.Text = "Papercodes"
        'TestSchedulesToolStripMenuItem
        Me.TestSchedulesToolStripMenuItem.Name = "TestSchedulesToolStripMenuItem"
        Me.TestSchedulesToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TestSchedulesToolStripMenuItem.Text = "Test Schedules"
        'MarksToolStripMenuItem
        Me.MarksToolStripMenuItem.Name = "MarksToolStripMenuItem"
        Me.MarksToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.MarksToolStripMenuItem.Text = "Marks"
        'PerformanceToolStripMenuItem
        Me.PerformanceToolStripMenuItem.Name = "PerformanceToolStripMenuItem"
        Me.PerformanceToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.PerformanceToolStripMenuItem.Text = "Performance"
        'xit
        Me.xit.Name = "xit"
        Me.xit.Size = New System.Drawing.Size(37, 20)
        Me.xit.Text = "Exit"
        'FEE
        Me.FEE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lsd, Me.la, Me.p1, Me.ra, Me.pat, Me.p2, Me.p3, Me.a1, Me.a2, Me.eval, Me.sft})
        Me.FEE.Enabled = False
        Me.FEE.Name = "FEE"
        Me.FEE.Size = New System.Drawing.Size(71, 20)
        Me.FEE.Text = "FTRE EVAL"
        Me.FEE.Visible = False
        'lsd
        Me.lsd.Name = "lsd"
        Me.lsd.Size = New System.Drawing.Size(178, 22)
        Me.lsd.Text = "Load Scanned Data"
        'la
        Me.la.Name = "la"
        Me.la.Size = New System.Drawing.Size(178, 22)
        Me.la.Text = "Load Attendance"
        'p1
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(178, 22)
        Me.p1.Text = "Pass1"
        'ra
        Me.ra.Name = "ra"
        Me.ra.Size = New System.Drawing.Size(178, 22)
        Me.ra.Text = "Remove Absentees"
        'pat
        Me.pat.Name = "pat"
        Me.pat.Size = New System.Drawing.Size(178, 22)
        Me.pat.Text = "Possible Attempt"
        'p2
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(178, 22)
        Me.p2.Text = "Pass2"
        'p3
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(178, 22)
        Me.p3.Text = "Pass3"
        'a1
        Me.a1.Name = "a1"
        Me.a1.Size = New System.Drawing.Size(178, 22)
        Me.a1.Text = "Analysis1"
        'a2
        Me.a2.Name = "a2"
        Me.a2.Size = New System.Drawing.Size(178, 22)
        Me.a2.Text = "Analysis2"
        'eval
        Me.eval.Name = "eval"
        Me.eval.Size = New System.Drawing.Size(178, 22)
        Me.eval.Text = "Evaluate"
        'sft
        Me.sft.Name = "sft"
        Me.sft.Size = New System.Drawing.Size(178, 22)
        Me.sft.Text = "Final Table"
        'registrationcentre
        Me.registrationcentre.BackColor = System.Drawing.Color.Transparent
        Me.registrationcentre.Cursor = System.Windows.Forms.Cursors.Default
        Me.registrationcentre.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.registrationcentre.ForeColor = System.Drawing.Color.Purple
        Me.registrationcentre.Location = New System.Drawing.Point(12, 542)
        Me.registrationcentre.Name = "registrationcentre"
        Me.registrationcentre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.registrationcentre.Size = New System.Drawing.Size(981, 47)
        Me.registrationcentre.TabIndex = 62
        Me.registrationcentre.Text = "Chennai Kilpauk Centre"
        Me.registrationcentre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'ProgressBar1
        Me.ProgressBar1.Location = New System.Drawing.Point(407, 251)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(294, 25)
        Me.ProgressBar1.TabIndex = 63
        Me.ProgressBar1.Visible = False
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.Ccentre)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(806, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 68)
        Me.GroupBox1.TabIndex = 70
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Current Centre"
        'Ccentre
        Me.Ccentre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ccentre.Enabled = False
        Me.Ccentre.FormattingEnabled = True
        Me.Ccentre.Location = New System.Drawing.Point(6, 24)
        Me.Ccentre.Name = "Ccentre"
        Me.Ccentre.Size = New System.Drawing.Size(128, 24)
        Me.Ccentre.TabIndex = 0
        'LinkLabel1
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(14, 18)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(94, 16)
        Me.LinkLabel1.TabIndex = 71
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "One year old "
        'LinkLabel2
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(14, 37)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(107, 16)
        Me.LinkLabel2.TabIndex = 72
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Six months old "
        'LinkLabel3
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(14, 55)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(119, 16)
        Me.LinkLabel3.TabIndex = 73
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Three months old"
        'LinkLabel4
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(14, 73)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(102, 16)
        Me.LinkLabel4.TabIndex = 74
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "One month old"
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.LinkLabel5)
        Me.GroupBox2.Controls.Add(Me.LinkLabel1)
        Me.GroupBox2.Controls.Add(Me.LinkLabel2)
        Me.GroupBox2.Controls.Add(Me.LinkLabel4)
        Me.GroupBox2.Controls.Add(Me.LinkLabel3)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(806, 101)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 117)
        Me.GroupBox2.TabIndex = 75
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Not Evaluated Tests"
        'LinkLabel5
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(14, 90)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(112, 16)
        Me.LinkLabel5.TabIndex = 75
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Less than month"
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.LinkLabel6)
        Me.GroupBox3.Controls.Add(Me.LinkLabel7)
        Me.GroupBox3.Controls.Add(Me.LinkLabel8)
        Me.GroupBox3.Controls.Add(Me.LinkLabel9)
        Me.GroupBox3.Controls.Add(Me.LinkLabel10)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(804, 224)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 112)
        Me.GroupBox3.TabIndex = 76
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Not Finalised Tests"
        'LinkLabel6
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.Location = New System.Drawing.Point(16, 89)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(112, 16)
        Me.LinkLabel6.TabIndex = 75
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Less than month"
        'LinkLabel7
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel7.Location = New System.Drawing.Point(16, 19)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(94, 16)
        Me.LinkLabel7.TabIndex = 71
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "One year old "
        'LinkLabel8
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel8.Location = New System.Drawing.Point(16, 73)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(102, 16)
        Me.LinkLabel8.TabIndex = 74
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "One month old"
        'LinkLabel9
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel9.Location = New System.Drawing.Point(16, 37)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(107, 16)
        Me.LinkLabel9.TabIndex = 72
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Six months old "
        'LinkLabel10
        Me.LinkLabel10.AutoSize = True
        Me.LinkLabel10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel10.Location = New System.Drawing.Point(16, 55)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(119, 16)
        Me.LinkLabel10.TabIndex = 73
        Me.LinkLabel10.TabStop = True
        Me.LinkLabel10.Text = "Three months old"
        'Panel1
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 636)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 110)
        Me.Panel1.TabIndex = 77
        'PictureBox1
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.Exams1
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1016, 106)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(404, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 16)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "."
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.registrationcentre)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(11, 97)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Sovereign 2012 [Examination and Performance Reports]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
