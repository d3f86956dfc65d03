Imports System.Xml.Linq

''' <summary>Bank files of a saved slip (CBI flows and SEPA messages), made with the screen's buttons.</summary>
Public Class FileBancaTest
  Inherits ProvaBase

  ''' <summary>
  ''' Computed once per test instance as ddMMyy, the six-digit date form the CBI records hold.
  ''' </summary>
  Private ReadOnly strOggi As String = Date.Today.ToString("ddMMyy")
  ''' <summary>ABI, CAB and account of bank 1 as the CBI records hold them.</summary>
  Private Const BANCA1 As String = "03069" & "01600" & "000000123456"

  ''' <summary>Sets an option (value -1) before the screen reads it in Load.</summary>
  Private Sub Opzione(ByVal strProg As String, ByVal strSect As String, ByVal strNome As String)
    ' The row must exist before Distinta starts the screen. Strings go in as parameters @p0 to
    ' @p2; the other columns are fixed at '.' and '-1'.
    oMenu.EseguiComando("INSERT INTO settings VALUES (@p0, @p1, '.', @p2, '-1')", strProg, strSect, strNome)
  End Sub

  ''' <summary>
  ''' Two collection items (type 3, due 15/01/2027) with IBAN and SEPA mandate: customer 1000 250.50
  ''' (BIC, first of the sequence), customer 1001 500.00 (no BIC, scheme and sequence not given).
  ''' </summary>
  Private Sub InserisciIncassi()
    ' One statement serves both items. @p2 fills both sc_numpar and sc_numdoc. Type 3 and side 'A'
    ' are fixed.
    Dim strSql As String = "INSERT INTO scaden (codditt, sc_datsca, sc_conto, sc_numpar, sc_importoda, sc_tippaga, sc_darave, sc_datdoc, " &
                           "sc_numdoc, sc_descr, sc_iban, sc_swift, sc_idmandrid, sc_dtmandrid, sc_tiporid, sc_tiposeqrid) " &
                           "VALUES ('DEMO', @p0, @p1, @p2, @p3, 3, 'A', @p4, @p2, @p5, @p6, @p7, @p8, @p9, @p10, @p11)"
    oMenu.EseguiComando(strSql, New Date(2027, 1, 15), 1000, 301, 250.5D, New Date(2026, 12, 1), "Rata 1", "IT60X0542811101000000123456",
                        "BPMOIT22", "MND-1000", New Date(2025, 3, 1), "CORE", "FRST")
    ' Customer 1001 gets empty BIC, scheme and sequence. RidSepa expects defaults for them: RCUR,
    ' CORE, NOTPROVIDED.
    oMenu.EseguiComando(strSql, New Date(2027, 1, 15), 1001, 302, 500D, New Date(2026, 12, 2), "Rata 2", "IT02A0301503200000003517230",
                        "", "MND-1001", New Date(2025, 4, 1), "", "")
  End Sub

  ''' <summary>Starts the screen and makes a new slip of the open items of that type and side, on the bank, balanced on account 5000.</summary>
  Private Function Distinta(ByVal nTipo As Integer, ByVal strLato As String, Optional ByVal nBanca As Integer = 1) As Object
    ' Each call opens a new screen, so a test can make two slips, as
    ' MavConDataValutaDiDistinteDiTipiDiversi does. Unlike CicloDistintaTest.Nuovo, edValuta is
    ' not set.
    Dim frm = Avvia("FRMCGDIST")
    Dialoghi.Quando(Of FRMCGSESC)(Sub(f)
                                    f.cbTipopag.SelectedIndex = nTipo - 1
                                    f.cbDarave.SelectedIndex = If(strLato = "A", 0, 1)
                                    f.cmdOk.PerformClick()
                                  End Sub)
    frm.tlbNuovo.PerformClick()
    frm.edBanca.NTSTextDB = nBanca.ToString
    frm.edConto.NTSTextDB = "5000"
    frm.tlbChiudiRegSaldo.PerformClick()
    Return frm
  End Function

  ''' <summary>Full name of the file in the output folder, after checking the last message names it.</summary>
  Private Function FileCreato(ByVal strNome As String) As String
    Dim strFile As String = IO.Path.Combine(strAscDir, strNome)
    ' The message must match exactly, with the full path between pipes, and must be the last one.
    Assert.Equal("Elaborazione completata. Creato il file |" & strFile & "|", oApp.Messaggi.Last)
    Return strFile
  End Function

  ''' <summary>The records of a CBI file, after checking each is 120 characters long and their types: header, per item, EF.</summary>
  Private Shared Function Records(ByVal strFile As String, ByVal strTesta As String, ByVal tipiRiga() As String, ByVal nRighe As Integer) As String()
    ' Every record must be 120 characters, and its type is read from positions 2-3. With 7 types
    ' per item and 2 items, a RIBA file has 1 + 14 + 1 = 16 records, and recs(15) is EF.
    Dim recs() As String = IO.File.ReadAllLines(strFile)
    Assert.All(recs, Sub(r) Assert.Equal(120, r.Length))
    Dim tipi As New List(Of String) From {strTesta}
    For i As Integer = 1 To nRighe
      tipi.AddRange(tipiRiga)
    Next
    tipi.Add("EF")
    Assert.Equal(tipi, recs.Select(Function(r) r.Substring(1, 2)))
    Return recs
  End Function

  ''' <summary>Positions nDa to nA (from 1, as the CBI standard counts them) of a record.</summary>
  Private Shared Function Campo(ByVal strRec As String, ByVal nDa As Integer, ByVal nA As Integer) As String
    ' 1-based and inclusive: Campo(r, 4, 32) is Substring(3, 29).
    Return strRec.Substring(nDa - 1, nA - nDa + 1)
  End Function

  ''' <summary>Text of the element at the path (names separated by /) under el, in el's namespace.</summary>
  Private Shared Function Xml(ByVal el As XElement, ByVal strPath As String) As String
    Dim x As XElement = el
    For Each strNome As String In strPath.Split("/"c)
      ' Each step looks up a child by local name in el's namespace. If a step is missing, x
      ' becomes Nothing and the next step fails with an exception.
      x = x.Element(el.Name.Namespace + strNome)
    Next
    Return x.Value
  End Function

  <Fact>
  Public Sub RibaConRiferimentiFatture()
    Opzione("OPZIONI", ".", "RiferimFattureInCG")
    Dim frm = Distinta(2, "A")
    frm.cmdGenAbi.PerformClick()
    Dim recs() As String = Records(FileCreato("RIBA_2_2026_000001.txt"), "IB", {"14", "20", "30", "40", "50", "51", "70"}, 2)
    ' The header tail holds the same type, year and number digits as the file name, here "IB" then
    ' 2, 2026, 000001.
    Assert.Equal("A1B2C" & "03069" & strOggi & "IB22026000001", Campo(recs(0), 4, 32))
    Assert.Equal("E", Campo(recs(0), 114, 114))
    ' Customer 1000: 1000.00 due 31/12/2026, at ABI 3069 CAB 1601; then customer 1001, 500.00 at 1030/1000.
    Assert.Equal("0000001", Campo(recs(1), 4, 10))
    ' Amounts are cents, zero-padded to 13 digits: 1000.00 becomes "0000000100000".
    Assert.Equal("311226" & "30000" & "0000000100000" & "-" & BANCA1 & "03069" & "01601", Campo(recs(1), 23, 79))
    Assert.Equal("A1B2C" & "4" & "1000".PadRight(16), Campo(recs(1), 92, 113))
    Assert.Equal("E", Campo(recs(1), 120, 120))
    Assert.Equal("DEMO S.R.L.", Campo(recs(2), 11, 34).Trim)
    Assert.Equal("ROSSI MARIO S.P.A.", Campo(recs(3), 11, 40).Trim)
    Assert.Equal("11111111111", Campo(recs(3), 71, 86).Trim)
    Assert.Equal("VIA VERDI 2" & Space(19) & "10100" & "TORINO TO", Campo(recs(4), 11, 54))
    Assert.Equal("FATT. N. 101 DEL 01/10/2026 FATT. 101", Campo(recs(5), 11, 50).Trim)
    Assert.Equal("0000000001" & "DEMO S.R.L.", Campo(recs(6), 11, 31))
    ' Item 2 starts at recs(8), which is 1 + 7 records of item 1.
    Assert.Equal("0000002" & "311226" & "30000" & "0000000050000" & "-", Campo(recs(8), 4, 10) & Campo(recs(8), 23, 47))
    Assert.Equal("01030" & "01000", Campo(recs(8), 70, 79))
    ' The EF record repeats header positions 4-45. It then carries the item count, the 1500.00
    ' total in 15 digits, an all-zero other side and the record count 16.
    Assert.Equal(Campo(recs(0), 4, 45), Campo(recs(15), 4, 45))
    Assert.Equal("0000002" & "000000000150000" & "000000000000000" & "0000016", Campo(recs(15), 46, 89))
  End Sub

  <Fact>
  Public Sub BonificiCbiConDataValutaChiestaEScadenzaPerIlBeneficiario()
    ' Both options are read in Load, so they are inserted before Distinta.
    Opzione("BSCGDIST", "OPZIONI", "UsaDataValBon")
    Opzione("BSCGDIST", "OPZIONI", "DataScadInDataValBenef")
    Dim frm = Distinta(5, "D")
    ' The answer is queued before the click so the value-date prompt gets it.
    oApp.Risposte.Enqueue("18/12/2026")
    frm.cmdGenAbi.PerformClick()
    ' Eight types per item give 1 + 16 + 1 = 18 records. Item 2 starts at recs(9) and EF is
    ' recs(17) with count "0000018".
    Dim recs() As String = Records(FileCreato("BONIF_5_2026_000001.txt"), "PC", {"10", "16", "17", "20", "30", "40", "50", "70"}, 2)
    Assert.Equal("A1B2C" & "03069" & strOggi, Campo(recs(0), 4, 19))
    ' Supplier 2000: 300.00 due 30/11/2026 to IBAN IT02A0301503200000003517230; executed on the date asked.
    Assert.Equal("181226" & "301126" & "48000" & "0000000030000" & "+" & BANCA1 & "03015" & "03200" & "000003517230",
                 Campo(recs(1), 17, 91))
    Assert.Equal("A1B2C" & "5" & "2000".PadRight(16), Campo(recs(1), 92, 113))
    Assert.Equal("IT60X0306901600000000123456", Campo(recs(2), 11, 44).Trim)
    Assert.Equal("IT02A0301503200000003517230", Campo(recs(3), 11, 44).Trim)
    Assert.Equal("VERDI FORNITURE S.R.L.", Campo(recs(5), 11, 40).Trim)
    Assert.Equal("FATT. FORNITORE 201", Campo(recs(7), 11, 50).Trim)
    Assert.Equal("0000000020000" & "+" & BANCA1 & "05428" & "11101" & "000000123456", Campo(recs(9), 34, 91))
    ' The 500.00 total sits in the second amount column, after 300.00 and 200.00 for the two
    ' suppliers.
    Assert.Equal("0000002" & "000000000000000" & "000000000050000" & "0000018", Campo(recs(17), 46, 89))
  End Sub

  <Fact>
  Public Sub BonificiSepaECbiRaggruppatiPerFornitore()
    ' A third item for supplier 2000 (50.25, same IBAN and BIC) lets grouping add up 300.00 +
    ' 50.25 = 350.25. CtrlSum is 350.25 + 200.00 = 550.25.
    Opzione("BSCGDIST", "OPZIONI", "RaggruppaBonificiForn")
    oMenu.EseguiComando("INSERT INTO scaden (codditt, sc_datsca, sc_conto, sc_numpar, sc_importoda, sc_tippaga, sc_darave, sc_descr, " &
                        "sc_iban, sc_swift) VALUES ('DEMO', @p0, 2000, 203, 50.25, 5, 'D', 'Fatt. fornitore 203', @p1, 'BCITITMM')",
                        New Date(2026, 11, 30), "IT02A0301503200000003517230")
    Dim frm = Distinta(5, "D")
    frm.tlbGenBonif.PerformClick()
    Dim doc As XElement = XDocument.Load(FileCreato("SCT_5_2026_000001.xml")).Root
    Assert.Equal("urn:iso:std:iso:20022:tech:xsd:pain.001.001.03", doc.Name.NamespaceName)
    Dim ini As XElement = doc.Elements.Single
    Assert.Equal("2", Xml(ini, "GrpHdr/NbOfTxs"))
    Assert.Equal("550.25", Xml(ini, "GrpHdr/CtrlSum"))
    Assert.Equal("12345678", Xml(ini, "GrpHdr/InitgPty/Id/OrgId/Othr/Id"))
    Assert.Equal("TRF", Xml(ini, "PmtInf/PmtMtd"))
    Assert.Equal(Date.Today.ToString("yyyy-MM-dd"), Xml(ini, "PmtInf/ReqdExctnDt"))
    Assert.Equal("IT60X0306901600000000123456", Xml(ini, "PmtInf/DbtrAcct/Id/IBAN"))
    Assert.Equal("BCITITMM", Xml(ini, "PmtInf/DbtrAgt/FinInstnId/BIC"))
    Dim txs As List(Of XElement) = ini.Element(doc.Name.Namespace + "PmtInf").Elements(doc.Name.Namespace + "CdtTrfTxInf").ToList
    Assert.Equal(2, txs.Count)
    ' The two items of supplier 2000 in one transfer, then supplier 2001.
    Assert.Equal("350.25", Xml(txs(0), "Amt/InstdAmt"))
    ' The currency is the Ccy attribute on the single amount element.
    Assert.Equal("EUR", txs(0).Element(doc.Name.Namespace + "Amt").Elements.Single.Attribute("Ccy").Value)
    Assert.Equal("Verdi Forniture S.r.l.", Xml(txs(0), "Cdtr/Nm"))
    Assert.Equal("IT02A0301503200000003517230", Xml(txs(0), "CdtrAcct/Id/IBAN"))
    Assert.Equal("BCITITMM", Xml(txs(0), "CdtrAgt/FinInstnId/BIC"))
    Assert.Contains("Fatt. fornitore 201", Xml(txs(0), "RmtInf/Ustrd"))
    Assert.Contains("Fatt. fornitore 203", Xml(txs(0), "RmtInf/Ustrd"))
    Assert.Equal("200.00", Xml(txs(1), "Amt/InstdAmt"))
    Assert.Equal("Neri Trasporti S.n.c.", Xml(txs(1), "Cdtr/Nm"))
    Assert.Equal("IT40S0542811101000000123456", Xml(txs(1), "CdtrAcct/Id/IBAN"))
    Assert.Equal("BPMOIT22", Xml(txs(1), "CdtrAgt/FinInstnId/BIC"))
    ' The CBI flow groups them too and, with no date asked, is executed on the slip's date (today).
    frm.cmdGenAbi.PerformClick()
    Dim recs() As String = Records(FileCreato("BONIF_5_2026_000001.txt"), "PC", {"10", "16", "17", "20", "30", "40", "50", "70"}, 2)
    ' The grouped CBI record carries 350.25 as "0000000035025" and leaves the six positions after
    ' today's date blank.
    Assert.Equal(strOggi & Space(6) & "48000" & "0000000035025", Campo(recs(1), 17, 46))
    Assert.Equal("0000000020000", Campo(recs(9), 34, 46))
  End Sub

  <Fact>
  Public Sub MavConDataValutaDiDistinteDiTipiDiversi()
    Opzione("OPZIONI", ".", "GestMAV")
    Opzione("BSCGDIST", "OPZIONI", "UsaDataValBon")
    InserisciIncassi()
    ' Type 3 picks the two items from InserisciIncassi.
    Dim frm = Distinta(3, "A")
    oApp.Risposte.Enqueue("20/01/2027")
    frm.tlbGenMav.PerformClick()
    Dim recs() As String = Records(FileCreato("MAV_3_2026_000001.txt"), "IM", {"14", "20", "30", "40", "50", "51", "70"}, 2)
    Assert.Equal("A1B2C" & "03069" & strOggi, Campo(recs(0), 4, 19))
    ' Positions 11-16 stay blank and 17-22 hold the asked value date.
    Assert.Equal(Space(6) & "200127", Campo(recs(1), 11, 22))
    Assert.Equal("150127" & "07000" & "0000000025050" & "-" & BANCA1 & "0000000000" & Space(12) & "A1B2C" & "4" & "1000".PadRight(16),
                 Campo(recs(1), 23, 113))
    Assert.Equal("RATA 1", Campo(recs(5), 11, 50).Trim)
    Assert.Equal("0000000050000", Campo(recs(8), 34, 46))
    ' The total is 250.50 + 500.00 = 750.50, in 15-digit cents "000000000075050".
    Assert.Equal("0000002" & "000000000075050" & "000000000000000" & "0000016", Campo(recs(15), 46, 89))
    ' The RIBA slip 2026/1 has its own file; the one above stays.
    Distinta(2, "A").tlbGenMav.PerformClick()
    Assert.Equal("IM22026000001", Campo(Records(FileCreato("MAV_2_2026_000001.txt"), "IM", {"14", "20", "30", "40", "50", "51", "70"}, 2)(0), 20, 32))
    Assert.Equal(recs, IO.File.ReadAllLines(IO.Path.Combine(strAscDir, "MAV_3_2026_000001.txt")))
  End Sub

  <Fact>
  Public Sub RidCbi()
    Opzione("OPZIONI", ".", "GestRID")
    InserisciIncassi()
    Dim frm = Distinta(3, "A")
    ' No chooses the CBI flow; RidSepa answers Yes and gets the SEPA XML.
    oApp.Risposte.Enqueue(DialogResult.No)
    frm.tlbGenRid.PerformClick()
    ' Six types per item give 14 records. Item 2 starts at recs(7) and EF is recs(13).
    Dim recs() As String = Records(FileCreato("RID_3_2026_000001.txt"), "IR", {"14", "20", "30", "40", "50", "70"}, 2)
    Assert.Equal("A1B2C" & "03069" & strOggi, Campo(recs(0), 4, 19))
    ' The debtor's bank and account come from its IBAN.
    Assert.Equal("150127" & "50000" & "0000000025050" & "-" & BANCA1 & "05428" & "11101" & "000000123456", Campo(recs(1), 23, 91))
    Assert.Equal("0000000050000" & "-" & BANCA1 & "03015" & "03200" & "000003517230", Campo(recs(7), 34, 91))
    Assert.Equal("0000002" & "000000000075050" & "000000000000000" & "0000014", Campo(recs(13), 46, 89))
  End Sub

  <Fact>
  Public Sub RidSepa()
    Opzione("OPZIONI", ".", "GestRID")
    InserisciIncassi()
    Dim frm = Distinta(3, "A")
    oApp.Risposte.Enqueue(DialogResult.Yes)
    frm.tlbGenRid.PerformClick()
    Dim doc As XElement = XDocument.Load(FileCreato("SDD_3_2026_000001.xml")).Root
    Assert.Equal("urn:iso:std:iso:20022:tech:xsd:pain.008.001.02", doc.Name.NamespaceName)
    Dim ini As XElement = doc.Elements.Single
    Assert.Equal("2", Xml(ini, "GrpHdr/NbOfTxs"))
    Assert.Equal("750.50", Xml(ini, "GrpHdr/CtrlSum"))
    ' A payment block per sequence: FRST for customer 1000, RCUR (the default) for customer 1001.
    Dim blocchi As List(Of XElement) = ini.Elements(doc.Name.Namespace + "PmtInf").ToList
    ' Blocks come in FRST then RCUR order, and each holds the single item of its sequence.
    Assert.Equal({"FRST", "RCUR"}, blocchi.Select(Function(b) Xml(b, "PmtTpInf/SeqTp")))
    For Each b As XElement In blocchi
      Assert.Equal("DD", Xml(b, "PmtMtd"))
      Assert.Equal("CORE", Xml(b, "PmtTpInf/LclInstrm/Cd"))
      Assert.Equal("2027-01-15", Xml(b, "ReqdColltnDt"))
      Assert.Equal("IT60X0306901600000000123456", Xml(b, "CdtrAcct/Id/IBAN"))
      Assert.Equal("IT66ZZZ0000001234567890", Xml(b, "CdtrSchmeId/Id/PrvtId/Othr/Id"))
    Next
    Dim tx1 As XElement = blocchi(0).Element(doc.Name.Namespace + "DrctDbtTxInf")
    Assert.Equal("250.50", Xml(tx1, "InstdAmt"))
    Assert.Equal("MND-1000", Xml(tx1, "DrctDbtTx/MndtRltdInf/MndtId"))
    Assert.Equal("2025-03-01", Xml(tx1, "DrctDbtTx/MndtRltdInf/DtOfSgntr"))
    Assert.Equal("BPMOIT22", Xml(tx1, "DbtrAgt/FinInstnId/BIC"))
    Assert.Equal("Rossi Mario S.p.A.", Xml(tx1, "Dbtr/Nm"))
    Assert.Equal("IT60X0542811101000000123456", Xml(tx1, "DbtrAcct/Id/IBAN"))
    Assert.Equal("Rata 1", Xml(tx1, "RmtInf/Ustrd"))
    Dim tx2 As XElement = blocchi(1).Element(doc.Name.Namespace + "DrctDbtTxInf")
    Assert.Equal("500.00", Xml(tx2, "InstdAmt"))
    Assert.Equal("MND-1001", Xml(tx2, "DrctDbtTx/MndtRltdInf/MndtId"))
    ' With no BIC, the debtor agent is written as Othr/Id "NOTPROVIDED".
    Assert.Equal("NOTPROVIDED", Xml(tx2, "DbtrAgt/FinInstnId/Othr/Id"))
  End Sub

  <Theory>
  <InlineData("SenzaIban", "Scadenza del 30/11/2026 del conto 2001 Neri Trasporti S.n.c.: manca l'IBAN del beneficiario")>
  <InlineData("SenzaSia", "Codice SIA della ditta mancante: indicarlo nei dati ditta")>
  <InlineData("BancaSenzaCoordinate", "La banca 2 non ha ABI, CAB e numero di conto")>
  <InlineData("SenzaCreditorId", "Codice identificativo del creditore SEPA della ditta mancante: indicarlo nei dati ditta")>
  <InlineData("SenzaMandato", "Scadenza del 15/01/2027 del conto 1001 Bianchi Luigi S.r.l.: mancano codice e data del mandato SEPA")>
  <InlineData("RidSenzaConto", "Scadenza del 15/01/2027 del conto 1001 Bianchi Luigi S.r.l.: mancano ABI, CAB e numero di conto del debitore")>
  <InlineData("AltroTipo", "I bonifici si generano solo per le distinte di pagamento")>
  Public Sub FileRifiutato(ByVal strCaso As String, ByVal strMsg As String)
    Select Case strCaso
      Case "SenzaIban"
        ' Each case removes one piece of data the file needs, then presses the button for that
        ' file.
        oMenu.EseguiComando("UPDATE scaden SET sc_iban = '' WHERE codditt = @p0 AND sc_conto = @p1", "DEMO", 2001)
        Distinta(5, "D").tlbGenBonif.PerformClick()
      Case "SenzaSia"
        oMenu.EseguiComando("UPDATE tabanaz SET tb_azsia = '' WHERE codditt = @p0", "DEMO")
        Distinta(2, "A").cmdGenAbi.PerformClick()
      Case "BancaSenzaCoordinate"
        Distinta(2, "A", 2).cmdGenAbi.PerformClick()
      Case "SenzaCreditorId", "SenzaMandato", "RidSenzaConto"
        Opzione("OPZIONI", ".", "GestRID")
        InserisciIncassi()
        If strCaso = "SenzaCreditorId" Then
          oMenu.EseguiComando("UPDATE tabanaz SET tb_azcredid = '' WHERE codditt = @p0", "DEMO")
        ElseIf strCaso = "SenzaMandato" Then
          oMenu.EseguiComando("UPDATE scaden SET sc_idmandrid = '' WHERE codditt = @p0 AND sc_conto = @p1 AND sc_tippaga = 3", "DEMO", 1001)
        Else
          ' The old flow: ABI and CAB but no IBAN nor account.
          oMenu.EseguiComando("UPDATE scaden SET sc_iban = '', sc_abi = 3069, sc_cab = 1601 WHERE codditt = @p0 AND sc_conto = @p1 AND sc_tippaga = 3",
                              "DEMO", 1001)
        End If
        Dim frm = Distinta(3, "A")
        ' RidSenzaConto answers No, the CBI flow that needs ABI, CAB and account. The other cases
        ' answer Yes, the SEPA flow that checks mandate and creditor id.
        oApp.Risposte.Enqueue(If(strCaso = "RidSenzaConto", DialogResult.No, DialogResult.Yes))
        frm.tlbGenRid.PerformClick()
      Case "AltroTipo"
        ' A RIBA slip with the transfer button must be refused.
        Distinta(2, "A").tlbGenBonif.PerformClick()
    End Select
    Assert.Equal(strMsg, oApp.Messaggi.Last)
    Assert.DoesNotContain(oApp.Messaggi, Function(m) m.StartsWith("Elaborazione completata"))
    ' No file with the year 2026 in its name may appear in the output folder.
    Assert.Empty(IO.Directory.GetFiles(strAscDir, "*_2026_*"))
  End Sub
End Class
