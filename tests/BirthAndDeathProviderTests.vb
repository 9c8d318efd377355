''' <summary>
''' Runs the birth and death provider against the database that TestDatabase.Connect sets in the
''' constructor, which xUnit runs before each test. AddRecord stores a fresh record with a new
''' Document and asserts that Add succeeded. The tests read back through a new Repository to see
''' what was saved. The update test loads and saves through one provider.
''' </summary>
Public Class BirthAndDeathProviderTests

  Public Sub New()
    TestDatabase.Connect()
  End Sub

  Private Function AddRecord() As Domain.BirthAndDeath
    Dim record As New Domain.BirthAndDeath With {.Document = New Document()}
    Assert.True(New Repository().BirthsAndDeaths.Add(record))
    Return record
  End Function

  <Fact>
  Public Sub AddStoresTheRecordAndMarksItExisting()
    Dim record = AddRecord()

    Assert.Equal(Enums.DomainObjectStates.Existing, record.ObjectState)
    Assert.Equal(record.BirthDeathID, New Repository().BirthsAndDeaths.GetBirthAndDeathRecord(record.BirthDeathID).BirthDeathID)
  End Sub

  <Fact>
  Public Sub GetBirthAndDeathRecordMarksAFoundRecordExistingAndGivesNothingForAnUnknownId()
    Dim provider = New Repository().BirthsAndDeaths

    Assert.Equal(Enums.DomainObjectStates.Existing, provider.GetBirthAndDeathRecord(AddRecord().BirthDeathID).ObjectState)
    ' -1 is an id no record has, so the lookup must give Nothing rather than fail.
    Assert.Null(provider.GetBirthAndDeathRecord(-1))
  End Sub

  <Fact>
  Public Sub GetBirthAndDeathByDocumentFindsTheRecordThroughItsDocument()
    Dim record = AddRecord()

    Dim found = New Repository().BirthsAndDeaths.GetBirthAndDeathByDocument(record.Document.DocID)

    Assert.Equal(record.BirthDeathID, found.BirthDeathID)
    Assert.Equal(Enums.DomainObjectStates.Existing, found.ObjectState)
  End Sub

  <Fact>
  Public Sub UpdateSavesANewDocumentOfARecordLoadedThroughTheSameProvider()
    Dim provider = New Repository().BirthsAndDeaths
    Dim record = provider.GetBirthAndDeathRecord(AddRecord().BirthDeathID)
    ' The new document is only looked for later, by its own id, through a fresh Repository.
    record.Document = New Document()

    Assert.True(provider.Update(record))

    Assert.Equal(record.BirthDeathID, New Repository().BirthsAndDeaths.GetBirthAndDeathByDocument(record.Document.DocID).BirthDeathID)
  End Sub

End Class
