Namespace Enums
''' <summary>
''' Whether a domain object is stored yet. New, the default, means it is not.
''' </summary>
Public Enum DomainObjectStates
  [New]
  Existing
End Enum
End Namespace
