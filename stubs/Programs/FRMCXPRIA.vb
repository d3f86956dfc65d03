' Stand-ins for the suite's analytic allocation programs (FRMCXPRIA/BNCXPRIA and FRMCIGSPA/BNCIGSPA),
' which a company licensed for cost allocation reaches from the C.A. button: they show what they
' were handed (side, amounts, accounts, registration) in the CLE__CLDP.
Public Class FRMCXPRIA
  Inherits FRM__CHIL

  Public lbDati As New Label With {.Dock = DockStyle.Fill}

  Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
    oMenu = Menu
    oApp = oMenu.App
    DittaCorrente = Ditta
    Text = "Ripartizione analitica (" & Me.GetType.Name & ")"
    Size = New Size(420, 260)
    lbDati.Text = "Conto spese: " & Param.strPar1 & vbCrLf & "Conto: " & Param.strPar2 & vbCrLf & "Lato: " & Param.strPar3 & vbCrLf &
                  "Importo: " & Param.dPar2 & "  valuta: " & Param.dPar3 & vbCrLf & "Esercizio: " & Param.dPar1 & vbCrLf &
                  "Registrazione: " & NTSCStr(Param.ctlPar3) & " n. " & NTSCStr(Param.ctlPar4) & vbCrLf & "Istanze: " & Param.strOpen
    Controls.Add(lbDati)
    Return True
  End Function

End Class

Public Class FRMCIGSPA
  Inherits FRMCXPRIA
End Class
