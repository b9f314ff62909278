' The plainest view of eAppsN: its form layout (designer) is not in the checkout, so each control
' the code declares is created here and shown in one scrolling flow, named after itself, with the
' caption its twin TCRegNew (the same controls) gives it.
Partial Class eAppsN

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        view.Controls.Add(Me.Panel1)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel2.Name = "Panel2"
        view.Controls.Add(Me.Panel2)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Close"
        view.Controls.Add(Me.Button1)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "R E G I S T R A T I O N  -  Test Centre"
        view.Controls.Add(Me.Label1)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel3.Name = "Panel3"
        view.Controls.Add(Me.Panel3)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "Previous details of candidate"
        view.Controls.Add(Me.GroupBox1)
        Me.pmob = New System.Windows.Forms.TextBox()
        Me.pmob.Name = "pmob"
        Me.pmob.Text = "regno/mobile/email"
        view.Controls.Add(Me.pmob)
        Me.prno = New System.Windows.Forms.TextBox()
        Me.prno.Name = "prno"
        Me.prno.Text = "SID #"
        view.Controls.Add(Me.prno)
        Me.peno = New System.Windows.Forms.TextBox()
        Me.peno.Name = "peno"
        Me.peno.Text = "Enrollment #"
        view.Controls.Add(Me.peno)
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Text = "Form Number"
        view.Controls.Add(Me.GroupBox12)
        Me.tform = New System.Windows.Forms.TextBox()
        Me.tform.Name = "tform"
        Me.tform.Text = "Form #"
        view.Controls.Add(Me.tform)
        Me.regnobox = New System.Windows.Forms.GroupBox()
        Me.regnobox.Name = "regnobox"
        Me.regnobox.Text = "Registration Number"
        view.Controls.Add(Me.regnobox)
        Me.r19 = New System.Windows.Forms.Label()
        Me.r19.Name = "r19"
        Me.r19.Text = "r19"
        view.Controls.Add(Me.r19)
        Me.r18 = New System.Windows.Forms.Label()
        Me.r18.Name = "r18"
        Me.r18.Text = "r18"
        view.Controls.Add(Me.r18)
        Me.r17 = New System.Windows.Forms.Label()
        Me.r17.Name = "r17"
        Me.r17.Text = "r17"
        view.Controls.Add(Me.r17)
        Me.r16 = New System.Windows.Forms.Label()
        Me.r16.Name = "r16"
        Me.r16.Text = "r16"
        view.Controls.Add(Me.r16)
        Me.r15 = New System.Windows.Forms.Label()
        Me.r15.Name = "r15"
        Me.r15.Text = "r15"
        view.Controls.Add(Me.r15)
        Me.r14 = New System.Windows.Forms.Label()
        Me.r14.Name = "r14"
        Me.r14.Text = "r14"
        view.Controls.Add(Me.r14)
        Me.r13 = New System.Windows.Forms.Label()
        Me.r13.Name = "r13"
        Me.r13.Text = "r13"
        view.Controls.Add(Me.r13)
        Me.r12 = New System.Windows.Forms.Label()
        Me.r12.Name = "r12"
        Me.r12.Text = "r12"
        view.Controls.Add(Me.r12)
        Me.r11 = New System.Windows.Forms.Label()
        Me.r11.Name = "r11"
        Me.r11.Text = "r11"
        view.Controls.Add(Me.r11)
        Me.r10 = New System.Windows.Forms.Label()
        Me.r10.Name = "r10"
        Me.r10.Text = "r10"
        view.Controls.Add(Me.r10)
        Me.r9 = New System.Windows.Forms.Label()
        Me.r9.Name = "r9"
        Me.r9.Text = "r9"
        view.Controls.Add(Me.r9)
        Me.r8 = New System.Windows.Forms.Label()
        Me.r8.Name = "r8"
        Me.r8.Text = "r8"
        view.Controls.Add(Me.r8)
        Me.r7 = New System.Windows.Forms.Label()
        Me.r7.Name = "r7"
        Me.r7.Text = "r7"
        view.Controls.Add(Me.r7)
        Me.r6 = New System.Windows.Forms.Label()
        Me.r6.Name = "r6"
        Me.r6.Text = "r6"
        view.Controls.Add(Me.r6)
        Me.r5 = New System.Windows.Forms.Label()
        Me.r5.Name = "r5"
        Me.r5.Text = "r5"
        view.Controls.Add(Me.r5)
        Me.r4 = New System.Windows.Forms.Label()
        Me.r4.Name = "r4"
        Me.r4.Text = "r4"
        view.Controls.Add(Me.r4)
        Me.r3 = New System.Windows.Forms.Label()
        Me.r3.Name = "r3"
        Me.r3.Text = "r3"
        view.Controls.Add(Me.r3)
        Me.r2 = New System.Windows.Forms.Label()
        Me.r2.Name = "r2"
        Me.r2.Text = "r2"
        view.Controls.Add(Me.r2)
        Me.r1 = New System.Windows.Forms.Label()
        Me.r1.Name = "r1"
        Me.r1.Text = "r1"
        view.Controls.Add(Me.r1)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Text = "GroupBox4"
        view.Controls.Add(Me.GroupBox4)
        Me.s = New System.Windows.Forms.TextBox()
        Me.s.Name = "s"
        view.Controls.Add(Me.s)
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button8.Name = "Button8"
        Me.Button8.Text = "Button8"
        view.Controls.Add(Me.Button8)
        Me.b4 = New System.Windows.Forms.TextBox()
        Me.b4.Name = "b4"
        view.Controls.Add(Me.b4)
        Me.b3 = New System.Windows.Forms.TextBox()
        Me.b3.Name = "b3"
        view.Controls.Add(Me.b3)
        Me.b2 = New System.Windows.Forms.TextBox()
        Me.b2.Name = "b2"
        view.Controls.Add(Me.b2)
        Me.b1 = New System.Windows.Forms.TextBox()
        Me.b1.Name = "b1"
        view.Controls.Add(Me.b1)
        Me.b8 = New System.Windows.Forms.TextBox()
        Me.b8.Name = "b8"
        view.Controls.Add(Me.b8)
        Me.b6 = New System.Windows.Forms.TextBox()
        Me.b6.Name = "b6"
        view.Controls.Add(Me.b6)
        Me.b7 = New System.Windows.Forms.TextBox()
        Me.b7.Name = "b7"
        view.Controls.Add(Me.b7)
        Me.b5 = New System.Windows.Forms.TextBox()
        Me.b5.Name = "b5"
        view.Controls.Add(Me.b5)
        Me.fname = New System.Windows.Forms.TextBox()
        Me.fname.Name = "fname"
        view.Controls.Add(Me.fname)
        Me.cname = New System.Windows.Forms.TextBox()
        Me.cname.Name = "cname"
        view.Controls.Add(Me.cname)
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Date of birth"
        view.Controls.Add(Me.Label47)
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label55.Name = "Label55"
        Me.Label55.Text = "Father's name"
        view.Controls.Add(Me.Label55)
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "Gender"
        view.Controls.Add(Me.Label59)
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "Name of the student"
        view.Controls.Add(Me.Label69)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel4.Name = "Panel4"
        view.Controls.Add(Me.Panel4)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Text = "Details about Program"
        view.Controls.Add(Me.GroupBox3)
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button10.Name = "Button10"
        Me.Button10.Text = "Button10"
        view.Controls.Add(Me.Button10)
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button7.Name = "Button7"
        Me.Button7.Text = "Button7"
        view.Controls.Add(Me.Button7)
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "Button6"
        view.Controls.Add(Me.Button6)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Button5"
        view.Controls.Add(Me.Button5)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Button4"
        view.Controls.Add(Me.Button4)
        Me.t3 = New System.Windows.Forms.TextBox()
        Me.t3.Name = "t3"
        view.Controls.Add(Me.t3)
        Me.p4 = New System.Windows.Forms.TextBox()
        Me.p4.Name = "p4"
        view.Controls.Add(Me.p4)
        Me.p2 = New System.Windows.Forms.TextBox()
        Me.p2.Name = "p2"
        view.Controls.Add(Me.p2)
        Me.p3 = New System.Windows.Forms.TextBox()
        Me.p3.Name = "p3"
        view.Controls.Add(Me.p3)
        Me.p1 = New System.Windows.Forms.TextBox()
        Me.p1.Name = "p1"
        view.Controls.Add(Me.p1)
        Me.c2 = New System.Windows.Forms.TextBox()
        Me.c2.Name = "c2"
        view.Controls.Add(Me.c2)
        Me.c1 = New System.Windows.Forms.TextBox()
        Me.c1.Name = "c1"
        view.Controls.Add(Me.c1)
        Me.s2 = New System.Windows.Forms.TextBox()
        Me.s2.Name = "s2"
        view.Controls.Add(Me.s2)
        Me.s1 = New System.Windows.Forms.TextBox()
        Me.s1.Name = "s1"
        view.Controls.Add(Me.s1)
        Me.re2 = New System.Windows.Forms.TextBox()
        Me.re2.Name = "re2"
        view.Controls.Add(Me.re2)
        Me.re1 = New System.Windows.Forms.TextBox()
        Me.re1.Name = "re1"
        view.Controls.Add(Me.re1)
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.t2.Name = "t2"
        view.Controls.Add(Me.t2)
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.t1.Name = "t1"
        view.Controls.Add(Me.t1)
        Me.m2 = New System.Windows.Forms.TextBox()
        Me.m2.Name = "m2"
        view.Controls.Add(Me.m2)
        Me.m1 = New System.Windows.Forms.TextBox()
        Me.m1.Name = "m1"
        view.Controls.Add(Me.m1)
        Me.lp4 = New System.Windows.Forms.TextBox()
        Me.lp4.Name = "lp4"
        view.Controls.Add(Me.lp4)
        Me.lp3 = New System.Windows.Forms.TextBox()
        Me.lp3.Name = "lp3"
        view.Controls.Add(Me.lp3)
        Me.lp2 = New System.Windows.Forms.TextBox()
        Me.lp2.Name = "lp2"
        view.Controls.Add(Me.lp2)
        Me.lp1 = New System.Windows.Forms.TextBox()
        Me.lp1.Name = "lp1"
        view.Controls.Add(Me.lp1)
        Me.lp6 = New System.Windows.Forms.TextBox()
        Me.lp6.Name = "lp6"
        view.Controls.Add(Me.lp6)
        Me.lp5 = New System.Windows.Forms.TextBox()
        Me.lp5.Name = "lp5"
        view.Controls.Add(Me.lp5)
        Me.la1 = New System.Windows.Forms.TextBox()
        Me.la1.Name = "la1"
        Me.la1.Text = "Line 1"
        view.Controls.Add(Me.la1)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Local address"
        view.Controls.Add(Me.Label5)
        Me.cphone = New System.Windows.Forms.TextBox()
        Me.cphone.Name = "cphone"
        view.Controls.Add(Me.cphone)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Telephone Number"
        view.Controls.Add(Me.Label6)
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Text = "Details of Father"
        view.Controls.Add(Me.GroupBox8)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Office Address"
        view.Controls.Add(Me.Label13)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Organisation"
        view.Controls.Add(Me.Label11)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Designation"
        view.Controls.Add(Me.Label9)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Occupation"
        view.Controls.Add(Me.Label8)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Academic Qualification"
        view.Controls.Add(Me.Label7)
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "E Mail ID"
        view.Controls.Add(Me.Label19)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Office Phone Extn."
        view.Controls.Add(Me.Label18)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Office Phone"
        view.Controls.Add(Me.Label17)
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Mobile"
        view.Controls.Add(Me.Label16)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Personal Phone"
        view.Controls.Add(Me.Label14)
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Text = "Details of Mother"
        view.Controls.Add(Me.GroupBox9)
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Mother Name"
        view.Controls.Add(Me.Label42)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "E Mail ID"
        view.Controls.Add(Me.Label21)
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Office Phone Extn."
        view.Controls.Add(Me.Label24)
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Office Phone"
        view.Controls.Add(Me.Label26)
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Mobile"
        view.Controls.Add(Me.Label27)
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Personal Phone"
        view.Controls.Add(Me.Label30)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Office Address"
        view.Controls.Add(Me.Label31)
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Organisation"
        view.Controls.Add(Me.Label32)
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Designation"
        view.Controls.Add(Me.Label34)
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Occupation"
        view.Controls.Add(Me.Label38)
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Academic Qualification"
        view.Controls.Add(Me.Label41)
        Me.gname = New System.Windows.Forms.TextBox()
        Me.gname.Name = "gname"
        view.Controls.Add(Me.gname)
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Father Name"
        view.Controls.Add(Me.Label43)
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Text = "School Details"
        view.Controls.Add(Me.GroupBox10)
        Me.tbio = New System.Windows.Forms.TextBox()
        Me.tbio.Name = "tbio"
        Me.tbio.Text = "Biology"
        view.Controls.Add(Me.tbio)
        Me.tmat = New System.Windows.Forms.TextBox()
        Me.tmat.Name = "tmat"
        Me.tmat.Text = "Maths"
        view.Controls.Add(Me.tmat)
        Me.tche = New System.Windows.Forms.TextBox()
        Me.tche.Name = "tche"
        Me.tche.Text = "Chemistry"
        view.Controls.Add(Me.tche)
        Me.tphy = New System.Windows.Forms.TextBox()
        Me.tphy.Name = "tphy"
        Me.tphy.Text = "Physics"
        view.Controls.Add(Me.tphy)
        Me.tprince = New System.Windows.Forms.TextBox()
        Me.tprince.Name = "tprince"
        view.Controls.Add(Me.tprince)
        Me.scity = New System.Windows.Forms.TextBox()
        Me.scity.Name = "scity"
        Me.scity.Text = "City"
        view.Controls.Add(Me.scity)
        Me.sadd = New System.Windows.Forms.TextBox()
        Me.sadd.Name = "sadd"
        Me.sadd.Text = "Address"
        view.Controls.Add(Me.sadd)
        Me.sname = New System.Windows.Forms.TextBox()
        Me.sname.Name = "sname"
        Me.sname.Text = "Name"
        view.Controls.Add(Me.sname)
        Me.cboard = New System.Windows.Forms.ComboBox()
        Me.cboard.Name = "cboard"
        Me.cboard.Items.AddRange(New Object() {"CBSE", "ICSE", "State Board", "Other"})
        view.Controls.Add(Me.cboard)
        Me.sp4 = New System.Windows.Forms.TextBox()
        Me.sp4.Name = "sp4"
        view.Controls.Add(Me.sp4)
        Me.sp3 = New System.Windows.Forms.TextBox()
        Me.sp3.Name = "sp3"
        view.Controls.Add(Me.sp3)
        Me.sp2 = New System.Windows.Forms.TextBox()
        Me.sp2.Name = "sp2"
        view.Controls.Add(Me.sp2)
        Me.sp1 = New System.Windows.Forms.TextBox()
        Me.sp1.Name = "sp1"
        view.Controls.Add(Me.sp1)
        Me.sp6 = New System.Windows.Forms.TextBox()
        Me.sp6.Name = "sp6"
        view.Controls.Add(Me.sp6)
        Me.sp5 = New System.Windows.Forms.TextBox()
        Me.sp5.Name = "sp5"
        view.Controls.Add(Me.sp5)
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label56.Name = "Label56"
        Me.Label56.Text = "Percentage"
        view.Controls.Add(Me.Label56)
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label54.Name = "Label54"
        Me.Label54.Text = "Board"
        view.Controls.Add(Me.Label54)
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Teachers' Name"
        view.Controls.Add(Me.Label53)
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label49.Name = "Label49"
        Me.Label49.Text = "Principal Name"
        view.Controls.Add(Me.Label49)
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "School Address"
        view.Controls.Add(Me.Label48)
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "School Name"
        view.Controls.Add(Me.Label44)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "REFRESH"
        view.Controls.Add(Me.Button3)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Print"
        view.Controls.Add(Me.Button2)
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button11.Name = "Button11"
        Me.Button11.Text = "Save"
        view.Controls.Add(Me.Button11)
        Me.sstate = New System.Windows.Forms.ComboBox()
        Me.sstate.Name = "sstate"
        Me.sstate.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chhattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        view.Controls.Add(Me.sstate)
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label57.Name = "Label57"
        Me.Label57.Text = "Telephone No."
        view.Controls.Add(Me.Label57)
        Me.szonecode = New System.Windows.Forms.TextBox()
        Me.szonecode.Name = "szonecode"
        view.Controls.Add(Me.szonecode)
        Me.d2 = New System.Windows.Forms.TextBox()
        Me.d2.Name = "d2"
        view.Controls.Add(Me.d2)
        Me.d1 = New System.Windows.Forms.TextBox()
        Me.d1.Name = "d1"
        view.Controls.Add(Me.d1)
        Me.y4 = New System.Windows.Forms.TextBox()
        Me.y4.Name = "y4"
        view.Controls.Add(Me.y4)
        Me.y2 = New System.Windows.Forms.TextBox()
        Me.y2.Name = "y2"
        view.Controls.Add(Me.y2)
        Me.y3 = New System.Windows.Forms.TextBox()
        Me.y3.Name = "y3"
        view.Controls.Add(Me.y3)
        Me.y1 = New System.Windows.Forms.TextBox()
        Me.y1.Name = "y1"
        view.Controls.Add(Me.y1)
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Eligible class"
        view.Controls.Add(Me.Label33)
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Test centre code"
        view.Controls.Add(Me.Label37)
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Study centre code"
        view.Controls.Add(Me.Label29)
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Program code"
        view.Controls.Add(Me.Label25)
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Registration centre code"
        view.Controls.Add(Me.Label22)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Admission Test Date"
        view.Controls.Add(Me.Label10)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Text = "Communication details"
        view.Controls.Add(Me.GroupBox6)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Correspondence address"
        view.Controls.Add(Me.Label2)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Email ID"
        view.Controls.Add(Me.Label12)
        Me.ccity = New System.Windows.Forms.TextBox()
        Me.ccity.Name = "ccity"
        Me.ccity.Text = "City"
        view.Controls.Add(Me.ccity)
        Me.state = New System.Windows.Forms.ComboBox()
        Me.state.Name = "state"
        Me.state.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chhattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        view.Controls.Add(Me.state)
        Me.add2 = New System.Windows.Forms.TextBox()
        Me.add2.Name = "add2"
        Me.add2.Text = "Line 2"
        view.Controls.Add(Me.add2)
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "State"
        view.Controls.Add(Me.Label23)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Pincode"
        view.Controls.Add(Me.Label20)
        Me.ap4 = New System.Windows.Forms.TextBox()
        Me.ap4.Name = "ap4"
        view.Controls.Add(Me.ap4)
        Me.ap3 = New System.Windows.Forms.TextBox()
        Me.ap3.Name = "ap3"
        view.Controls.Add(Me.ap3)
        Me.ap2 = New System.Windows.Forms.TextBox()
        Me.ap2.Name = "ap2"
        view.Controls.Add(Me.ap2)
        Me.ap1 = New System.Windows.Forms.TextBox()
        Me.ap1.Name = "ap1"
        view.Controls.Add(Me.ap1)
        Me.ap6 = New System.Windows.Forms.TextBox()
        Me.ap6.Name = "ap6"
        view.Controls.Add(Me.ap6)
        Me.ap5 = New System.Windows.Forms.TextBox()
        Me.ap5.Name = "ap5"
        view.Controls.Add(Me.ap5)
        Me.email = New System.Windows.Forms.TextBox()
        Me.email.Name = "email"
        Me.email.Text = "email ID"
        view.Controls.Add(Me.email)
        Me.mob10 = New System.Windows.Forms.TextBox()
        Me.mob10.Name = "mob10"
        view.Controls.Add(Me.mob10)
        Me.mob9 = New System.Windows.Forms.TextBox()
        Me.mob9.Name = "mob9"
        view.Controls.Add(Me.mob9)
        Me.mob8 = New System.Windows.Forms.TextBox()
        Me.mob8.Name = "mob8"
        view.Controls.Add(Me.mob8)
        Me.mob6 = New System.Windows.Forms.TextBox()
        Me.mob6.Name = "mob6"
        view.Controls.Add(Me.mob6)
        Me.mob7 = New System.Windows.Forms.TextBox()
        Me.mob7.Name = "mob7"
        view.Controls.Add(Me.mob7)
        Me.mob5 = New System.Windows.Forms.TextBox()
        Me.mob5.Name = "mob5"
        view.Controls.Add(Me.mob5)
        Me.mob4 = New System.Windows.Forms.TextBox()
        Me.mob4.Name = "mob4"
        view.Controls.Add(Me.mob4)
        Me.mob2 = New System.Windows.Forms.TextBox()
        Me.mob2.Name = "mob2"
        view.Controls.Add(Me.mob2)
        Me.mob3 = New System.Windows.Forms.TextBox()
        Me.mob3.Name = "mob3"
        view.Controls.Add(Me.mob3)
        Me.mob1 = New System.Windows.Forms.TextBox()
        Me.mob1.Name = "mob1"
        view.Controls.Add(Me.mob1)
        Me.add1 = New System.Windows.Forms.TextBox()
        Me.add1.Name = "add1"
        Me.add1.Text = "Line 1"
        view.Controls.Add(Me.add1)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Mobile number "
        view.Controls.Add(Me.Label15)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Text = "Payment details"
        view.Controls.Add(Me.GroupBox5)
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Date of Registration"
        view.Controls.Add(Me.Label52)
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Bank Name"
        view.Controls.Add(Me.Label28)
        Me.ttoday = New System.Windows.Forms.TextBox()
        Me.ttoday.Name = "ttoday"
        view.Controls.Add(Me.ttoday)
        Me.cbank = New System.Windows.Forms.ComboBox()
        Me.cbank.Name = "cbank"
        view.Controls.Add(Me.cbank)
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "Employee Registering"
        view.Controls.Add(Me.Label51)
        Me.trby = New System.Windows.Forms.TextBox()
        Me.trby.Name = "trby"
        view.Controls.Add(Me.trby)
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button9.Name = "Button9"
        Me.Button9.Text = "Button9"
        view.Controls.Add(Me.Button9)
        Me.cmode = New System.Windows.Forms.ComboBox()
        Me.cmode.Name = "cmode"
        Me.cmode.Items.AddRange(New Object() {"CASH", "DD", "CDC"})
        view.Controls.Add(Me.cmode)
        Me.i4 = New System.Windows.Forms.TextBox()
        Me.i4.Name = "i4"
        view.Controls.Add(Me.i4)
        Me.i3 = New System.Windows.Forms.TextBox()
        Me.i3.Name = "i3"
        view.Controls.Add(Me.i3)
        Me.i2 = New System.Windows.Forms.TextBox()
        Me.i2.Name = "i2"
        view.Controls.Add(Me.i2)
        Me.i1 = New System.Windows.Forms.TextBox()
        Me.i1.Name = "i1"
        view.Controls.Add(Me.i1)
        Me.i8 = New System.Windows.Forms.TextBox()
        Me.i8.Name = "i8"
        view.Controls.Add(Me.i8)
        Me.i6 = New System.Windows.Forms.TextBox()
        Me.i6.Name = "i6"
        view.Controls.Add(Me.i6)
        Me.i7 = New System.Windows.Forms.TextBox()
        Me.i7.Name = "i7"
        view.Controls.Add(Me.i7)
        Me.i5 = New System.Windows.Forms.TextBox()
        Me.i5.Name = "i5"
        view.Controls.Add(Me.i5)
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label50.Name = "Label50"
        Me.Label50.Text = "Instrument Date"
        view.Controls.Add(Me.Label50)
        Me.n6 = New System.Windows.Forms.TextBox()
        Me.n6.Name = "n6"
        view.Controls.Add(Me.n6)
        Me.famount = New System.Windows.Forms.TextBox()
        Me.famount.Name = "famount"
        view.Controls.Add(Me.famount)
        Me.n5 = New System.Windows.Forms.TextBox()
        Me.n5.Name = "n5"
        view.Controls.Add(Me.n5)
        Me.n4 = New System.Windows.Forms.TextBox()
        Me.n4.Name = "n4"
        view.Controls.Add(Me.n4)
        Me.n2 = New System.Windows.Forms.TextBox()
        Me.n2.Name = "n2"
        view.Controls.Add(Me.n2)
        Me.n3 = New System.Windows.Forms.TextBox()
        Me.n3.Name = "n3"
        view.Controls.Add(Me.n3)
        Me.n1 = New System.Windows.Forms.TextBox()
        Me.n1.Name = "n1"
        view.Controls.Add(Me.n1)
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Ins No"
        view.Controls.Add(Me.Label36)
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Mode"
        view.Controls.Add(Me.Label46)
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Fee Paid"
        view.Controls.Add(Me.Label45)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel6.Name = "Panel6"
        view.Controls.Add(Me.Panel6)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Main Information"
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Details about Parents&School"
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel5.Name = "Panel5"
        view.Controls.Add(Me.Panel5)
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel7.Name = "Panel7"
        view.Controls.Add(Me.Panel7)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Text = "GroupBox2"
        view.Controls.Add(Me.GroupBox2)
        Me.memail = New System.Windows.Forms.TextBox()
        Me.memail.Name = "memail"
        view.Controls.Add(Me.memail)
        Me.moffextn = New System.Windows.Forms.TextBox()
        Me.moffextn.Name = "moffextn"
        view.Controls.Add(Me.moffextn)
        Me.moffphone = New System.Windows.Forms.TextBox()
        Me.moffphone.Name = "moffphone"
        view.Controls.Add(Me.moffphone)
        Me.mmob = New System.Windows.Forms.TextBox()
        Me.mmob.Name = "mmob"
        view.Controls.Add(Me.mmob)
        Me.mphone = New System.Windows.Forms.TextBox()
        Me.mphone.Name = "mphone"
        view.Controls.Add(Me.mphone)
        Me.per = New System.Windows.Forms.TextBox()
        Me.per.Name = "per"
        view.Controls.Add(Me.per)
        Me.moffa3 = New System.Windows.Forms.TextBox()
        Me.moffa3.Name = "moffa3"
        view.Controls.Add(Me.moffa3)
        Me.moffa2 = New System.Windows.Forms.TextBox()
        Me.moffa2.Name = "moffa2"
        view.Controls.Add(Me.moffa2)
        Me.moffa1 = New System.Windows.Forms.TextBox()
        Me.moffa1.Name = "moffa1"
        view.Controls.Add(Me.moffa1)
        Me.morg = New System.Windows.Forms.TextBox()
        Me.morg.Name = "morg"
        view.Controls.Add(Me.morg)
        Me.mdesig = New System.Windows.Forms.TextBox()
        Me.mdesig.Name = "mdesig"
        view.Controls.Add(Me.mdesig)
        Me.mocc = New System.Windows.Forms.TextBox()
        Me.mocc.Name = "mocc"
        view.Controls.Add(Me.mocc)
        Me.macd = New System.Windows.Forms.TextBox()
        Me.macd.Name = "macd"
        view.Controls.Add(Me.macd)
        Me.mname = New System.Windows.Forms.TextBox()
        Me.mname.Name = "mname"
        view.Controls.Add(Me.mname)
        Me.femail = New System.Windows.Forms.TextBox()
        Me.femail.Name = "femail"
        view.Controls.Add(Me.femail)
        Me.sphone = New System.Windows.Forms.TextBox()
        Me.sphone.Name = "sphone"
        view.Controls.Add(Me.sphone)
        Me.foffphone = New System.Windows.Forms.TextBox()
        Me.foffphone.Name = "foffphone"
        view.Controls.Add(Me.foffphone)
        Me.foffextn = New System.Windows.Forms.TextBox()
        Me.foffextn.Name = "foffextn"
        view.Controls.Add(Me.foffextn)
        Me.foffa2 = New System.Windows.Forms.TextBox()
        Me.foffa2.Name = "foffa2"
        view.Controls.Add(Me.foffa2)
        Me.fmob = New System.Windows.Forms.TextBox()
        Me.fmob.Name = "fmob"
        view.Controls.Add(Me.fmob)
        Me.facd = New System.Windows.Forms.TextBox()
        Me.facd.Name = "facd"
        view.Controls.Add(Me.facd)
        Me.fphone = New System.Windows.Forms.TextBox()
        Me.fphone.Name = "fphone"
        view.Controls.Add(Me.fphone)
        Me.focc = New System.Windows.Forms.TextBox()
        Me.focc.Name = "focc"
        view.Controls.Add(Me.focc)
        Me.foffa3 = New System.Windows.Forms.TextBox()
        Me.foffa3.Name = "foffa3"
        view.Controls.Add(Me.foffa3)
        Me.fdesig = New System.Windows.Forms.TextBox()
        Me.fdesig.Name = "fdesig"
        view.Controls.Add(Me.fdesig)
        Me.forg = New System.Windows.Forms.TextBox()
        Me.forg.Name = "forg"
        view.Controls.Add(Me.forg)
        Me.foffa1 = New System.Windows.Forms.TextBox()
        Me.foffa1.Name = "foffa1"
        view.Controls.Add(Me.foffa1)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Text = "GroupBox7"
        view.Controls.Add(Me.GroupBox7)
        Me.pcity = New System.Windows.Forms.TextBox()
        Me.pcity.Name = "pcity"
        Me.pcity.Text = "City"
        view.Controls.Add(Me.pcity)
        Me.pstate = New System.Windows.Forms.ComboBox()
        Me.pstate.Name = "pstate"
        Me.pstate.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chhattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        view.Controls.Add(Me.pstate)
        Me.pa2 = New System.Windows.Forms.TextBox()
        Me.pa2.Name = "pa2"
        Me.pa2.Text = "Line 2"
        view.Controls.Add(Me.pa2)
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "State"
        view.Controls.Add(Me.Label35)
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Pincode"
        view.Controls.Add(Me.Label39)
        Me.pp4 = New System.Windows.Forms.TextBox()
        Me.pp4.Name = "pp4"
        view.Controls.Add(Me.pp4)
        Me.pp3 = New System.Windows.Forms.TextBox()
        Me.pp3.Name = "pp3"
        view.Controls.Add(Me.pp3)
        Me.pp2 = New System.Windows.Forms.TextBox()
        Me.pp2.Name = "pp2"
        view.Controls.Add(Me.pp2)
        Me.pp1 = New System.Windows.Forms.TextBox()
        Me.pp1.Name = "pp1"
        view.Controls.Add(Me.pp1)
        Me.pp6 = New System.Windows.Forms.TextBox()
        Me.pp6.Name = "pp6"
        view.Controls.Add(Me.pp6)
        Me.pp5 = New System.Windows.Forms.TextBox()
        Me.pp5.Name = "pp5"
        view.Controls.Add(Me.pp5)
        Me.pa1 = New System.Windows.Forms.TextBox()
        Me.pa1.Name = "pa1"
        Me.pa1.Text = "Line 1"
        view.Controls.Add(Me.pa1)
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Permanent address"
        view.Controls.Add(Me.Label40)
        Me.lcity = New System.Windows.Forms.TextBox()
        Me.lcity.Name = "lcity"
        Me.lcity.Text = "City"
        view.Controls.Add(Me.lcity)
        Me.lstate = New System.Windows.Forms.ComboBox()
        Me.lstate.Name = "lstate"
        Me.lstate.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chhattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        view.Controls.Add(Me.lstate)
        Me.la2 = New System.Windows.Forms.TextBox()
        Me.la2.Name = "la2"
        Me.la2.Text = "Line 2"
        view.Controls.Add(Me.la2)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "State"
        view.Controls.Add(Me.Label3)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Pincode"
        view.Controls.Add(Me.Label4)
        Me.Controls.Add(view)
        Me.Text = "eApps Entry"
    End Sub
End Class
