''' <summary>State of a screen: no document, new, open.</summary>
Public Enum EnumStato
  Vuoto = 0
  Nuovo = 1
  Visual = 2
End Enum
