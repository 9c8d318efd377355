Imports Ixrolia.BirthAndDeath.Domain
Imports Ixrolia.BirthAndDeath.Data
Imports System.Data.Objects.SqlClient

Namespace Data.Providers.SQL
  ''' <summary>
  ''' Data access for birth and death records. Each instance owns one entity context, so only
  ''' records loaded or added through this instance are tracked here.
  ''' </summary>
  Public Class BirthAndDeathProviderSQL

#Region "Member Fields"
    ' =======================================
    ' Notes:
    ' Member field variables should be declared here in the form of:      
    ' Private _myField As String = ""

    Private _data As BirthAndDeathEntities
    Private _eventLogProvider As Object
#End Region

#Region "Properties"
    ' = ==================================
    ' Notes:
    ' Class Properites should be defined in this region.

    Private _maxReturns As Integer = 0
    Private ReadOnly Property MaxReturns() As Integer
        Get
            ' Zero means the option has not been read yet, so a stored value of 0 is queried again
            ' on every read.
            If _maxReturns = 0 Then
                Dim optionValue = _data.Options.Where(Function(o) o.OptionKey = "max_locate_docs").Select(Function(o) o.OptionValue).
                    FirstOrDefault()
                _maxReturns = If(optionValue Is Nothing, 5000, CInt(optionValue))
            End If
            Return _maxReturns
        End Get
    End Property


#End Region

#Region "Ctors"
    ' =======================================
    ' Notes:
    ' Class Constructors may be defined in this region.

    Public Sub New()
      _data = New BirthAndDeathEntities(DataManager.ConnectionString)
    End Sub

#End Region

#Region "CRUD Methods"
    ' =======================================
    ' Notes:
    ' All CRUD Methods should be defined in this region.


    Public Function GetBirthAndDeathRecord(ByVal birthAndDeathID As Integer) As Domain.BirthAndDeath
      ' Gives Nothing when no record has this id. A found record is marked Existing so callers
      ' treat it as already stored.
      Dim birthAndDeath = (From bd In _data.BirthAndDeaths Where bd.BirthDeathID = birthAndDeathID).FirstOrDefault()
      If birthAndDeath IsNot Nothing Then
        birthAndDeath.ObjectState = Enums.DomainObjectStates.Existing
      End If
      Return birthAndDeath
    End Function

    Public Function GetBirthAndDeathByDocument(ByVal documentID As Integer) As Domain.BirthAndDeath
      ' Matches through the linked Document's DocID. If several records share one document, the
      ' one returned is not defined by any ordering here.
      Dim birthAndDeath = (From bd In _data.BirthAndDeaths
                          Where bd.Document.DocID = documentID).FirstOrDefault()
      If birthAndDeath IsNot Nothing Then
        birthAndDeath.ObjectState = Enums.DomainObjectStates.Existing
      End If
      Return birthAndDeath
    End Function


    Public Function Add(ByRef birthDeathRecord As Domain.BirthAndDeath) As Boolean

      ' SaveChanges returns a count of the objects written, and the conversion to Boolean makes
      ' any nonzero count True. If saving throws, the state below is never set to Existing.
      _data.BirthAndDeaths.AddObject(birthDeathRecord)
      Dim retVal As Boolean = _data.SaveChanges()
      birthDeathRecord.ObjectState = Enums.DomainObjectStates.Existing
      Return retVal
    End Function

    ''' <summary>
    ''' The argument is not read. This saves every pending change in this context, so the record
    ''' must have come from this instance.
    ''' </summary>
    Public Function Update(ByRef birthDeathRecord As Domain.BirthAndDeath) As Boolean
      Return _data.SaveChanges()
    End Function

#End Region

#Region "Other Methods"
    ' =======================================
    ' Notes:
    ' Methods not considered to be CRUD methods should be defined in this region.

#End Region

  End Class


End Namespace
