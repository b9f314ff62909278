Option Strict Off
Option Explicit On

Namespace registrationDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class registrationQTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "registrationQ"
            tableMapping.ColumnMappings.Add("rc", "rc")
            tableMapping.ColumnMappings.Add("testcentre", "testcentre")
            tableMapping.ColumnMappings.Add("studycentre", "studycentre")
            tableMapping.ColumnMappings.Add("testdate", "testdate")
            tableMapping.ColumnMappings.Add("candidatename", "candidatename")
            tableMapping.ColumnMappings.Add("fathername", "fathername")
            tableMapping.ColumnMappings.Add("dateofbirth", "dateofbirth")
            tableMapping.ColumnMappings.Add("sex", "sex")
            tableMapping.ColumnMappings.Add("nationality", "nationality")
            tableMapping.ColumnMappings.Add("candidatephone", "candidatephone")
            tableMapping.ColumnMappings.Add("candidatemobile", "candidatemobile")
            tableMapping.ColumnMappings.Add("candidatemailid", "candidatemailid")
            tableMapping.ColumnMappings.Add("schoolphone", "schoolphone")
            tableMapping.ColumnMappings.Add("schoolpin", "schoolpin")
            tableMapping.ColumnMappings.Add("schoolname", "schoolname")
            tableMapping.ColumnMappings.Add("schooladdress", "schooladdress")
            tableMapping.ColumnMappings.Add("schoolcity", "schoolcity")
            tableMapping.ColumnMappings.Add("schoolstate", "schoolstate")
            tableMapping.ColumnMappings.Add("schoolcountry", "schoolcountry")
            tableMapping.ColumnMappings.Add("mailingaddress1", "mailingaddress1")
            tableMapping.ColumnMappings.Add("mailingaddress2", "mailingaddress2")
            tableMapping.ColumnMappings.Add("mailingcity", "mailingcity")
            tableMapping.ColumnMappings.Add("mailingstate", "mailingstate")
            tableMapping.ColumnMappings.Add("mailingcountry", "mailingcountry")
            tableMapping.ColumnMappings.Add("mailingpin", "mailingpin")
            tableMapping.ColumnMappings.Add("permanentaddress1", "permanentaddress1")
            tableMapping.ColumnMappings.Add("permanentaddress2", "permanentaddress2")
            tableMapping.ColumnMappings.Add("permanentcity", "permanentcity")
            tableMapping.ColumnMappings.Add("permanentstate", "permanentstate")
            tableMapping.ColumnMappings.Add("permanentcountry", "permanentcountry")
            tableMapping.ColumnMappings.Add("permanentpin", "permanentpin")
            tableMapping.ColumnMappings.Add("localaddress1", "localaddress1")
            tableMapping.ColumnMappings.Add("localaddress2", "localaddress2")
            tableMapping.ColumnMappings.Add("localcity", "localcity")
            tableMapping.ColumnMappings.Add("localstate", "localstate")
            tableMapping.ColumnMappings.Add("localcountry", "localcountry")
            tableMapping.ColumnMappings.Add("localpin", "localpin")
            tableMapping.ColumnMappings.Add("category", "category")
            tableMapping.ColumnMappings.Add("hostel", "hostel")
            tableMapping.ColumnMappings.Add("previous", "previous")
            tableMapping.ColumnMappings.Add("pregnos", "pregnos")
            tableMapping.ColumnMappings.Add("enrolled", "enrolled")
            tableMapping.ColumnMappings.Add("enrollnos", "enrollnos")
            tableMapping.ColumnMappings.Add("sources", "sources")
            tableMapping.ColumnMappings.Add("sourcedetails", "sourcedetails")
            tableMapping.ColumnMappings.Add("preference1", "preference1")
            tableMapping.ColumnMappings.Add("preference2", "preference2")
            tableMapping.ColumnMappings.Add("preference3", "preference3")
            tableMapping.ColumnMappings.Add("fahername", "fahername")
            tableMapping.ColumnMappings.Add("mothername", "mothername")
            tableMapping.ColumnMappings.Add("fatheracademic", "fatheracademic")
            tableMapping.ColumnMappings.Add("fatheroccupation", "fatheroccupation")
            tableMapping.ColumnMappings.Add("fatherdesignation", "fatherdesignation")
            tableMapping.ColumnMappings.Add("fatherorganization", "fatherorganization")
            tableMapping.ColumnMappings.Add("fatherofficeaddress1", "fatherofficeaddress1")
            tableMapping.ColumnMappings.Add("fatherofficeaddress2", "fatherofficeaddress2")
            tableMapping.ColumnMappings.Add("fatherofficeaddress3", "fatherofficeaddress3")
            tableMapping.ColumnMappings.Add("fatherphone", "fatherphone")
            tableMapping.ColumnMappings.Add("fatheroffphone", "fatheroffphone")
            tableMapping.ColumnMappings.Add("fatheroffphoneextn", "fatheroffphoneextn")
            tableMapping.ColumnMappings.Add("fathermobile", "fathermobile")
            tableMapping.ColumnMappings.Add("fathermail", "fathermail")
            tableMapping.ColumnMappings.Add("motheracademic", "motheracademic")
            tableMapping.ColumnMappings.Add("motheroccupation", "motheroccupation")
            tableMapping.ColumnMappings.Add("motherdesignation", "motherdesignation")
            tableMapping.ColumnMappings.Add("motherorganization", "motherorganization")
            tableMapping.ColumnMappings.Add("motherofficeaddress1", "motherofficeaddress1")
            tableMapping.ColumnMappings.Add("motherofficeaddress2", "motherofficeaddress2")
            tableMapping.ColumnMappings.Add("motherofficeaddress3", "motherofficeaddress3")
            tableMapping.ColumnMappings.Add("motherphone", "motherphone")
            tableMapping.ColumnMappings.Add("motheroffphone", "motheroffphone")
            tableMapping.ColumnMappings.Add("motheroffphoneextn", "motheroffphoneextn")
            tableMapping.ColumnMappings.Add("mothermobile", "mothermobile")
            tableMapping.ColumnMappings.Add("mothermail", "mothermail")
            tableMapping.ColumnMappings.Add("tregno", "tregno")
            tableMapping.ColumnMappings.Add("dateregd", "dateregd")
            tableMapping.ColumnMappings.Add("timeregd", "timeregd")
            tableMapping.ColumnMappings.Add("schoolid", "schoolid")
            tableMapping.ColumnMappings.Add("class", "class")
            tableMapping.ColumnMappings.Add("regcentre", "regcentre")
            tableMapping.ColumnMappings.Add("alterregcentre", "alterregcentre")
            tableMapping.ColumnMappings.Add("testfee", "testfee")
            tableMapping.ColumnMappings.Add("cautiondeposit", "cautiondeposit")
            tableMapping.ColumnMappings.Add("amount", "amount")
            tableMapping.ColumnMappings.Add("mode", "mode")
            tableMapping.ColumnMappings.Add("instrumentnumber", "instrumentnumber")
            tableMapping.ColumnMappings.Add("instrumentdate", "instrumentdate")
            tableMapping.ColumnMappings.Add("billdate", "billdate")
            tableMapping.ColumnMappings.Add("accountname", "accountname")
            tableMapping.ColumnMappings.Add("regno", "regno")
            tableMapping.ColumnMappings.Add("drawnfrom", "drawnfrom")
            tableMapping.ColumnMappings.Add("photo", "photo")
            tableMapping.ColumnMappings.Add("filename1", "filename1")
            tableMapping.ColumnMappings.Add("rcdown", "rcdown")
            tableMapping.ColumnMappings.Add("tcdown", "tcdown")
            tableMapping.ColumnMappings.Add("centdown", "centdown")
            tableMapping.ColumnMappings.Add("roomno", "roomno")
            tableMapping.ColumnMappings.Add("seatno", "seatno")
            tableMapping.ColumnMappings.Add("omrno", "omrno")
            tableMapping.ColumnMappings.Add("omrno1", "omrno1")
            tableMapping.ColumnMappings.Add("omrno2", "omrno2")
            tableMapping.ColumnMappings.Add("sid", "sid")
            tableMapping.ColumnMappings.Add("strate", "strate")
            tableMapping.ColumnMappings.Add("regby", "regby")
            tableMapping.ColumnMappings.Add("board", "board")
            tableMapping.ColumnMappings.Add("applicationno", "applicationno")
            tableMapping.ColumnMappings.Add("cdreturnfavour", "cdreturnfavour")
            tableMapping.ColumnMappings.Add("remark", "remark")
            tableMapping.ColumnMappings.Add("live", "live")
            tableMapping.ColumnMappings.Add("percentage", "percentage")
            tableMapping.ColumnMappings.Add("field1", "field1")
            tableMapping.ColumnMappings.Add("field2", "field2")
            tableMapping.ColumnMappings.Add("field3", "field3")
            tableMapping.ColumnMappings.Add("field4", "field4")
            tableMapping.ColumnMappings.Add("field5", "field5")
            tableMapping.ColumnMappings.Add("field6", "field6")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.sovereignConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT rc, testcentre, studycentre, testdate, candidatename, fathername, dateofbir"& _ 
                "th, sex, nationality, candidatephone, candidatemobile, candidatemailid, schoolph"& _ 
                "one, schoolpin, schoolname, schooladdress, schoolcity, schoolstate, schoolcountr"& _ 
                "y, mailingaddress1, mailingaddress2, mailingcity, mailingstate, mailingcountry, "& _ 
                "mailingpin, permanentaddress1, permanentaddress2, permanentcity, permanentstate,"& _ 
                " permanentcountry, permanentpin, localaddress1, localaddress2, localcity, locals"& _ 
                "tate, localcountry, localpin, category, hostel, previous, pregnos, enrolled, enr"& _ 
                "ollnos, sources, sourcedetails, preference1, preference2, preference3, fahernam"& _ 
                "e, mothername, fatheracademic, fatheroccupation, fatherdesignation, fatherorgani"& _ 
                "zation, fatherofficeaddress1, fatherofficeaddress2, fatherofficeaddress3, fathe"& _ 
                "rphone, fatheroffphone, fatheroffphoneextn, fathermobile, fathermail, motheracad"& _ 
                "emic, motheroccupation, motherdesignation, motherorganization, motherofficeaddre"& _ 
                "ss1, motherofficeaddress2, motherofficeaddress3, motherphone, motheroffphone, mo"& _ 
                "theroffphoneextn, mothermobile, mothermail, tregno, dateregd, timeregd, schooli"& _ 
                "d, class, regcentre, alterregcentre, testfee, cautiondeposit, amount, mode, inst"& _ 
                "rumentnumber, instrumentdate, billdate, accountname, regno, drawnfrom, photo, fi"& _ 
                "lename1, rcdown, tcdown, centdown, roomno, seatno, omrno, omrno1, omrno2, sid, s"& _ 
                "trate, regby, board, applicationno, cdreturnfavour, remark, live, percentage, fi"& _ 
                "eld1, field2, field3, field4, field5, field6 FROM dbo.registrationQ"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As registrationDataSet.registrationQDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As registrationDataSet.registrationQDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As registrationDataSet.registrationQDataTable = New registrationDataSet.registrationQDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
