''' <summary>
''' Parameters of the zooms (NTSZOOM): filters in, choice out.
''' </summary>
Public Class CLE__PATB
  Public bVisGriglia As Boolean
  Public bTipoProposto As Boolean
  Public bStanziamenti As Boolean
  Public strCodPdc As String = ""
  Public strTipo As String = ""
  Public strIntegr As String = ""
  ''' <summary>Text to search in the descriptions; for ZOOMABICAB the ABI code.</summary>
  Public strDescr As String = ""
  Public nEscomp As Integer
  Public lContoCF As Integer
  ''' <summary>Registration chosen in ZOOMPARTITARI.</summary>
  Public lNumreg As Integer
  Public strDatreg As String = ""
End Class
