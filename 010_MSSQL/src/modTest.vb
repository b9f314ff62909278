' Loads a MySQL query's rows into a grid, bound under table name tn. viewTableOnline fills a new
' DataSet on each call and makes the grid read-only. editTableOnline fills the module-level
' Dsonline through the shared Daonline, which carries a command builder, and leaves cells editable
' without adding or deleting rows.
Imports MySql.Data.MySqlClient

Module modTest

    ''' <summary>
    ''' Kept at module level so the adapter, its builder and the filled rows outlive
    ''' editTableOnline.
    ''' </summary>
    Public Daonline As New MySqlDataAdapter
    Public Dsonline As New DataSet

    Public Sub viewTableOnline(ByVal sqlst, ByVal tn, ByVal dg)

        dg.datasource = Nothing


        tablenameMaster = tn

        'online

        Dim Cn As New MySqlConnection(My.Settings.onlinedbConnectionString)
        Dim Cmd As New MySqlCommand(sqlst, Cn)
        Dim Ds As New DataSet
        Dim Da As New MySqlDataAdapter
        Cn.Open()
        Da.SelectCommand = Cmd
        Da.Fill(Ds, tn)
        Cn.Close()
      
        dg.forecolor = Color.Chocolate
        dg.gridcolor = Color.Green
        dg.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSkyBlue
        dg.DataSource = Ds
        dg.datamember = tn

        dg.readonly = True
        dg.allowusertoaddrows = False
        dg.allowusertodeleterows = False

    End Sub

    Public Sub editTableOnline(ByVal sqlst, ByVal tn, ByVal dg)
        dg.datasource = Nothing

        'online

        Dim Cn As New MySqlConnection(My.Settings.onlinedbConnectionString)
        Dim Cmd As New MySqlCommand(sqlst, Cn)
        Cn.Open()
        Daonline.SelectCommand = Cmd
        Daonline.Fill(Dsonline, tn)

        'sql Command Builder
        Dim sqlCmb As New MySqlCommandBuilder(Daonline)
        Daonline.SelectCommand = Cmd
        ' Empties every table in Dsonline so the refill does not append rows a second time.
        Dsonline.Clear()
        Daonline.Fill(Dsonline, tn)
        Cn.Close()

        dg.forecolor = Color.Green
        dg.gridcolor = Color.Chocolate
        dg.DataSource = Dsonline
        dg.datamember = tn
        dg.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        dg.readonly = False
        dg.allowusertoaddrows = False
        dg.allowusertodeleterows = False

    End Sub

End Module
