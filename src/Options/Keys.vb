Imports Ixrolia.BirthAndDeath.Constants

Namespace Options
''' <summary>
''' Option key names. Each value must match the stored key exactly, so renaming a value breaks the
''' lookup for any data already saved.
''' </summary>
Public Module Keys
  ''' <summary>
  ''' Unlike every other key here, this value is PascalCase, matches the property name exactly, and
  ''' has no "birthdeath_" prefix.
  ''' </summary>
  Public ReadOnly Property BirthDeathGridView As String
    Get
      Return "BirthDeathGridView"
    End Get
  End Property
  ''' <summary>
  ''' The instrument keys use the "birth_" and "death_" prefixes, not the "birthdeath_" prefix of
  ''' the department keys.
  ''' </summary>
  Public ReadOnly Property BirthInstrument() As String
    Get
      Return "birth_instrument"
    End Get
  End Property

  Public ReadOnly Property DeathInstrument() As String
    Get
      Return "death_instrument"
    End Get
  End Property
  Public ReadOnly Property BirthDepartment() As String
    Get
      Return "birthdeath_birthdepartment"
    End Get
  End Property
  Public ReadOnly Property DeathDepartment() As String
    Get
      Return "birthdeath_deathdepartment"
    End Get
  End Property

  ''' <summary>
  ''' The value drops "birth" from the property name ("lifetimecopies"), so search stored data by
  ''' the string, not the property name.
  ''' </summary>
  Public ReadOnly Property LifetimeBirthCopies() As String
    Get
      Return "birthdeath_lifetimecopies"
    End Get
  End Property
  Public ReadOnly Property NextBirthNumber() As String
    Get
      Return "birthdeath_nextbirthnumber"
    End Get
  End Property

  ''' <summary>
  ''' The value shortens the name to "lastinbatch".
  ''' </summary>
  Public ReadOnly Property LastInCurrentBatch() As String
    Get
      Return "birthdeath_lastinbatch"
    End Get
  End Property

  ''' <summary>
  ''' The value leaves out "paper" and "number" and adds an underscore before "format".
  ''' </summary>
  Public ReadOnly Property SecurityPaperNumberFormat() As String
    Get
      Return "birthdeath_security_format"
    End Get
  End Property

End Module
End Namespace
