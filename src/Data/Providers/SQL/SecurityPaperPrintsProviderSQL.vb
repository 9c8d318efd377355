Imports Ixrolia.BirthAndDeath.Domain
Imports Ixrolia.BirthAndDeath.Data
Imports System.Data.Objects.SqlClient

Namespace Data.Providers.SQL
  ''' <summary>
  ''' Data access for security-paper print entries, with its own entity context per instance.
  ''' </summary>
  Public Class SecurityPaperPrintsProviderSQL

#Region "Member Fields"
    ' =======================================
    ' Notes:
    ' Member field variables should be declared here in the form of:      
    ' Private _myField As String = ""

    Private _data As BirthAndDeathEntities
#End Region

#Region "Properties"
    ' = ==================================
    ' Notes:
    ' Class Properites should be defined in this region.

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


    Public Function Add(ByRef securityPaperPrintRecord As Domain.SecurityPaperPrint) As Boolean

      ' Unlike the birth and death Add, this does not set any ObjectState. The result is True when
      ' SaveChanges wrote at least one object.
      _data.SecurityPaperPrints.AddObject(securityPaperPrintRecord)
      Return _data.SaveChanges()
    End Function

    ''' <summary>
    ''' The argument is not read. This saves all pending changes tracked by this instance, so the
    ''' entry must have been loaded or added here.
    ''' </summary>
    Public Function Update(ByRef securityPaperPrintRecord As Domain.SecurityPaperPrint) As Boolean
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
