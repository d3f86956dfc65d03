''' <summary>
''' Parameter block handed to the child programs (RunChild): the child reads and writes its fields.
''' </summary>
Public Class CLE__CLDP
  Public dPar1 As Decimal
  Public dPar2 As Decimal
  Public dPar3 As Decimal
  Public dPar4 As Decimal
  Public dPar5 As Decimal
  Public strPar1 As String = ""
  Public strPar2 As String = ""
  Public strPar3 As String = ""
  Public strPar4 As String = ""
  Public strPar5 As String = ""
  Public ctlPar1 As Object
  Public ctlPar2 As Object
  Public ctlPar3 As Object
  Public ctlPar4 As Object
  Public ctlPar5 As Object
  Public strOpen As String = ""
  Public strParam As String = ""
  Public Ditta As String = ""
End Class
