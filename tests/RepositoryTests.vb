''' <summary>
''' Each repository property must give a provider of the expected type and the same instance on
''' every read. Connect runs first so a provider has a connection string.
''' </summary>
Public Class RepositoryTests

  <Fact>
  Public Sub EachProviderIsCreatedOnFirstAccessAndThenReused()
    TestDatabase.Connect()
    Dim repository As New Repository()

    Assert.IsType(Of BirthAndDeathProviderSQL)(repository.BirthsAndDeaths)
    Assert.Same(repository.BirthsAndDeaths, repository.BirthsAndDeaths)
    Assert.IsType(Of DocumentProviderSQL)(repository.Makes)
    Assert.Same(repository.Makes, repository.Makes)
    Assert.IsType(Of OptionProvider)(repository.BodyTypes)
    Assert.Same(repository.BodyTypes, repository.BodyTypes)
  End Sub

End Class
