' Hosts the event handlers of a child form that edits one distinta and its scadenze rows, working
' through the oCleDist object and the dsDist dataset. The toolbar and button handlers first call
' Salva and switch to EnumStato.Visual, then ask oCleDist to generate a file (GenMav, GenRid,
' GenAbiBonifRiba) and report its name. Other handlers keep edNumreg, the esercizio fields and the
' PNNOTE notes row in step with user input, or open child forms for the expense account. Every
' change path sets oCleDist.bHasChanged, and textBoxAddValidatingEvent wires that flag to every
' NTSTextBox in a control tree. Each handler sends exceptions to GestError, which logs them and
' shows them.
#Region " Imports "
Imports System.IO
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__STD
Imports SytaVan.CLU__STD
#End Region

Partial Public Class FRMCGDIST_F
    Inherits SytaVan.FRM__CHIL

#Region " Dichiarazione variabili "
#End Region

#Region " Controlli "
#End Region

#Region " Toolbar "

  ''' <summary>
  ''' Generation runs only after a successful Salva, so the file is built from saved data; if Salva
  ''' returns False nothing else happens and the form state is left unchanged.
  ''' </summary>
  Public Overridable Sub tlbGenMav_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGenMav.ItemClick
    Dim sNomeFile As String = "", strDataVal As String = ""
    Try
      If Salva() = False Then
        Exit Sub
      End If
      Call SetStato(EnumStato.Visual)
      ' When bUsaDataValBon is set, the prompt repeats until the user leaves it blank or enters a
      ' valid date; the last text typed is passed back as the default, so a bad value such as
      ' "31/02" reappears for correction. A blank answer is accepted and passed to GenMav as an
      ' empty value date.
      If oCleDist.bUsaDataValBon Then
        Do
          strDataVal = oApp.InputBoxNew(oApp.Tr(Me, 128891139495013914, "Inserisci la data di valuta:"), strDataVal)
          If Not IsDate(strDataVal) And strDataVal <> "" Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128891139603971914, "La data inserita non è corretta!"))
          End If
        Loop Until strDataVal = "" Or IsDate(strDataVal)
      Else
        strDataVal = ""
      End If
      ' The wait cursor is reset both after the call and in the Catch block, so a failing GenMav
      ' does not leave it on.
      Me.Cursor = Cursors.WaitCursor 'cursore di attesa
      If oCleDist.GenMav(edOperat.Text, edDistData.Text, strDataVal, sNomeFile) Then
        oApp.MsgBoxInfo(oApp.Tr(Me, 128891139734457914, "Elaborazione completata. Creato il file |" & sNomeFile & "|"))
        ' The generated file is shown only in IsBis mode and only when the path that GetNomeFile
        ' builds from sNomeFile exists; otherwise the name in the message is the only feedback.
        If IsBis() Then
          If IO.File.Exists(GetNomeFile(sNomeFile)) Then
            IS_ShowFileOnSbc(GetNomeFile(sNomeFile), True)
          End If
        End If
      End If
      Me.Cursor = Cursors.Default 'cursore di default
    Catch ex As Exception
      Me.Cursor = Cursors.Default 'cursore di default
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Same save-then-generate flow as tlbGenMav, with no value-date prompt; instead the user picks
  ''' the record layout passed to GenRid.
  ''' </summary>
  Public Overridable Sub tlbGenRid_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGenRid.ItemClick
    Dim sNomeFile As String = ""
    Dim bSEPA As Boolean = False
    Try
      If Salva() = False Then
        Exit Sub
      End If
      Call SetStato(EnumStato.Visual)
      ' Only an explicit Yes selects the SEPA layout; any other result keeps bSEPA False and the
      ' old layout.
      If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 130198283107761128, "Generazione RID secondo il tracciato SEPA (SI) o con il vecchio tracciato (NO)?")) = Windows.Forms.DialogResult.Yes Then
        bSEPA = True
      End If
      Me.Cursor = Cursors.WaitCursor 'cursore di attesa
      If oCleDist.GenRid(edOperat.Text, edDistData.Text, sNomeFile, bSEPA) Then
        oApp.MsgBoxInfo(oApp.Tr(Me, 128891139745065914, "Elaborazione completata. Creato il file |" & sNomeFile & "|"))
        If IsBis() Then
          If IO.File.Exists(GetNomeFile(sNomeFile)) Then
            IS_ShowFileOnSbc(GetNomeFile(sNomeFile), True)
          End If
        End If
      End If
      Me.Cursor = Cursors.Default 'cursore di default
    Catch ex As Exception
      Me.Cursor = Cursors.Default 'cursore di default
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub


#End Region

#Region " Combo box "
  ''' <summary>
  ''' Value "A" shows edEsaltro, fills it with tb_escomp from the first dttAnaz row and checks it
  ''' against TABESCO only when it is nonzero. Any other value hides the field, sets it to "0", and
  ''' checks tb_escomp for "C" or tb_escompp for every other value, provided dttAnaz has a row.
  ''' </summary>
  Public Overridable Sub cbEscomp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEscomp.SelectedIndexChanged
    Dim StrTmp As String = ""
    Try
      If Me.cbEscomp.SelectedValue.ToString = "A" Then
        Me.edEsaltro.Visible = True
        Me.edEsaltro.Text = oCleDist.dttAnaz.Rows(0)("tb_escomp").ToString
        If NTSCInt(edEsaltro.Text) <> 0 Then
          oMenu.ValCodiceDb(Me.edEsaltro.Text, DittaCorrente, "TABESCO", "N", StrTmp, Nothing, "", "", "")
        End If
      Else
        Me.edEsaltro.Visible = False
        Me.edEsaltro.Text = "0"
        If oCleDist.dttAnaz.Rows.Count > 0 Then
          If Me.cbEscomp.SelectedValue.ToString = "C" Then
            oMenu.ValCodiceDb(oCleDist.dttAnaz.Rows(0)("tb_escomp").ToString, DittaCorrente, "TABESCO", "N", StrTmp, Nothing, "", "", "")
          Else
            oMenu.ValCodiceDb(oCleDist.dttAnaz.Rows(0)("tb_escompp").ToString, DittaCorrente, "TABESCO", "N", StrTmp, Nothing, "", "", "")
          End If
        End If
      End If
      ' Changing the esercizio choice clears the registration number only while no distinta is
      ' open and none is being created, so a loaded record keeps its number.
      If Not (oCleDist.bOpen) And Not oCleDist.bNew Then
        edNumreg.Text = "0"
      End If
    Catch ex As Exception
      Dim strErr As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub
#End Region

#Region " Textbox "

  ''' <summary>
  ''' Does nothing when oCleDist is not yet set or when the field is hidden, that is when cbEscomp
  ''' is not "A". A value rejected by ValidaEsComp is replaced by the previous edit value.
  ''' </summary>
  Public Overridable Sub edEsaltro_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edEsaltro.Validated
    Dim StrTmp As String = ""
    Try
      If oCleDist Is Nothing Then
        Exit Sub
      End If
      If Not Me.edEsaltro.Visible Then Exit Sub
      If Not oCleDist.ValidaEsComp(NTSCInt(Me.edEsaltro.Text), StrTmp) Then
        Me.edEsaltro.Text = NTSCStr(Me.edEsaltro.OldEditValue)
      End If
      ' The registration number is reset after every validation, even when the value was rolled
      ' back.
      Me.edNumreg.Text = "0"

    Catch ex As Exception
      Dim strErr As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Wired to Leave rather than Validated; the number is reset only when the date text differs from
  ''' OldEditValue, so tabbing through without a change keeps it.
  ''' </summary>
  Public Overridable Sub edDatreg_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edDatreg.Leave
    Try
      If edDatreg.Text <> edDatreg.OldEditValue.ToString Then Me.edNumreg.Text = "0"
    Catch ex As Exception
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub edNumreg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edNumreg.KeyDown
    Try
      ' Enter opens the record when edNumreg is positive and starts a new one when it is zero, in
      ' both cases only while the rows grid is hidden and the matching toolbar button is enabled.
      If e.KeyCode = Keys.Enter Then
        If NTSCInt(edNumreg.Text) > 0 And tlbApri.Enabled And Not grRighe.Visible Then
          Me.tlbApri_ItemClick(tlbApri, Nothing)
          NTSKeyDownEnterNotEmulateTabNow()
        End If

        ' This test runs after the open branch and reads the state that branch left; for a new
        ' record edCausale is disabled before tlbNuovo runs.
        If NTSCInt(edNumreg.Text) = 0 And tlbNuovo.Enabled And Not grRighe.Visible Then
          GctlSetVisEnab(edCausale, False)
          tlbNuovo_ItemClick(tlbNuovo, Nothing)
          NTSKeyDownEnterNotEmulateTabNow()
        End If
      End If
    Catch ex As Exception
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

#End Region

#Region " Bottoni "


  ''' <summary>
  ''' The changed flag is set before the dialog opens, so cancelling it still marks the record as
  ''' changed.
  ''' </summary>
  Public Overridable Sub cmdDescr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDescr.Click
    Dim oCpnn1 As FRMCGPNN1 = Nothing
    Try
      'Attiva Flag HasChanged per eventuale Salva
      oCleDist.bHasChanged = True
      ' With no notes row yet, one is created with the current ditta, date and number as key and
      ' eight empty notes.
      If dsDist.Tables("PNNOTE").Rows.Count = 0 Then
        dsDist.Tables("PNNOTE").Rows.Add(dsDist.Tables("PNNOTE").NewRow())
        With dsDist.Tables("PNNOTE").Rows(0)
          .Item("codditt") = DittaCorrente
          .Item("py_datreg") = NTSCDate(Me.edDatreg.Text)
          .Item("py_numreg") = NTSCInt(Me.edNumreg.Text)
          .Item("py_note_1") = ""
          .Item("py_note_2") = ""
          .Item("py_note_3") = ""
          .Item("py_note_4") = ""
          .Item("py_note_5") = ""
          .Item("py_note_6") = ""
          .Item("py_note_7") = ""
          .Item("py_note_8") = ""
        End With
        ' AcceptChanges leaves the new row Unchanged rather than Added.
        dsDist.Tables("PNNOTE").AcceptChanges()
      End If

      ' The dialog is filled from the single PNNOTE row, and its texts are copied back only when
      ' it closes with bOk.
      oCpnn1 = CType(NTSNewFormModal("FRMCGPNN1"), FRMCGPNN1)
      oCpnn1.Init(oMenu, Nothing, DittaCorrente, Nothing)
      oCpnn1.edDescr1.Text = NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_1"))
      oCpnn1.edDescr2.Text = NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_2"))
      oCpnn1.edDescr3.Text = NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_3"))
      oCpnn1.edDescr4.Text = NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_4"))
      oCpnn1.edDescr5.Text = NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_5"))
      oCpnn1.edDescr6.Text = NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_6"))
      oCpnn1.edDescr7.Text = NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_7"))
      oCpnn1.edDescr8.Text = NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_8"))
      oCpnn1.ShowDialog()
      If oCpnn1.bOk Then
        dsDist.Tables("PNNOTE").Rows(0).Item("py_note_1") = oCpnn1.edDescr1.Text
        dsDist.Tables("PNNOTE").Rows(0).Item("py_note_2") = oCpnn1.edDescr2.Text
        dsDist.Tables("PNNOTE").Rows(0).Item("py_note_3") = oCpnn1.edDescr3.Text
        dsDist.Tables("PNNOTE").Rows(0).Item("py_note_4") = oCpnn1.edDescr4.Text
        dsDist.Tables("PNNOTE").Rows(0).Item("py_note_5") = oCpnn1.edDescr5.Text
        dsDist.Tables("PNNOTE").Rows(0).Item("py_note_6") = oCpnn1.edDescr6.Text
        dsDist.Tables("PNNOTE").Rows(0).Item("py_note_7") = oCpnn1.edDescr7.Text
        dsDist.Tables("PNNOTE").Rows(0).Item("py_note_8") = oCpnn1.edDescr8.Text
        dsDist.Tables("PNNOTE").AcceptChanges()
      End If
      With dsDist.Tables("PNNOTE").Rows(0)
        ' When all eight notes are blank after trimming, Delete followed by AcceptChanges removes
        ' the row from the table, so an empty notes row is never kept.
        If .Item("py_note_1").ToString.Trim = "" And .Item("py_note_2").ToString.Trim = "" And .Item("py_note_3").ToString.Trim = "" And .Item("py_note_4").ToString.Trim = "" And .Item("py_note_5").ToString.Trim = "" And .Item("py_note_6").ToString.Trim = "" And .Item("py_note_7").ToString.Trim = "" And .Item("py_note_8").ToString.Trim = "" Then
          dsDist.Tables("PNNOTE").Rows(0).Delete()
          dsDist.Tables("PNNOTE").AcceptChanges()
        End If
      End With
    Catch ex As Exception
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    Finally
      If Not oCpnn1 Is Nothing Then
        oCpnn1.Dispose()
      End If
      oCpnn1 = Nothing
    End Try
  End Sub


  ''' <summary>
  ''' Exits with no action when oCleDist is missing, edContoSpese is zero, or an_flci on the first
  ''' dttContoSpese row is blank; only then is the record marked as changed.
  ''' </summary>
  Public Overridable Sub cmdCa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCa.Click
    Dim oControl As Control = Nothing
    Dim oPar1 As New CLE__CLDP
    Dim StrTmp As String

    Try

      If (oCleDist Is Nothing) Then Exit Sub
      oControl = NTSLastControlFocussed
      If NTSCInt(edContoSpese.Text) = 0 Then Exit Sub
      If oCleDist.dttContoSpese.Rows(0)("an_flci").ToString.Trim = "" Then Exit Sub

      'Attiva Flag HasChanged per eventuale Salva
      oCleDist.bHasChanged = True

      oPar1.ctlPar1 = dsDist
      oPar1.strPar1 = edContoSpese.Text
      oPar1.strPar2 = edConto.Text
      oPar1.dPar1 = oCleDist.nEscompCorr
      oPar1.dPar4 = oCleDist.nValuta
      oPar1.dPar5 = NTSCDec(edCambio.Text)
      oPar1.strPar4 = oCleDist.strDatiniAcc
      oPar1.strPar5 = oCleDist.strDatfinAcc
      oPar1.ctlPar2 = 2
      oPar1.ctlPar3 = NTSCDate(edDatreg.Text)
      oPar1.ctlPar4 = oCleDist.lNumreg
      oPar1.strOpen = oCleDist.lIIttproesec.ToString & ";" & oCleDist.lIItttasks.ToString
      ' The sign of the expense total picks the side in strPar3, and dPar2 always carries the
      ' absolute amount. With strTipoScadenze "A", a total of -150 gives "A" and 150 and a total
      ' of 150 gives "D" and 150; any other type gives the opposite sides.
      If oCleDist.strTipoScadenze = "A" Then
        If NTSCDec(edTotContoSpese.Text) < 0 Then
          oPar1.strPar3 = "A"
          oPar1.dPar2 = NTSCDec(edTotContoSpese.Text) * -1
          ' The currency amount in dPar3 follows the same sign rule, but is sent only when nValuta
          ' is nonzero; otherwise it is 0.
          If oCleDist.nValuta <> 0 Then
            oPar1.dPar3 = NTSCDec(edTotContoSpeseV.Text) * -1
          Else
            oPar1.dPar3 = 0
          End If
        Else
          oPar1.strPar3 = "D"
          oPar1.dPar2 = NTSCDec(edTotContoSpese.Text)
          If oCleDist.nValuta <> 0 Then
            oPar1.dPar3 = NTSCDec(edTotContoSpeseV.Text)
          Else
            oPar1.dPar3 = 0
          End If
        End If
      Else
        If NTSCDec(edTotContoSpese.Text) < 0 Then
          oPar1.strPar3 = "D"
          oPar1.dPar2 = NTSCDec(edTotContoSpese.Text) * -1
          If oCleDist.nValuta <> 0 Then
            oPar1.dPar3 = NTSCDec(edTotContoSpeseV.Text) * -1
          Else
            oPar1.dPar3 = 0
          End If
        Else
          oPar1.strPar3 = "A"
          oPar1.dPar2 = NTSCDec(edTotContoSpese.Text)
          If oCleDist.nValuta <> 0 Then
            oPar1.dPar3 = NTSCDec(edTotContoSpeseV.Text)
          Else
            oPar1.dPar3 = 0
          End If
        End If
      End If
      ' With bCa2 set, FRMCXPRIA is opened with the registration number in strParam and the code
      ' from tb_codcacad for side "D" or tb_codcacaa for side "A" of the first dttTabcauc row.
      If oCleDist.bCa2 Then
        oPar1.strParam = "PRIN;" & NTSCInt(edNumreg.Text) & ";;0; "
        oPar1.Ditta = DittaCorrente
        If oPar1.strPar3 = "D" Then
          oPar1.ctlPar5 = NTSCInt(oCleDist.dttTabcauc.Rows(0)("tb_codcacad"))
          If NTSCInt(oPar1.ctlPar5) = 0 Then
            oPar1.ctlPar5 = NTSCInt(oCleDist.dttTabcauc.Rows(0)("tb_codcacad"))
          End If
        Else
          oPar1.ctlPar5 = NTSCInt(oCleDist.dttTabcauc.Rows(0)("tb_codcacaa"))
          If NTSCInt(oPar1.ctlPar5) = 0 Then
            oPar1.ctlPar5 = NTSCInt(oCleDist.dttTabcauc.Rows(0)("tb_codcacaa"))
          End If
        End If

        oMenu.RunChild("SytaVan", "FRMCXPRIA", "", DittaCorrente, "", "BNCXPRIA", oPar1, "", True, True)
      Else
        ' Otherwise FRMCIGSPA opens only when bit 128 of the ditta module mask is set; when it is
        ' not, the button does nothing.
        If (oMenu.ModuliDittaDitt(DittaCorrente) And 128) <> 0 Then
          oMenu.RunChild("SytaVan", "FRMCIGSPA", "", DittaCorrente, "", "BNCIGSPA", oPar1, "", True, True)
        End If
      End If

    Catch ex As Exception
      StrTmp = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub


  ''' <summary>
  ''' Same save-then-generate flow as tlbGenMav for GenAbiBonifRiba.
  ''' </summary>
  Public Overridable Sub cmdGenAbi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGenAbi.Click
    Dim sNomeFile As String = "", strDataVal As String = ""
    Dim StrTmp As String
    Try
      If Salva() = False Then
        Exit Sub
      End If
      Call SetStato(EnumStato.Visual)
      ' The value-date prompt is skipped when strDistTipo is "2" and strTipoScadenze is "A", even
      ' if bUsaDataValBon is set, and an empty date is passed.
      If oCleDist.bUsaDataValBon And Not (oCleDist.strDistTipo = "2" And oCleDist.strTipoScadenze = "A") Then
        Do
          strDataVal = oApp.InputBoxNew(oApp.Tr(Me, 128891139506557914, "Inserisci la data di valuta:"), strDataVal)
          If Not IsDate(strDataVal) And strDataVal <> "" Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128891139630803914, "La data inserita non è corretta!"))
          End If
        Loop Until strDataVal = "" Or IsDate(strDataVal)
      Else
        strDataVal = ""
      End If
      Me.Cursor = Cursors.WaitCursor 'cursore di attesa
      If oCleDist.GenAbiBonifRiba(edOperat.Text, edDistData.Text, strDataVal, sNomeFile) Then
        oApp.MsgBoxInfo(oApp.Tr(Me, 128891139756453914, "Elaborazione completata. Creato il file |" & sNomeFile & "|"))
        If IsBis() Then
          If IO.File.Exists(GetNomeFile(sNomeFile)) Then
            IS_ShowFileOnSbc(GetNomeFile(sNomeFile), True)
          End If
        End If
      End If
      Me.Cursor = Cursors.Default 'cursore di default
    Catch ex As Exception
      Me.Cursor = Cursors.Default 'cursore di default
      StrTmp = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
    Dim nIterator As Integer = 0
    Try

      ' Sets sc_flsaldato to "S" on every row the grid view counts, then recomputes the totals
      ' from those values.
      For nIterator = 0 To grvRighe.RowCount - 1
        grvRighe.SetRowCellValue(nIterator, "sc_flsaldato", "S")
      Next nIterator

      Call Calcolatotali()

      oCleDist.bHasChanged = True
    Catch ex As Exception
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Calls InputDate with 1; the expense-account button uses 2. Both mark the record as changed
  ''' even if no value is entered.
  ''' </summary>
  Public Overridable Sub cmdContoValuta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdContoValuta.Click
    Try
      Call InputDate(1)
      oCleDist.bHasChanged = True
    Catch ex As Exception
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cmdContoSpeseValuta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdContoSpeseValuta.Click
    Try
      Call InputDate(2)
      oCleDist.bHasChanged = True
    Catch ex As Exception
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

#End Region


#Region " Aggiornamento bHasChanged "
  ''' <summary>
  ''' Walks the control tree depth-first and attaches textbox_Validating to every control whose type
  ''' name contains NTSTEXTBOX, ignoring case. Each call adds the handler again, so calling it twice
  ''' on the same tree makes the handler run twice for each control.
  ''' </summary>
  Public Overridable Sub textBoxAddValidatingEvent(ByVal ctrlStart As Control)
    Dim nIterator As Integer = 0
    Try
      For nIterator = 0 To ctrlStart.Controls.Count - 1
        If ctrlStart.Controls(nIterator).GetType().ToString.ToUpper.IndexOf("NTSTEXTBOX") > -1 Then
          AddHandler CType(ctrlStart.Controls(nIterator), NTSTextBox).Validating, AddressOf textbox_Validating
        End If
        ' Each child is searched in turn, so text boxes inside panels and tab pages are reached
        ' too.
        If ctrlStart.Controls.Count > 0 Then
          textBoxAddValidatingEvent(ctrlStart.Controls(nIterator))
        End If
      Next
    Catch ex As Exception
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Compares the current text with NTSOldValue as strings and only sets bHasChanged. It never
  ''' clears the flag and never cancels validation.
  ''' </summary>
  Public Overridable Sub textbox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    Try
      If NTSCStr(CType(sender, NTSTextBox).Text) <> NTSCStr(CType(sender, NTSTextBox).NTSOldValue) Then oCleDist.bHasChanged = True
    Catch ex As Exception
      Dim StrTmp As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

#End Region


End Class
