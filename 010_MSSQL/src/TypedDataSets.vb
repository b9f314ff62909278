' The typed DataSets the screens' designers bind to (their .xsd and generated code are not in the
' checkout): each holds the one table its designer names, and its TableAdapter fills that table
' with the rows of the view or table of the same name in sovereign (My.Settings).

''' <summary>Fills a DataTable of a typed DataSet from the sovereign table or view of its name.</summary>
Friend Module TypedDataSetFill
    ''' <summary>
    ''' The table's own name is the only thing that picks the source. A table named "boards" gives
    ''' "select * from boards". The result is the number of rows the adapter added.
    ''' </summary>
    Function FillTable(ByVal table As DataTable, ByVal clearBeforeFill As Boolean) As Integer
        ' With clearBeforeFill False the old rows stay. These tables set no primary key, so Fill
        ' cannot match rows and a second fill adds every row again.
        If clearBeforeFill Then table.Clear()
        ' The connection is never opened here. Fill opens a closed connection and closes it again,
        ' and Using disposes it even when Fill throws.
        Using cn As New SqlClient.SqlConnection(My.MySettings.Default.sovereignConnectionString)
            ' The name goes into the SQL as it stands, so it must be the name of a table or view
            ' in the sovereign database.
            Using da As New SqlClient.SqlDataAdapter("select * from " & table.TableName, cn)
                ' A table with no columns gets them from the result set, one per result column.
                ' Where columns already exist, as in testcentresQ, they are matched by name, and
                ' extra result columns are added to them.
                Return da.Fill(table)
            End Using
        End Using
    End Function
End Module

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class sovereignDataSet2
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The table starts with no columns and no rows. Its columns appear at the first Fill, from
    ''' whatever the States source returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "sovereignDataSet2"
        ' "States" is both the key the property below looks up and, through FillTable, the table
        ' or view that is read.
        Me.Tables.Add(New DataTable("States"))
    End Sub

    Public ReadOnly Property States() As DataTable
        Get
            ' The lookup is by name, so renaming the table would make this property return
            ' Nothing.
            Return Me.Tables("States")
        End Get
    End Property
End Class

Namespace sovereignDataSet2TableAdapters
    ''' <summary>
    ''' Holds no table and no connection of its own. Each Fill opens a fresh connection through
    ''' FillTable.
    ''' </summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class StatesTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' True by default, so each Fill replaces the rows rather than adding to them.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Works on whichever table it is handed. Only that table's name decides which source
            ' is read.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class sovereignDataSet3
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "sovereignDataSet3"
        ' A separate DataSet with a separate States table. Filling one does not change the other.
        Me.Tables.Add(New DataTable("States"))
    End Sub

    Public ReadOnly Property States() As DataTable
        Get
            Return Me.Tables("States")
        End Get
    End Property
End Class

Namespace sovereignDataSet3TableAdapters
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class StatesTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Same path as the other adapters: clear, then "select * from " plus the table's name.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class sovereignDataSet4
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "sovereignDataSet4"
        ' Filled from "select * from banks". The columns come from that result.
        Me.Tables.Add(New DataTable("banks"))
    End Sub

    Public ReadOnly Property banks() As DataTable
        Get
            Return Me.Tables("banks")
        End Get
    End Property
End Class

Namespace sovereignDataSet4TableAdapters
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class banksTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Returns the row count. Zero means the source had no rows, or it was cleared and
            ' nothing came back.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class sovereignDataSet5
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "sovereignDataSet5"
        ' Filled from "select * from boards". Its single table is named "boards".
        Me.Tables.Add(New DataTable("boards"))
    End Sub

    Public ReadOnly Property boards() As DataTable
        Get
            Return Me.Tables("boards")
        End Get
    End Property
End Class

Namespace sovereignDataSet5TableAdapters
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class boardsTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' With ClearBeforeFill set to False, a second Fill adds the same boards again.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class sovereignDataSet6
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "sovereignDataSet6"
        ' This table also gets three named columns straight away, unlike most tables in this file.
        Me.Tables.Add(New DataTable("testcentresQ"))
        ' The picker's grid binds its columns when the form is built, before the Fill: as in a typed table, they are there from the start.
        testcentresQ.Columns.AddRange({New DataColumn("TestCentreName"), New DataColumn("TestCentreCode"), New DataColumn("controlcentre")})
    End Sub

    Public ReadOnly Property testcentresQ() As DataTable
        Get
            Return Me.Tables("testcentresQ")
        End Get
    End Property
End Class

Namespace sovereignDataSet6TableAdapters
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class testcentresQTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' The three columns made in the constructor are matched by name. Any other column of
            ' testcentresQ is added at the fill.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class sovereignDataSet8
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "sovereignDataSet8"
        ' Filled from the RegAddressesQ source. No columns exist until then.
        Me.Tables.Add(New DataTable("RegAddressesQ"))
    End Sub

    Public ReadOnly Property RegAddressesQ() As DataTable
        Get
            Return Me.Tables("RegAddressesQ")
        End Get
    End Property
End Class

Namespace sovereignDataSet8TableAdapters
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RegAddressesQTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Reads every row of RegAddressesQ in one query, with no filter.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class sovereignDataSet9
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "sovereignDataSet9"
        Me.Tables.Add(New DataTable("studycentresQ"))
        ' New DataColumn(name) makes a String column, so StudyCentreName and StudyCentreCode are
        ' held as text whatever type the source gives.
        studycentresQ.Columns.AddRange({New DataColumn("StudyCentreName"), New DataColumn("StudyCentreCode")})
    End Sub

    Public ReadOnly Property studycentresQ() As DataTable
        Get
            Return Me.Tables("studycentresQ")
        End Get
    End Property
End Class

Namespace sovereignDataSet9TableAdapters
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class studycentresQTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Fills studycentresQ by name into the two columns made at construction, plus any
            ' further columns the result has.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class sovereignDataSet10
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "sovereignDataSet10"
        ' Unlike sovereignDataSet6, this testcentresQ table starts with no columns. It takes its
        ' whole shape from the first Fill.
        Me.Tables.Add(New DataTable("testcentresQ"))
    End Sub

    Public ReadOnly Property testcentresQ() As DataTable
        Get
            Return Me.Tables("testcentresQ")
        End Get
    End Property
End Class

Namespace sovereignDataSet10TableAdapters
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class testcentresQTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' The same source as sovereignDataSet6's adapter, because both tables are named
            ' testcentresQ.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class sovereignDataSet13
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "sovereignDataSet13"
        ' Filled from the TestPlans source, with every row and every column.
        Me.Tables.Add(New DataTable("TestPlans"))
    End Sub

    Public ReadOnly Property TestPlans() As DataTable
        Get
            Return Me.Tables("TestPlans")
        End Get
    End Property
End Class

Namespace sovereignDataSet13TableAdapters
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TestPlansTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Returns how many TestPlans rows were added.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class programsDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "programsDataSet"
        Me.Tables.Add(New DataTable("programsQ"))
        ' The five columns exist before any fill and are typed String. ProgramCode and PCL are
        ' stored as text.
        programsQ.Columns.AddRange({New DataColumn("ProgramCode"), New DataColumn("ProgramName"), New DataColumn("Eligibility"), New DataColumn("shortname"), New DataColumn("PCL")})
    End Sub

    Public ReadOnly Property programsQ() As DataTable
        Get
            Return Me.Tables("programsQ")
        End Get
    End Property
End Class

Namespace programsDataSetTableAdapters
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class programsQTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Columns of the result are matched to the five by name. Others are added at the fill.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

Namespace sovereignDataSet7TableAdapters
    ''' <summary>
    ''' Fills whatever table it is given. Handed programsDataSet's programsQ table, it reads "select
    ''' * from programsQ".
    ''' </summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class programsQTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Like every adapter here, this one clears first unless ClearBeforeFill has been set
            ' to False.
            Return TypedDataSetFill.FillTable(dataTable, ClearBeforeFill)
        End Function
    End Class
End Namespace

<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class registrationDataSet
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' A bare DataTable subclass, with no columns or rows until something fills it.
    ''' </summary>
    Public Class registrationQDataTable
        Inherits DataTable

        Public Sub New()
            ' The name passed to the base constructor becomes TableName, so FillTable on this
            ' table reads "select * from registrationQ".
            MyBase.New("registrationQ")
        End Sub
    End Class
End Class
