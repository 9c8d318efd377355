Namespace Domain
''' <summary>
''' A stored option: a value under its key name, such as those in Options.Keys or max_locate_docs.
''' </summary>
Public Class [Option]
  <Key()>
  Public Property OptionKey As String
  Public Property OptionValue As String
End Class
End Namespace
