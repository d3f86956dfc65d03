Partial Public Class CLECGDIST

  Public Function GenAbiBonifRiba(ByVal strOperat As String, ByVal strDatDist As String, ByVal strDataVal As String, ByRef strFile As String) As Boolean
    Return False
  End Function

  Public Function GenBonifEst(ByVal strOperat As String, ByVal strDatDist As String, ByVal strDataVal As String, ByRef strFile As String) As Boolean
    Return False
  End Function

  Public Function GenMav(ByVal strOperat As String, ByVal strDatDist As String, ByVal strDataVal As String, ByRef strFile As String) As Boolean
    Return False
  End Function

  Public Function GenRid(ByVal strOperat As String, ByVal strDatDist As String, ByRef strFile As String, ByVal bSepa As Boolean) As Boolean
    Return False
  End Function

End Class
