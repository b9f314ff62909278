Partial Class regform
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents s As System.Windows.Forms.TextBox
    Friend WithEvents pstate As System.Windows.Forms.ComboBox
    Friend WithEvents state As System.Windows.Forms.ComboBox
    Friend WithEvents lclass As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lmark As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button

    Friend WithEvents SovereignDataSet2 As MSSQL.sovereignDataSet2
    Friend WithEvents StatesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents StatesTableAdapter As MSSQL.sovereignDataSet2TableAdapters.StatesTableAdapter

    Friend WithEvents SovereignDataSet3 As MSSQL.sovereignDataSet3
    Friend WithEvents StatesBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents StatesTableAdapter1 As MSSQL.sovereignDataSet3TableAdapters.StatesTableAdapter

    Friend WithEvents SovereignDataSet4 As MSSQL.sovereignDataSet4
    Friend WithEvents BanksBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BanksTableAdapter As MSSQL.sovereignDataSet4TableAdapters.banksTableAdapter

    Friend WithEvents SovereignDataSet5 As MSSQL.sovereignDataSet5
    Friend WithEvents BoardsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BoardsTableAdapter As MSSQL.sovereignDataSet5TableAdapters.boardsTableAdapter
    Friend WithEvents SovereignDataSet7 As MSSQL.sovereignDataSet7
    Friend WithEvents ProgramsQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProgramsQTableAdapter As MSSQL.sovereignDataSet7TableAdapters.programsQTableAdapter
    Friend WithEvents SovereignDataSet8 As MSSQL.sovereignDataSet8
    Friend WithEvents RegAddressesQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RegAddressesQTableAdapter As MSSQL.sovereignDataSet8TableAdapters.RegAddressesQTableAdapter
    Friend WithEvents SovereignDataSet9 As MSSQL.sovereignDataSet9
    Friend WithEvents StudycentresQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents StudycentresQTableAdapter As MSSQL.sovereignDataSet9TableAdapters.studycentresQTableAdapter
    Friend WithEvents SovereignDataSet10 As MSSQL.sovereignDataSet10
    Friend WithEvents TestcentresQBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TestcentresQTableAdapter As MSSQL.sovereignDataSet10TableAdapters.testcentresQTableAdapter
    Friend WithEvents ProgramsDataSet1 As MSSQL.programsDataSet
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents SovereignDataSet13 As MSSQL.sovereignDataSet13
    Friend WithEvents TestPlansBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TestPlansTableAdapter As MSSQL.sovereignDataSet13TableAdapters.TestPlansTableAdapter
    Friend WithEvents pcity As System.Windows.Forms.TextBox
    Friend WithEvents ccity As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents cboard As System.Windows.Forms.ComboBox
    Friend WithEvents sp4 As System.Windows.Forms.TextBox
    Friend WithEvents sp3 As System.Windows.Forms.TextBox
    Friend WithEvents sp2 As System.Windows.Forms.TextBox
    Friend WithEvents sp1 As System.Windows.Forms.TextBox
    Friend WithEvents sp6 As System.Windows.Forms.TextBox
    Friend WithEvents sp5 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents tform As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ttoday As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents trby As System.Windows.Forms.TextBox
End Class
