Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

''' <summary>
''' Bank files of the slip, written into strPathFileAbi: the CBI fixed-width flows of 120-character
''' records (RIBA, transfers, MAV, RID: a header, the records of each order, the trailer EF) and the
''' SEPA ISO 20022 messages (credit transfer pain.001, direct debit pain.008). A generator that
''' finds the slip, the company, the bank or an item without what its flow needs tells the user
''' and returns False, writing nothing. Amounts are the items' euro amounts (sc_importoda).
''' </summary>
Partial Public Class CLECGDIST

  ''' <summary>One order of a flow: an item, or the items of a supplier grouped (bRaggruppaBonificiForn).</summary>
  Private Class Disposizione
    ''' <summary>The (first) item and its account (anagra; Nothing when missing).</summary>
    Public Riga As DataRow
    Public Conto As DataRow
    Public Importo As Decimal
    Public Descr As String = ""
    Public Iban As String = ""
    ''' <summary>Bank coordinates of the debtor/beneficiary (see Coordinate).</summary>
    Public Abi As Integer
    Public Cab As Integer
    Public NumCc As String = ""
  End Class

#Region " Generators "

  ''' <summary>
  ''' CBI flow of the slip. A RIBA collection slip gives the RIBA flow (header IB; per item records
  ''' 14, 20, 30, 40, 50, 51, 70); a payment slip the transfer flow (header PC; per item records 10,
  ''' 16, 17, 20, 30, 40, 50, 70), executed on strDataVal, else on the slip's date.
  ''' </summary>
  Public Function GenAbiBonifRiba(ByVal strOperat As String, ByVal strDatDist As String, ByVal strDataVal As String, ByRef strFile As String) As Boolean
    Dim bRiba As Boolean = strDistTipo = "2" AndAlso strTipoScadenze = "A"
    If Not bRiba AndAlso strTipoScadenze <> "D" Then
      Return Rifiuta("Il file ABI si genera solo per le distinte RIBA di incasso e per le distinte di pagamento")
    End If
    Dim rowBanca As DataRow = Nothing
    Dim righe() As DataRow = Nothing
    If Not Prepara(True, rowBanca, righe) Then Return False
    ' bRaggruppaBonificiForn: one transfer per supplier (and IBAN) for all its items, as in GenBonifEst.
    Dim disp As List(Of Disposizione) = Disposizioni(righe, Not bRiba AndAlso bRaggruppaBonificiForn)
    For Each d As Disposizione In disp
      If bRiba AndAlso (d.Abi = 0 OrElse d.Cab = 0) Then Return Rifiuta(Riferimento(d) & ": mancano ABI e CAB della banca d'appoggio")
      If Not bRiba AndAlso d.Iban = "" Then Return Rifiuta(Riferimento(d) & ": manca l'IBAN del beneficiario")
    Next
    If Not ImportiPositivi(disp) Then Return False

    Dim recs As New List(Of String)
    Dim n As Integer = 0
    For Each d As Disposizione In disp
      n += 1
      If bRiba Then
        recs.Add(Record14(n, d, "30000", rowBanca, True, False, ""))
        recs.AddRange(RecordDescrittivi(n, d))
        recs.Add(Record51(n))
      Else
        ' bDataScadInDataValBenef: the item's due date is the beneficiary's value date (else the date asked, if any).
        Dim oDataValBenef As Object = If(bDataScadInDataValBenef, d.Riga("sc_datsca"), strDataVal)
        ' Record 10 (transfer): 17-22 execution date, 23-28 beneficiary's value date, 29-33 reason
        ' 48000, 34-46 amount in cents, 47 sign, 48-69 ordering bank and account, 70-91 beneficiary's
        ' bank and account, 92-96 SIA, 97 code type (5 supplier), 98-113 beneficiary's code, 120 currency.
        recs.Add(Record("10", Num(n, 7), Space(6), DataCbi(If(IsDate(strDataVal), strDataVal, strDatDist)), DataCbi(oDataValBenef), "48000",
                        Num(Centesimi(d.Importo), 13), "+",
                        BancaCbi(rowBanca), Num(d.Abi, 5), Num(d.Cab, 5), ContoCbi(d.NumCc), Alfa(Azienda("tb_azsia"), 5), "5",
                        Alfa(d.Riga("sc_conto"), 16), Space(6), "E"))
        ' Records 16 and 17: IBAN of the ordering party and of the beneficiary (11-44).
        recs.Add(Record("16", Num(n, 7), Alfa(IbanBanca(rowBanca), 34), Space(76)))
        recs.Add(Record("17", Num(n, 7), Alfa(d.Iban, 34), Space(76)))
        recs.AddRange(RecordDescrittivi(n, d))
      End If
      recs.Add(Record("70", Num(n, 7), Space(110)))
    Next
    strFile = NomeFile(If(bRiba, "RIBA", "BONIF"), ".txt")
    ScriviCbi(strFile, If(bRiba, "IB", "PC"), Not bRiba, rowBanca, disp, recs)
    Return True
  End Function

  ''' <summary>
  ''' Transfers of a payment slip to each beneficiary's IBAN and BIC: one per item, or one per
  ''' supplier and IBAN with bRaggruppaBonificiForn. Executed on strDataVal, else on the slip's date
  ''' (not before today).
  ''' </summary>
  Public Function GenBonifEst(ByVal strOperat As String, ByVal strDatDist As String, ByVal strDataVal As String, ByRef strFile As String) As Boolean
    ' Format: SEPA Credit Transfer, ISO 20022 pain.001.001.03 of the EPC rulebook. It carries the
    ' IBAN and BIC of any beneficiary of the SEPA area (a CBI fixed-width flow only holds Italian
    ' ABI/CAB coordinates) and is the message banks take for euro transfers.
    If strTipoScadenze <> "D" Then Return Rifiuta("I bonifici si generano solo per le distinte di pagamento")
    Dim rowBanca As DataRow = Nothing
    Dim righe() As DataRow = Nothing
    If Not Prepara(False, rowBanca, righe) Then Return False
    For Each row As DataRow In righe
      If Iban(row) = "" Then Return Rifiuta(Riferimento(row) & ": manca l'IBAN del beneficiario")
    Next
    ' bRaggruppaBonificiForn: one transfer per supplier (and IBAN) for all its items.
    Dim disp As List(Of Disposizione) = Disposizioni(righe, bRaggruppaBonificiForn)
    If Not ImportiPositivi(disp) Then Return False
    Dim dtEsec As Date = If(IsDate(strDataVal), CDate(strDataVal), If(IsDate(strDatDist), CDate(strDatDist), Date.Today))
    If dtEsec < Date.Today Then dtEsec = Date.Today

    strFile = NomeFile("SCT", ".xml")
    Dim strMsgId As String = MsgId("SCT")
    Using w As XmlWriter = ApriXml(strFile, "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03", "CstmrCdtTrfInitn")
      GrpHdr(w, strMsgId, disp)
      w.WriteStartElement("PmtInf")
      El(w, "PmtInfId", strMsgId & "-1")
      El(w, "PmtMtd", "TRF")
      El(w, "NbOfTxs", disp.Count.ToString)
      El(w, "CtrlSum", ImportoXml(disp.Sum(Function(d) d.Importo)))
      w.WriteStartElement("PmtTpInf")
      w.WriteStartElement("SvcLvl")
      El(w, "Cd", "SEPA")
      w.WriteEndElement()
      w.WriteEndElement()
      El(w, "ReqdExctnDt", dtEsec.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
      w.WriteStartElement("Dbtr")
      El(w, "Nm", Sepa(Azienda("tb_azrags"), 70))
      w.WriteEndElement()
      ContoXml(w, "DbtrAcct", IbanBanca(rowBanca))
      AgenteXml(w, "DbtrAgt", NTSCStr(rowBanca("tb_bic")))
      El(w, "ChrgBr", "SLEV")
      Dim n As Integer = 0
      For Each d As Disposizione In disp
        n += 1
        w.WriteStartElement("CdtTrfTxInf")
        w.WriteStartElement("PmtId")
        El(w, "EndToEndId", EndToEndId(n))
        w.WriteEndElement()
        w.WriteStartElement("Amt")
        w.WriteStartElement("InstdAmt")
        w.WriteAttributeString("Ccy", "EUR")
        w.WriteString(ImportoXml(d.Importo))
        w.WriteEndElement()
        w.WriteEndElement()
        If NTSCStr(d.Riga("sc_swift")).Trim <> "" Then AgenteXml(w, "CdtrAgt", NTSCStr(d.Riga("sc_swift")))
        ControparteXml(w, "Cdtr", d)
        ContoXml(w, "CdtrAcct", d.Iban)
        RemittanceXml(w, d)
        w.WriteEndElement()
      Next
      w.WriteEndElement()
    End Using
    Return True
  End Function

  ''' <summary>
  ''' CBI MAV flow of a collection slip (header IM; per item records 14, 20, 30, 40, 50, 51, 70): the
  ''' debtor pays at any bank, so the items need no bank coordinates. strDataVal (a date or "") is the value date.
  ''' </summary>
  Public Function GenMav(ByVal strOperat As String, ByVal strDatDist As String, ByVal strDataVal As String, ByRef strFile As String) As Boolean
    ' bGestMav: the MAV flow is handled; without it no MAV file is made.
    If Not bGestMav Then Return Rifiuta("Gestione MAV non attiva nelle opzioni")
    If strTipoScadenze <> "A" Then Return Rifiuta("Il file MAV si genera solo per le distinte di incasso")
    Dim rowBanca As DataRow = Nothing
    Dim righe() As DataRow = Nothing
    If Not Prepara(True, rowBanca, righe) Then Return False
    Dim disp As List(Of Disposizione) = Disposizioni(righe, False)
    If Not ImportiPositivi(disp) Then Return False
    Dim recs As New List(Of String)
    Dim n As Integer = 0
    For Each d As Disposizione In disp
      n += 1
      recs.Add(Record14(n, d, "07000", rowBanca, False, False, strDataVal))
      recs.AddRange(RecordDescrittivi(n, d))
      recs.Add(Record51(n))
      recs.Add(Record("70", Num(n, 7), Space(110)))
    Next
    strFile = NomeFile("MAV", ".txt")
    ScriviCbi(strFile, "IM", False, rowBanca, disp, recs)
    Return True
  End Function

  ''' <summary>
  ''' Direct debits of a collection slip. bSepa: the SEPA request pain.008.001.02, with each item's
  ''' IBAN and mandate (id, date of signature, scheme CORE/B2B, sequence FRST/RCUR/OOFF/FNAL), a
  ''' payment block per scheme, sequence and due date. Else the old CBI RID flow (header IR; per
  ''' item records 14, 20, 30, 40, 50, 70) on the debtor's ABI, CAB and account.
  ''' </summary>
  Public Function GenRid(ByVal strOperat As String, ByVal strDatDist As String, ByRef strFile As String, ByVal bSepa As Boolean) As Boolean
    ' bGestRid: the RID (direct debit) flows are handled; without it no RID file is made.
    If Not bGestRid Then Return Rifiuta("Gestione RID non attiva nelle opzioni")
    If strTipoScadenze <> "A" Then Return Rifiuta("Il file RID si genera solo per le distinte di incasso")
    Dim rowBanca As DataRow = Nothing
    Dim righe() As DataRow = Nothing
    If Not Prepara(Not bSepa, rowBanca, righe) Then Return False
    If bSepa AndAlso Azienda("tb_azcredid") = "" Then
      Return Rifiuta("Codice identificativo del creditore SEPA della ditta mancante: indicarlo nei dati ditta")
    End If
    Dim disp As List(Of Disposizione) = Disposizioni(righe, False)
    For Each d As Disposizione In disp
      If bSepa AndAlso d.Iban = "" Then Return Rifiuta(Riferimento(d) & ": manca l'IBAN del debitore")
      If bSepa AndAlso (NTSCStr(d.Riga("sc_idmandrid")).Trim = "" OrElse Not IsDate(d.Riga("sc_dtmandrid"))) Then
        Return Rifiuta(Riferimento(d) & ": mancano codice e data del mandato SEPA")
      End If
      If Not bSepa AndAlso (d.Abi = 0 OrElse d.Cab = 0 OrElse d.NumCc = "") Then
        Return Rifiuta(Riferimento(d) & ": mancano ABI, CAB e numero di conto del debitore")
      End If
    Next
    If Not ImportiPositivi(disp) Then Return False

    If Not bSepa Then
      Dim recs As New List(Of String)
      Dim n As Integer = 0
      For Each d As Disposizione In disp
        n += 1
        recs.Add(Record14(n, d, "50000", rowBanca, True, True, ""))
        recs.AddRange(RecordDescrittivi(n, d))
        recs.Add(Record("70", Num(n, 7), Space(110)))
      Next
      strFile = NomeFile("RID", ".txt")
      ScriviCbi(strFile, "IR", False, rowBanca, disp, recs)
      Return True
    End If

    strFile = NomeFile("SDD", ".xml")
    Dim strMsgId As String = MsgId("SDD")
    Dim gruppi = disp.GroupBy(Function(d) New With {Key .Schema = SchemaSdd(d), Key .Seq = SequenzaSdd(d),
                                                     Key .Data = NTSCDate(d.Riga("sc_datsca"))}).ToList
    Using w As XmlWriter = ApriXml(strFile, "urn:iso:std:iso:20022:tech:xsd:pain.008.001.02", "CstmrDrctDbtInitn")
      GrpHdr(w, strMsgId, disp)
      Dim nGruppo As Integer = 0
      Dim n As Integer = 0
      For Each g In gruppi
        nGruppo += 1
        w.WriteStartElement("PmtInf")
        El(w, "PmtInfId", strMsgId & "-" & nGruppo)
        El(w, "PmtMtd", "DD")
        El(w, "NbOfTxs", g.Count.ToString)
        El(w, "CtrlSum", ImportoXml(g.Sum(Function(d) d.Importo)))
        w.WriteStartElement("PmtTpInf")
        w.WriteStartElement("SvcLvl")
        El(w, "Cd", "SEPA")
        w.WriteEndElement()
        w.WriteStartElement("LclInstrm")
        El(w, "Cd", g.Key.Schema)
        w.WriteEndElement()
        El(w, "SeqTp", g.Key.Seq)
        w.WriteEndElement()
        El(w, "ReqdColltnDt", g.Key.Data.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
        w.WriteStartElement("Cdtr")
        El(w, "Nm", Sepa(Azienda("tb_azrags"), 70))
        w.WriteEndElement()
        ContoXml(w, "CdtrAcct", IbanBanca(rowBanca))
        AgenteXml(w, "CdtrAgt", NTSCStr(rowBanca("tb_bic")))
        El(w, "ChrgBr", "SLEV")
        w.WriteStartElement("CdtrSchmeId")
        w.WriteStartElement("Id")
        w.WriteStartElement("PrvtId")
        w.WriteStartElement("Othr")
        El(w, "Id", Azienda("tb_azcredid").ToUpper)
        w.WriteStartElement("SchmeNm")
        El(w, "Prtry", "SEPA")
        w.WriteEndElement()
        w.WriteEndElement()
        w.WriteEndElement()
        w.WriteEndElement()
        w.WriteEndElement()
        For Each d As Disposizione In g
          n += 1
          w.WriteStartElement("DrctDbtTxInf")
          w.WriteStartElement("PmtId")
          El(w, "EndToEndId", EndToEndId(n))
          w.WriteEndElement()
          w.WriteStartElement("InstdAmt")
          w.WriteAttributeString("Ccy", "EUR")
          w.WriteString(ImportoXml(d.Importo))
          w.WriteEndElement()
          w.WriteStartElement("DrctDbtTx")
          w.WriteStartElement("MndtRltdInf")
          El(w, "MndtId", Sepa(d.Riga("sc_idmandrid"), 35))
          El(w, "DtOfSgntr", CDate(d.Riga("sc_dtmandrid")).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
          w.WriteEndElement()
          w.WriteEndElement()
          AgenteXml(w, "DbtrAgt", NTSCStr(d.Riga("sc_swift")))
          ControparteXml(w, "Dbtr", d)
          ContoXml(w, "DbtrAcct", d.Iban)
          RemittanceXml(w, d)
          w.WriteEndElement()
        Next
        w.WriteEndElement()
      Next
    End Using
    Return True
  End Function

#End Region

#Region " Slip, company, bank and orders "

  Private Function Rifiuta(ByVal strMsg As String) As Boolean
    Messaggio(strMsg)
    Return False
  End Function

  Private Function Azienda(ByVal strCampo As String) As String
    Return NTSCStr(dttAnaz.Rows(0)(strCampo)).Trim
  End Function

  ''' <summary>
  ''' The slip's items and bank, checked for a CBI flow (company's SIA; bank's ABI, CAB and account)
  ''' or a SEPA one (bank's IBAN). False after a message when something is missing.
  ''' </summary>
  Private Function Prepara(ByVal bCbi As Boolean, ByRef rowBanca As DataRow, ByRef righe() As DataRow) As Boolean
    righe = If(dsDist Is Nothing OrElse Not dsDist.Tables.Contains("SCADEN"), New DataRow() {},
               dsDist.Tables("SCADEN").Select("sc_flsaldato = 'S'", "sc_datsca, sc_conto", DataViewRowState.CurrentRows))
    If righe.Length = 0 Then Return Rifiuta("Nessuna scadenza selezionata nella distinta")
    If dttAnaz Is Nothing OrElse dttAnaz.Rows.Count = 0 Then Return Rifiuta("Dati della ditta " & strDitta & " non trovati")
    Dim dtt As DataTable = If(nCodBanc = 0, Nothing, oDb.LeggiBanca(nCodBanc))
    If dtt Is Nothing OrElse dtt.Rows.Count = 0 Then
      Return Rifiuta(If(nCodBanc = 0, "Indicare la banca della distinta", "Banca " & nCodBanc & " inesistente"))
    End If
    rowBanca = dtt.Rows(0)
    If bCbi Then
      If Azienda("tb_azsia") = "" Then Return Rifiuta("Codice SIA della ditta mancante: indicarlo nei dati ditta")
      If NTSCInt(rowBanca("tb_abi")) = 0 OrElse NTSCInt(rowBanca("tb_cab")) = 0 OrElse NTSCStr(rowBanca("tb_numcc")).Trim = "" Then
        Return Rifiuta("La banca " & nCodBanc & " non ha ABI, CAB e numero di conto")
      End If
    End If
    If (Not bCbi OrElse strTipoScadenze = "D") AndAlso IbanBanca(rowBanca) = "" Then Return Rifiuta("La banca " & nCodBanc & " non ha l'IBAN")
    Return True
  End Function

  ''' <summary>The orders of the items, in their order; with bPerConto one per account and IBAN (amounts summed).</summary>
  Private Function Disposizioni(ByVal righe() As DataRow, ByVal bPerConto As Boolean) As List(Of Disposizione)
    Dim lst As New List(Of Disposizione)
    Dim conti As New Dictionary(Of Integer, DataRow)
    For Each row As DataRow In righe
      Dim lConto As Integer = NTSCInt(row("sc_conto"))
      Dim strIban As String = Iban(row)
      Dim d As Disposizione = If(bPerConto, lst.FirstOrDefault(Function(x) NTSCInt(x.Riga("sc_conto")) = lConto AndAlso x.Iban = strIban), Nothing)
      If d Is Nothing Then
        If Not conti.ContainsKey(lConto) Then
          Dim dtt As DataTable = oDb.LeggiConto(lConto)
          conti(lConto) = If(dtt.Rows.Count > 0, dtt.Rows(0), Nothing)
        End If
        d = New Disposizione With {.Riga = row, .Conto = conti(lConto), .Iban = strIban}
        Coordinate(row, strIban, d.Abi, d.Cab, d.NumCc)
        lst.Add(d)
      End If
      d.Importo += NTSCDec(row("sc_importoda"))
      d.Descr = If(d.Descr = "", "", d.Descr & ", ") & DescrRiga(row)
    Next
    Return lst
  End Function

  ''' <summary>An order must move a positive amount.</summary>
  Private Function ImportiPositivi(ByVal disp As List(Of Disposizione)) As Boolean
    For Each d As Disposizione In disp
      If d.Importo <= 0 Then Return Rifiuta(Riferimento(d) & ": l'importo deve essere maggiore di zero")
    Next
    Return True
  End Function

  ''' <summary>The item's full IBAN: sc_iban, after the prefix sc_prefiban when sc_iban lacks country and check digits.</summary>
  Private Shared Function Iban(ByVal row As DataRow) As String
    Dim s As String = NTSCStr(row("sc_iban")).Replace(" ", "").ToUpper
    If s <> "" AndAlso Not Regex.IsMatch(s, "^[A-Z]{2}[0-9]{2}") Then s = NTSCStr(row("sc_prefiban")).Replace(" ", "").ToUpper & s
    Return s
  End Function

  Private Shared Function IbanBanca(ByVal rowBanca As DataRow) As String
    Return NTSCStr(rowBanca("tb_iban")).Replace(" ", "").ToUpper
  End Function

  ''' <summary>ABI, CAB and account inside an Italian IBAN when the item has one, else the item's own.</summary>
  Private Shared Sub Coordinate(ByVal row As DataRow, ByVal strIban As String, ByRef nAbi As Integer, ByRef nCab As Integer, ByRef strNumCc As String)
    If strIban.Length = 27 AndAlso strIban.StartsWith("IT") Then
      nAbi = NTSCInt(strIban.Substring(5, 5))
      nCab = NTSCInt(strIban.Substring(10, 5))
      strNumCc = strIban.Substring(15, 12)
    Else
      nAbi = NTSCInt(row("sc_abi"))
      nCab = NTSCInt(row("sc_cab"))
      strNumCc = NTSCStr(row("sc_numcc")).Trim
    End If
  End Sub

  ''' <summary>Text of an item in the records: its description and public-administration references.</summary>
  Private Function DescrRiga(ByVal row As DataRow) As String
    Dim s As String = NTSCStr(row("sc_descr")).Trim
    ' bRiferimFattureInCG: the invoice's number and date go before the item's description.
    If bRiferimFattureInCG AndAlso NTSCInt(row("sc_numdoc")) <> 0 Then
      s = "FATT. N. " & NTSCInt(row("sc_numdoc")) &
          If(IsDate(row("sc_datdoc")), " DEL " & CDate(row("sc_datdoc")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), "") & " " & s
    End If
    If NTSCStr(row("sc_cup")).Trim <> "" Then s &= " CUP " & NTSCStr(row("sc_cup")).Trim
    If NTSCStr(row("sc_cig")).Trim <> "" Then s &= " CIG " & NTSCStr(row("sc_cig")).Trim
    Return (s & " " & NTSCStr(row("sc_riferimpa")).Trim).Trim
  End Function

  Private Shared Function Riferimento(ByVal row As DataRow) As String
    Return "Scadenza del " & NTSCDate(row("sc_datsca")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " del conto " &
           NTSCInt(row("sc_conto")) & " " & NTSCStr(row("xx_conto")).Trim
  End Function

  Private Shared Function Riferimento(ByVal d As Disposizione) As String
    Return Riferimento(d.Riga)
  End Function

  Private Shared Function Nome(ByVal d As Disposizione) As String
    Dim s As String = NTSCStr(d.Riga("xx_conto")).Trim
    Return If(s = "", Anagrafica(d, "an_descr1"), s)
  End Function

  Private Shared Function Anagrafica(ByVal d As Disposizione, ByVal strCampo As String) As String
    Return If(d.Conto Is Nothing, "", NTSCStr(d.Conto(strCampo)).Trim)
  End Function

  ''' <summary>Fiscal code of the debtor/beneficiary, else its VAT number.</summary>
  Private Shared Function CodFis(ByVal d As Disposizione) As String
    Dim s As String = Anagrafica(d, "an_codfis")
    Return If(s = "", Anagrafica(d, "an_pariva"), s)
  End Function

  Private Function CodFisAzienda() As String
    Return If(Azienda("tb_azcodfis") = "", Azienda("tb_azpariva"), Azienda("tb_azcodfis"))
  End Function

  ''' <summary>Full name of the file strTipo_slip type_year_number (numbers are counted per slip type), in strPathFileAbi.</summary>
  Private Function NomeFile(ByVal strTipo As String, ByVal strExt As String) As String
    Dim s As String = strTipo & "_" & strDistTipo & "_" & nDistAnno & "_" & lDistNum.ToString("000000") & strExt
    ' bPrefissaFileAbiConDitta: the file name starts with the company code.
    If bPrefissaFileAbiConDitta Then s = strDitta & "_" & s
    For Each c As Char In IO.Path.GetInvalidFileNameChars
      s = s.Replace(c, "_"c)
    Next
    If strPathFileAbi <> "" Then IO.Directory.CreateDirectory(strPathFileAbi)
    Return strPathFileAbi & s
  End Function

#End Region

#Region " CBI records "

  ''' <summary>A CBI record: position 1 blank, then the fields; always 120 characters.</summary>
  Private Shared Function Record(ByVal ParamArray campi() As String) As String
    Dim s As String = " " & String.Concat(campi)
    If s.Length <> 120 Then Throw New ApplicationException("Record CBI di " & s.Length & " caratteri: " & s)
    Return s
  End Function

  ''' <summary>Text field: ASCII upper case, padded with blanks or truncated to the width.</summary>
  Private Shared Function Alfa(ByVal o As Object, ByVal nLen As Integer) As String
    Dim s As String = Ascii(o).ToUpper.Trim
    Return If(s.Length > nLen, s.Substring(0, nLen), s.PadRight(nLen))
  End Function

  Private Shared Function Num(ByVal lVal As Long, ByVal nLen As Integer) As String
    Dim s As String = Math.Abs(lVal).ToString.PadLeft(nLen, "0"c)
    If s.Length > nLen Then Throw New ApplicationException("Valore " & lVal & " troppo lungo per un campo di " & nLen & " cifre")
    Return s
  End Function

  Private Shared Function Centesimi(ByVal dImporto As Decimal) As Long
    Return CLng(ArrDbl(dImporto, 2) * 100)
  End Function

  ''' <summary>Date as DDMMYY; blanks for what is not a date.</summary>
  Private Shared Function DataCbi(ByVal o As Object) As String
    Return If(o IsNot Nothing AndAlso Not IsDBNull(o) AndAlso IsDate(o), CDate(o).ToString("ddMMyy"), Space(6))
  End Function

  ''' <summary>Account number: 12 characters, right aligned, zero filled.</summary>
  Private Shared Function ContoCbi(ByVal strConto As String) As String
    Dim s As String = Ascii(strConto).ToUpper.Replace(" ", "").PadLeft(12, "0"c)
    Return s.Substring(s.Length - 12)
  End Function

  ''' <summary>ABI, CAB and account of the slip's bank (22 characters).</summary>
  Private Shared Function BancaCbi(ByVal rowBanca As DataRow) As String
    Return Num(NTSCInt(rowBanca("tb_abi")), 5) & Num(NTSCInt(rowBanca("tb_cab")), 5) & ContoCbi(NTSCStr(rowBanca("tb_numcc")))
  End Function

  ''' <summary>
  ''' Record 14 (collection order): 17-22 value date (strDataVal, blanks when not a date), 23-28 due
  ''' date, 29-33 reason, 34-46 amount in cents, 47 sign, 48-69 creditor's bank and account, 70-79
  ''' debtor's bank (bDomiciliataria), 80-91 debtor's account (bContoDebitore), 92-96 SIA, 97 code
  ''' type (4 customer), 98-113 debtor's code, 120 currency.
  ''' </summary>
  Private Function Record14(ByVal n As Integer, ByVal d As Disposizione, ByVal strCausale As String, ByVal rowBanca As DataRow,
                            ByVal bDomiciliataria As Boolean, ByVal bContoDebitore As Boolean, ByVal strDataVal As String) As String
    Return Record("14", Num(n, 7), Space(6), DataCbi(strDataVal), DataCbi(d.Riga("sc_datsca")), strCausale, Num(Centesimi(d.Importo), 13), "-",
                  BancaCbi(rowBanca),
                  Num(If(bDomiciliataria, d.Abi, 0), 5), Num(If(bDomiciliataria, d.Cab, 0), 5), If(bContoDebitore, ContoCbi(d.NumCc), Space(12)),
                  Alfa(Azienda("tb_azsia"), 5), "4", Alfa(d.Riga("sc_conto"), 16), Space(6), "E")
  End Function

  ''' <summary>
  ''' Records 20 (creditor/ordering party: name, address, town, fiscal code), 30 (debtor/beneficiary:
  ''' name in two parts, fiscal code), 40 (its address, postcode, town and province, bank) and 50
  ''' (description in two parts, creditor's fiscal code).
  ''' </summary>
  Private Function RecordDescrittivi(ByVal n As Integer, ByVal d As Disposizione) As String()
    Dim strNome As String = Nome(d)
    Return {Record("20", Num(n, 7), Alfa(Azienda("tb_azrags"), 24), Alfa(Azienda("tb_azindir"), 24),
                   Alfa(Azienda("tb_azcap") & " " & Azienda("tb_azcitta") & " " & Azienda("tb_azprov"), 24), Alfa(CodFisAzienda(), 24), Space(14)),
            Record("30", Num(n, 7), Alfa(strNome, 30), Alfa(Resto(Ascii(strNome).Trim, 30), 30), Alfa(CodFis(d), 16), Space(34)),
            Record("40", Num(n, 7), Alfa(Anagrafica(d, "an_indir"), 30), Alfa(Anagrafica(d, "an_cap"), 5),
                   Alfa(Anagrafica(d, "an_citta") & " " & Anagrafica(d, "an_prov"), 25),
                   Alfa(NTSCStr(d.Riga("sc_banc1")).Trim & " " & NTSCStr(d.Riga("sc_banc2")).Trim, 50)),
            Record("50", Num(n, 7), Alfa(d.Descr, 40), Alfa(Resto(Ascii(d.Descr).Trim, 40), 40), Space(10), Alfa(CodFisAzienda(), 16), Space(4))}
  End Function

  ''' <summary>Record 51: 11-20 receipt number (the order's number in the slip), 21-40 creditor's name.</summary>
  Private Function Record51(ByVal n As Integer) As String
    Return Record("51", Num(n, 7), Num(n, 10), Alfa(Azienda("tb_azrags"), 20), Space(80))
  End Function

  Private Shared Function Resto(ByVal s As String, ByVal nDa As Integer) As String
    Return If(s.Length > nDa, s.Substring(nDa), "")
  End Function

  ''' <summary>
  ''' Writes the flow: header strTipo (4-8 SIA, 9-13 ABI of the bank, 14-19 creation date, 20-39 name
  ''' of the flow, 114 currency), the records, trailer EF (46-52 orders, 53-67 total of the negative
  ''' amounts (collections), 68-82 of the positive ones (transfers), 83-89 records including header
  ''' and trailer).
  ''' </summary>
  Private Sub ScriviCbi(ByVal strFile As String, ByVal strTipo As String, ByVal bPositivi As Boolean, ByVal rowBanca As DataRow,
                        ByVal disp As List(Of Disposizione), ByVal recs As List(Of String))
    Dim strTesta As String = Alfa(Azienda("tb_azsia"), 5) & Num(NTSCInt(rowBanca("tb_abi")), 5) & Date.Today.ToString("ddMMyy") &
                             Alfa(strTipo & strDistTipo & nDistAnno & lDistNum.ToString("000000") & DateTime.Now.ToString("HHmmss"), 20) & Space(6)
    Dim lTot As Long = disp.Sum(Function(d) Centesimi(d.Importo))
    Dim lines As New List(Of String)
    lines.Add(Record(strTipo, strTesta, Space(68), "E", Space(6)))
    lines.AddRange(recs)
    lines.Add(Record("EF", strTesta, Num(disp.Count, 7), Num(If(bPositivi, 0, lTot), 15), Num(If(bPositivi, lTot, 0), 15),
                     Num(recs.Count + 2, 7), Space(24), "E", Space(6)))
    IO.File.WriteAllText(strFile, String.Join(vbCrLf, lines) & vbCrLf, Encoding.ASCII)
  End Sub

#End Region

#Region " SEPA XML "

  ''' <summary>Text without accents, other non-ASCII characters as blanks.</summary>
  Private Shared Function Ascii(ByVal o As Object) As String
    Dim sb As New StringBuilder
    For Each c As Char In NTSCStr(o).Normalize(NormalizationForm.FormD)
      If CharUnicodeInfo.GetUnicodeCategory(c) = UnicodeCategory.NonSpacingMark Then Continue For
      sb.Append(If(c >= " "c AndAlso c <= "~"c, c, " "c))
    Next
    Return sb.ToString
  End Function

  ''' <summary>Text in the SEPA character set (letters, digits, / - ? : ( ) . , ' + blank), at most nMax long.</summary>
  Private Shared Function Sepa(ByVal o As Object, ByVal nMax As Integer) As String
    Dim s As String = Regex.Replace(Regex.Replace(Ascii(o), "[^A-Za-z0-9/\-?:().,'+ ]", " "), " {2,}", " ").Trim
    Return If(s.Length > nMax, s.Substring(0, nMax).Trim, s)
  End Function

  Private Shared Function ImportoXml(ByVal dImporto As Decimal) As String
    Return ArrDbl(dImporto, 2).ToString("0.00", CultureInfo.InvariantCulture)
  End Function

  Private Function MsgId(ByVal strTipo As String) As String
    Return strTipo & "-" & strDistTipo & "-" & nDistAnno & "-" & lDistNum & "-" & DateTime.Now.ToString("yyyyMMddHHmmss")
  End Function

  Private Function EndToEndId(ByVal n As Integer) As String
    Return "DIST-" & strDistTipo & "-" & nDistAnno & "-" & lDistNum & "-" & n
  End Function

  Private Shared Function SchemaSdd(ByVal d As Disposizione) As String
    Dim s As String = NTSCStr(d.Riga("sc_tiporid")).Trim.ToUpper
    Return If(s = "", "CORE", s)
  End Function

  Private Shared Function SequenzaSdd(ByVal d As Disposizione) As String
    Dim s As String = NTSCStr(d.Riga("sc_tiposeqrid")).Trim.ToUpper
    Return If(s = "", "RCUR", s)
  End Function

  ''' <summary>Opens the message: Document in the namespace, its root element; UTF-8 without BOM.</summary>
  Private Shared Function ApriXml(ByVal strFile As String, ByVal strNs As String, ByVal strRadice As String) As XmlWriter
    Dim w As XmlWriter = XmlWriter.Create(strFile, New XmlWriterSettings With {.Indent = True, .Encoding = New UTF8Encoding(False)})
    w.WriteStartDocument()
    w.WriteStartElement("Document", strNs)
    w.WriteStartElement(strRadice)
    Return w
  End Function

  Private Shared Sub El(ByVal w As XmlWriter, ByVal strNome As String, ByVal strValore As String)
    w.WriteElementString(strNome, strValore)
  End Sub

  ''' <summary>Group header: message id, creation time, number and sum of the transactions, the company (with its CUC).</summary>
  Private Sub GrpHdr(ByVal w As XmlWriter, ByVal strMsgId As String, ByVal disp As List(Of Disposizione))
    w.WriteStartElement("GrpHdr")
    El(w, "MsgId", strMsgId)
    El(w, "CreDtTm", DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture))
    El(w, "NbOfTxs", disp.Count.ToString)
    El(w, "CtrlSum", ImportoXml(disp.Sum(Function(d) d.Importo)))
    w.WriteStartElement("InitgPty")
    El(w, "Nm", Sepa(Azienda("tb_azrags"), 70))
    If Azienda("tb_azcuc") <> "" Then
      w.WriteStartElement("Id")
      w.WriteStartElement("OrgId")
      w.WriteStartElement("Othr")
      El(w, "Id", Azienda("tb_azcuc"))
      El(w, "Issr", "CBI")
      w.WriteEndElement()
      w.WriteEndElement()
      w.WriteEndElement()
    End If
    w.WriteEndElement()
    w.WriteEndElement()
  End Sub

  Private Shared Sub ContoXml(ByVal w As XmlWriter, ByVal strNome As String, ByVal strIban As String)
    w.WriteStartElement(strNome)
    w.WriteStartElement("Id")
    El(w, "IBAN", strIban)
    w.WriteEndElement()
    w.WriteEndElement()
  End Sub

  ''' <summary>A bank by its BIC, or NOTPROVIDED when it has none.</summary>
  Private Shared Sub AgenteXml(ByVal w As XmlWriter, ByVal strNome As String, ByVal strBic As String)
    w.WriteStartElement(strNome)
    w.WriteStartElement("FinInstnId")
    If strBic.Trim <> "" Then
      El(w, "BIC", strBic.Trim.ToUpper)
    Else
      w.WriteStartElement("Othr")
      El(w, "Id", "NOTPROVIDED")
      w.WriteEndElement()
    End If
    w.WriteEndElement()
    w.WriteEndElement()
  End Sub

  ''' <summary>Debtor/beneficiary: name and, when known, the address (country of its IBAN, two lines).</summary>
  Private Shared Sub ControparteXml(ByVal w As XmlWriter, ByVal strNome As String, ByVal d As Disposizione)
    w.WriteStartElement(strNome)
    El(w, "Nm", Sepa(Nome(d), 70))
    If Anagrafica(d, "an_indir") <> "" Then
      w.WriteStartElement("PstlAdr")
      El(w, "Ctry", d.Iban.Substring(0, 2))
      El(w, "AdrLine", Sepa(Anagrafica(d, "an_indir"), 70))
      El(w, "AdrLine", Sepa(Anagrafica(d, "an_cap") & " " & Anagrafica(d, "an_citta") & " " & Anagrafica(d, "an_prov"), 70))
      w.WriteEndElement()
    End If
    w.WriteEndElement()
  End Sub

  Private Shared Sub RemittanceXml(ByVal w As XmlWriter, ByVal d As Disposizione)
    Dim s As String = Sepa(d.Descr, 140)
    If s = "" Then Return
    w.WriteStartElement("RmtInf")
    El(w, "Ustrd", s)
    w.WriteEndElement()
  End Sub

#End Region

End Class
