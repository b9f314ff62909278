''' <summary>
''' Trusted_connection=False makes SQL Server sign in with User ID and Password, not Windows.
''' </summary>
Module amod
    'MSSQL
    Public Const CN As String = "Server=203.0.113.10,21443;Database=sample_db;User ID=YOUR_USER_ID;Password=YOUR_PASSWORD;Trusted_connection=False;"

End Module
