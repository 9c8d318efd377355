' Holds a user's name, ID, full name, current department and cash drawer. The values are fixed at
' construction and exposed only through read-only properties.
Namespace Domain
Public Class DocuProUser
  Private _userName As String
  Private _userID As Long
  Private _fullName As String
  Private _currentDept As String
  Private _currentDeptID As Long
  Private _cashDrawerID As Integer

  Public ReadOnly Property CashDrawerID() As Integer
    Get
      Return _cashDrawerID
    End Get
  End Property

  Public ReadOnly Property CurrentDept() As String
    Get
      Return _currentDept
    End Get
  End Property

  Public ReadOnly Property CurrentDeptID() As Long
    Get
      Return _currentDeptID
    End Get
  End Property

  Public ReadOnly Property FullName() As String
    Get
      Return _fullName
    End Get
  End Property

  Public ReadOnly Property UserID() As Long
    Get
      Return _userID
    End Get
  End Property

  Public ReadOnly Property UserName() As String
    Get
      Return _userName
    End Get
  End Property

  ''' <summary>
  ''' The Integer IDs widen into the Long fields, so every Integer value is kept exactly.
  ''' </summary>
  Public Sub New(ByVal userName As String, ByVal userId As Integer, ByVal fullName As String, ByVal currentDept As String, ByVal currentDeptId As Integer, ByVal cashDrawerId As Integer)
    _userName = userName
    _userID = userId
    _fullName = fullName
    _currentDept = currentDept
    _currentDeptID = currentDeptId
    _cashDrawerID = cashDrawerId
  End Sub

  ''' <summary>
  ''' Leaves the strings as Nothing and every number as 0; EventManager uses this to supply a
  ''' placeholder user.
  ''' </summary>
  Public Sub New()
  End Sub

End Class
End Namespace
