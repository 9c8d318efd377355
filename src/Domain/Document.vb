Namespace Domain
''' <summary>
''' The document a birth or death record is recorded on.
''' </summary>
Public Class Document
  <Key()>
  Public Property DocID As Integer
End Class
End Namespace
