''' <summary>
''' Event thrown by an entity to its form: TipoEvento holds one or more messages separated by
''' "|", each starting with a 10-character code (e.g. "CALCOLATOT").
''' </summary>
Public Class NTSEventArgs
  Inherits EventArgs

  Public TipoEvento As String = ""

  Public Sub New(ByVal strTipoEvento As String)
    TipoEvento = strTipoEvento
  End Sub
End Class
