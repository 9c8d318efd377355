''' <summary>
''' Points DataManager at BIRTHANDDEATH_CONNECTION, else at the database of stubs/start-database.
''' </summary>
Public Module TestDatabase
  Public Sub Connect()
    DataManager.ConnectionString = If(Environment.GetEnvironmentVariable("BIRTHANDDEATH_CONNECTION"),
      "Host=127.0.0.1;Port=55432;Database=birthanddeath;Username=postgres")
  End Sub
End Module
