' The parts of the Goals screen's connection string ("Server=" & server_ip & asn & database_name &
' asn & mssql_usr_name & dsn & mssql_Pwd & dsn), which no file of the checkout holds: the report
' server of the settings and the sovereign database that holds the bench procedures.
Module Goalsconn
    Public ReadOnly server_ip As String = My.Settings.SqlServerHost
    Public ReadOnly asn As String = ";"
    Public ReadOnly database_name As String = "Database=sovereign"
    Public ReadOnly mssql_usr_name As String = "User ID=" & My.Settings.SqlServerUser
    Public ReadOnly dsn As String = ";"
    Public ReadOnly mssql_Pwd As String = "Password=" & My.Settings.SqlServerPassword
End Module
