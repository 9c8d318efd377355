Namespace Data

Public Class DataManager

  ''' <summary>
  ''' Shared, so every provider in the application domain opens the same database. The caller sets it.
  ''' </summary>
  Private Shared _connectionString As String
  Public Shared Property ConnectionString() As String
    Get
      Return _connectionString
    End Get
    Set(ByVal value As String)
      _connectionString = value
    End Set
  End Property
End Class
End Namespace
