''' <summary>
''' The library's start for a reader: stores and reads back birth and death records and a
''' security paper print, printing each result.
''' </summary>
Module Program
  ''' <summary>
  ''' The connection string and current user are set first, before any repository or provider is
  ''' created.
  ''' </summary>
  Sub Main()
    ' An unset variable gives Nothing, so If falls back to the local default, the same rule as
    ' TestDatabase.Connect.
    DataManager.ConnectionString = If(Environment.GetEnvironmentVariable("BIRTHANDDEATH_CONNECTION"),
      "Host=127.0.0.1;Port=55432;Database=birthanddeath;Username=postgres")
    EventManager.CurrentUser = New DocuProUser("clerk", 1, "Records Clerk", "Vital Records", 1, 1)
    Console.WriteLine("Current user: " & EventManager.CurrentUser.FullName)

    Dim repository As New Repository()
    ' Each pass stores a separate record with its own new Document and reads it back by id and by
    ' document.
    For i = 1 To 2
      Dim record As New Domain.BirthAndDeath With {.Document = New Document()}
      ' ObjectState is read after Add, so it shows the state Add left; a record built here starts
      ' as New.
      Console.WriteLine("Added record: " & repository.BirthsAndDeaths.Add(record) & ", " & record.ObjectState.ToString())
      Dim byId = repository.BirthsAndDeaths.GetBirthAndDeathRecord(record.BirthDeathID)
      Console.WriteLine("Record " & byId.BirthDeathID & " read by its id, document " & byId.Document.DocID)
      Dim byDocument = repository.BirthsAndDeaths.GetBirthAndDeathByDocument(record.Document.DocID)
      Console.WriteLine("Document " & record.Document.DocID & " gives record " & byDocument.BirthDeathID)
    Next
    ' -1 is an id no record has; the provider tests expect Nothing for it, so this prints False.
    Console.WriteLine("Record with id -1 found: " & (repository.BirthsAndDeaths.GetBirthAndDeathRecord(-1) IsNot Nothing))

    Dim prints As New SecurityPaperPrintsProviderSQL()
    Dim print As New SecurityPaperPrint With {.SecurityPaperNumber = "SP-000101"}
    ' The id is read after Add returns, so it is the value Add left on the print.
    Console.WriteLine("Added print: " & prints.Add(print) & ", id " & print.SecurityPaperPrintID & ", number " & print.SecurityPaperNumber)
    ' The same instance goes to Update through the same provider, the path the tests check saves a
    ' changed number.
    print.SecurityPaperNumber = "SP-000102"
    Console.WriteLine("Updated print: " & prints.Update(print) & ", number " & print.SecurityPaperNumber)
  End Sub
End Module
