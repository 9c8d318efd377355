' Hands out the data providers through read-only properties. Each provider is built on first
' access and then reused for the life of this Repository. The birth-and-death provider opens its
' entities context in its constructor, so every caller of BirthsAndDeaths on one Repository shares
' that context and its pending changes.
Imports Ixrolia.BirthAndDeath.Data.Providers
Imports Ixrolia.BirthAndDeath.Constants

Namespace Data
  Public Class Repository

#Region "Member Fields"
    Private _birthAndDeathProvider As Providers.SQL.BirthAndDeathProviderSQL
    Private _documentProvider As Providers.SQL.DocumentProviderSQL
    Private _optionProvider As OptionProvider
#End Region

#Region "Properties"
    Public ReadOnly Property BirthsAndDeaths() As Providers.SQL.BirthAndDeathProviderSQL
      Get
        If _birthAndDeathProvider Is Nothing Then
          _birthAndDeathProvider = New Providers.SQL.BirthAndDeathProviderSQL()
        End If
        Return _birthAndDeathProvider
      End Get
    End Property

    ''' <summary>
    ''' Returns the document provider, whatever the property name suggests.
    ''' </summary>
    Public ReadOnly Property Makes() As Providers.SQL.DocumentProviderSQL
      Get
        If _documentProvider Is Nothing Then
          _documentProvider = New Providers.SQL.DocumentProviderSQL()
        End If
        Return _documentProvider
      End Get
    End Property

    Public ReadOnly Property BodyTypes() As OptionProvider
      Get
        If _optionProvider Is Nothing Then
          _optionProvider = New OptionProvider()
        End If
        Return _optionProvider
      End Get
    End Property
#End Region

  End Class
End Namespace
