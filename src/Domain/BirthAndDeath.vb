Namespace Domain
''' <summary>
''' A birth or death record, linked to the Document it was recorded on.
''' </summary>
Public Class BirthAndDeath
  <Key()>
  Public Property BirthDeathID As Integer
  Public Property Document As Document

  ''' <summary>
  ''' Kept in memory only: the providers mark a record Existing once it is stored or loaded.
  ''' </summary>
  <NotMapped()>
  Public Property ObjectState As Enums.DomainObjectStates
End Class
End Namespace
