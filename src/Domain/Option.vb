Namespace Domain
''' <summary>
''' A stored option: a value under one of the key names in Options.Keys.
''' </summary>
Public Class [Option]
  <Key()>
  Public Property OptionKey As String
  Public Property OptionValue As String
End Class
End Namespace
