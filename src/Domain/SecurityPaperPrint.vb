Namespace Domain
''' <summary>
''' One print on security paper, recorded by the number of the sheet.
''' </summary>
Public Class SecurityPaperPrint
  <Key()>
  Public Property SecurityPaperPrintID As Integer
  Public Property SecurityPaperNumber As String
End Class
End Namespace
