''' <summary>
''' Checks Add and Update of security paper prints against the database that TestDatabase.Connect
''' points at before each test. StoredNumber reads the number through a new entity context, so each
''' check sees what was saved rather than the instance in hand.
''' </summary>
Public Class SecurityPaperPrintsProviderTests

  Public Sub New()
    TestDatabase.Connect()
  End Sub

  Private Function StoredNumber(ByVal print As SecurityPaperPrint) As String
    Return New BirthAndDeathEntities(DataManager.ConnectionString).SecurityPaperPrints.Find(print.SecurityPaperPrintID).SecurityPaperNumber
  End Function

  <Fact>
  Public Sub AddStoresThePrint()
    Dim print As New SecurityPaperPrint With {.SecurityPaperNumber = "A-100"}

    Assert.True(New SecurityPaperPrintsProviderSQL().Add(print))

    ' A nonzero id shows that Add left the print its stored key.
    Assert.NotEqual(0, print.SecurityPaperPrintID)
    Assert.Equal("A-100", StoredNumber(print))
  End Sub

  <Fact>
  Public Sub UpdateSavesAChangedNumberOfAPrintAddedThroughTheSameProvider()
    Dim provider As New SecurityPaperPrintsProviderSQL()
    Dim print As New SecurityPaperPrint With {.SecurityPaperNumber = "B-200"}
    provider.Add(print)
    print.SecurityPaperNumber = "B-201"

    Assert.True(provider.Update(print))

    Assert.Equal("B-201", StoredNumber(print))
  End Sub

End Class
