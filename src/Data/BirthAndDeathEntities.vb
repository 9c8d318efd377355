Namespace Data
  ''' <summary>
  ''' The entity context over the birth and death tables, on the PostgreSQL database that the
  ''' connection string names.
  ''' </summary>
  Public Class BirthAndDeathEntities
    Inherits DbContext

    Public Property BirthAndDeaths As DbSet(Of Domain.BirthAndDeath)
    Public Property Options As DbSet(Of Domain.Option)
    Public Property SecurityPaperPrints As DbSet(Of Domain.SecurityPaperPrint)

    Public Sub New(ByVal connectionString As String)
      MyBase.New(New DbContextOptionsBuilder().UseNpgsql(connectionString).Options)
    End Sub

  End Class

  ''' <summary>
  ''' AddObject, the entity-set name of Add, as the providers call it.
  ''' </summary>
  Public Module EntitySetExtensions
    <Extension()>
    Public Sub AddObject(Of T As Class)(ByVal entitySet As DbSet(Of T), ByVal entity As T)
      entitySet.Add(entity)
    End Sub
  End Module
End Namespace
