''' <summary>
''' Holds one read-only connection string from the application settings, shared app-wide.
''' </summary>
Module amod
    'MSSQL
    Public ReadOnly CN As String = My.Settings.sample_dbConnectionString

End Module
