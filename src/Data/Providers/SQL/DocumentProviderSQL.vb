' Declares a provider type that has no members yet.
Imports Ixrolia.BirthAndDeath.Domain

Namespace Data.Providers.SQL
  Public Class DocumentProviderSQL


  End Class
End Namespace
