' Declares an empty class that holds no state and defines no members.
Namespace Data.Providers
  Public Class OptionProvider

  End Class
End Namespace
