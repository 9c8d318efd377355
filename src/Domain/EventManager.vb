' Keeps one process-wide current user. Reading it before anything is assigned, or after assigning
' Nothing, stores and returns an empty DocuProUser.
Imports Ixrolia.BirthAndDeath.Domain
Imports Ixrolia.BirthAndDeath.Data

Namespace Domain

Public Class EventManager

  Private Shared _currentUser As DocuProUser
  Public Shared Property CurrentUser() As DocuProUser
    Get
      If _currentUser Is Nothing Then
        _currentUser = New DocuProUser()
      End If
      Return _currentUser
    End Get
    Set(ByVal value As DocuProUser)
      _currentUser = value
    End Set
  End Property
End Class
End Namespace
