' Handles the toolbar, button and field events of a form whose data, flags and file generators
' live in oCleDist. The three file exports follow one sequence: save with Salva and stop if that
' fails, switch to view state, optionally ask for a value date, call the generator with edOperat
' and edDistData, then report the created file and, in IsBis mode, show it if it exists on disk.
' Other handlers reset edNumreg to 0 when the exercise or the registration date changes, edit the
' eight PNNOTE note lines through a modal dialog, and pass totals to a child form. A recursive
' helper attaches textbox_Validating to the nested NTSTextBox controls so an edited value sets
' oCleDist.bHasChanged.
Imports System.Windows.Forms.CheckBox
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports SytaVan.CLN__STD
Imports SytaVan.CLN_SQL
Imports System.Windows.Forms.DataGridViewColumnHeaderCell
Imports System.Data
Imports SytaVan.CLE__CLDP
Imports SytaVan.CLE__APP
Imports System.text

Partial Public Class FRMCGDIST
    Inherits FRM__CHIL

#Region " tlbMain"
#End Region
#Region " Dichiarazione Controls "
#End Region
#Region " Event Handler "
    ''' <summary>
    ''' Saving first means GenMav works on stored data, and a failed Salva ends the handler before
    ''' anything is generated. When bUsaDataValBon is set, the user is asked for a value date. The
    ''' file name is returned by reference in sNomeFile.
    ''' </summary>
    Public Overridable Sub tlbGenMav_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGenMav.ItemClick
        Dim sNomeFile As String = ""
        Dim strDataVal As String = ""
        Try
            If Not Salva() Then Exit Sub
            SetStato(EnumStato.Visual)
            If oCleDist.bUsaDataValBon Then
                Do
                    strDataVal = oApp.InputBoxNew(oApp.Tr(Me, 128891139495013914, "Inserisci la data di valuta:"), strDataVal)
                    ' Non-empty text that is not a date only shows the error here. The Loop While
                    ' test then asks again, prefilled with the same text. An empty answer ends the
                    ' loop and sends an empty value date to GenMav.
                    If Not IsDate(strDataVal) And Not strDataVal = "" Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 128891139603971914, "La data inserita non è corretta!"))
                    End If
                Loop While Not (strDataVal = "" Or IsDate(strDataVal))
            Else
                strDataVal = ""
            End If
            ' There is no Finally, so the default cursor is restored both after the call and in
            ' the Catch block. Otherwise an exception from GenMav would leave the wait cursor
            ' showing.
            Me.Cursor = Cursors.WaitCursor
            If oCleDist.GenMav(edOperat.Text, edDistData.Text, strDataVal, sNomeFile) Then
                ' ChrW(124) is the pipe character, which wraps the file name inside the message
                ' text.
                oApp.MsgBoxInfo(oApp.Tr(Me, 128891139734457914, "Elaborazione completata. Creato il file " & ChrW(124) & sNomeFile & ChrW(124)))
                ' The file is shown only in IsBis mode, and only when the path built by
                ' GetNomeFile exists on disk.
                If IsBis() Then
                    If System.IO.File.Exists(GetNomeFile(sNomeFile)) Then
                        IS_ShowFileOnSbc(GetNomeFile(sNomeFile), True)
                    End If
                End If
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same save, generate and report sequence as tlbGenMav_ItemClick but asks for no
    ''' value date. The layout answer is passed to GenRid as bSepa.
    ''' </summary>
    Public Overridable Sub tlbGenRid_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGenRid.ItemClick
        Dim sNomeFile As String = ""
        Dim bSepa As Boolean = False
        Try
            If Not Salva() Then Exit Sub
            SetStato(EnumStato.Visual)
            ' Yes, the default, selects the SEPA layout (bSepa True). No selects the old layout.
            If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 130198283107761128, "Generazione RID secondo il tracciato SEPA (SI) o con il vecchio tracciato (NO)?")) = Windows.Forms.DialogResult.Yes Then
                bSepa = True
            End If

            Me.Cursor = Cursors.WaitCursor
            If oCleDist.GenRid(edOperat.Text, edDistData.Text, sNomeFile, bSepa) Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 128891139745065914, "Elaborazione completata. Creato il file " & ChrW(124) & sNomeFile & ChrW(124)))
                If IsBis() Then
                    If System.IO.File.Exists(GetNomeFile(sNomeFile)) Then
                        IS_ShowFileOnSbc(GetNomeFile(sNomeFile), True)
                    End If
                End If
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Value 'A' shows edEsaltro, fills it from tb_escomp of the first dttAnaz row, and checks that
    ''' code with ValCodiceDb only when it is nonzero. Any other value hides the field and sets it
    ''' to 0. If dttAnaz has rows, it then checks tb_escomp for 'C' and tb_escompp for every other
    ''' value.
    ''' </summary>
    Public Overridable Sub cbEscomp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEscomp.SelectedIndexChanged
        Dim strDescr As String = ""
        Try
            If Me.cbEscomp.SelectedValue.ToString = "A" Then
                edEsaltro.Visible = True
                edEsaltro.Text = oCleDist.dttAnaz.Rows(0)("tb_escomp").ToString
                If CLN__STD.NTSCInt(edEsaltro.Text) <> 0 Then
                    oMenu.ValCodiceDb(edEsaltro.Text, DittaCorrente, "TABESCO", "N", strDescr)
                End If
            Else
                edEsaltro.Visible = False
                edEsaltro.Text = "0"
                If oCleDist.dttAnaz.Rows.Count > 0 Then
                    If Me.cbEscomp.SelectedValue.ToString = "C" Then
                        oMenu.ValCodiceDb(oCleDist.dttAnaz.Rows(0)("tb_escomp").ToString, DittaCorrente, "TABESCO", "N", strDescr)
                    Else
                        oMenu.ValCodiceDb(oCleDist.dttAnaz.Rows(0)("tb_escompp").ToString, DittaCorrente, "TABESCO", "N", strDescr)
                    End If
                End If
            End If
            ' When no document is open and none is being created, a change here clears edNumreg. A
            ' later Enter in edNumreg then starts a new document instead of opening one.
            If Not oCleDist.bOpen And Not oCleDist.bNew Then
                edNumreg.Text = "0"
            End If
        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing while edEsaltro is hidden, which happens for every selection except 'A'. A code
    ''' rejected by ValidaEsComp is replaced with OldEditValue. edNumreg is reset to 0 in both
    ''' cases, as it is when the exercise selection or the registration date changes.
    ''' </summary>
    Public Overridable Sub edEsaltro_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edEsaltro.Validated
        Dim strErr As String = ""
        Try
            If oCleDist Is Nothing Then Exit Sub
            If Not edEsaltro.Visible Then Exit Sub
            If Not oCleDist.ValidaEsComp(CLN__STD.NTSCInt(edEsaltro.Text), strErr) Then
                edEsaltro.Text = CLN__STD.NTSCStr(Me.edEsaltro.OldEditValue)
            End If
            edNumreg.Text = "0"
        Catch ex As Exception
            strErr = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Wired to Leave, not Validated. edNumreg is cleared only when the date text differs from
    ''' OldEditValue, so leaving the field without a change keeps the number.
    ''' </summary>
    Public Overridable Sub edDatreg_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edDatreg.Leave
        Try
            If edDatreg.Text <> Me.edDatreg.OldEditValue.ToString Then
                edNumreg.Text = "0"
            End If
        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Enter works as a shortcut. A positive number opens that registration through tlbApri, and 0
    ''' starts a new one through tlbNuovo. Each needs its toolbar item enabled and grRighe hidden.
    ''' After an open the number is still positive, so the second test fails and both actions never
    ''' run on one key press. A negative number triggers neither.
    ''' </summary>
    Public Overridable Sub edNumreg_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles edNumreg.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If CLN__STD.NTSCInt(edNumreg.Text) > 0 And tlbApri.Enabled And Not grRighe.Visible Then
                    tlbApri_ItemClick(tlbApri, Nothing)
                    NTSKeyDownEnterNotEmulateTabNow()
                End If
                If CLN__STD.NTSCInt(edNumreg.Text) = 0 And tlbNuovo.Enabled And Not grRighe.Visible Then
                    GctlSetVisEnab(edCausale, False)
                    tlbNuovo_ItemClick(tlbNuovo, Nothing)
                    NTSKeyDownEnterNotEmulateTabNow()
                End If
            End If
        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Edits the eight note lines held in the single row of dsDist's PNNOTE table through the
    ''' FRMCGPNN1 modal dialog. bHasChanged is set before the dialog opens, so it is set even when
    ''' the user cancels.
    ''' </summary>
    Public Overridable Sub cmdDescr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDescr.Click
        Dim dlg As FRMCGPNN1 = Nothing
        Try
            oCleDist.bHasChanged = True
            If Me.dsDist.Tables("PNNOTE").Rows.Count = 0 Then
                ' A missing row is created with the company, the registration date and number, and
                ' eight empty notes. The dialog and the copy-back below always read and write
                ' Rows(0).
                dsDist.Tables("PNNOTE").Rows.Add(dsDist.Tables("PNNOTE").NewRow())
                With Me.dsDist.Tables("PNNOTE").Rows(0)
                    .Item("codditt") = DittaCorrente
                    .Item("py_datreg") = CLN__STD.NTSCDate(edDatreg.Text)
                    .Item("py_numreg") = CLN__STD.NTSCInt(edNumreg.Text)
                    .Item("py_note_1") = ""
                    .Item("py_note_2") = ""
                    .Item("py_note_3") = ""
                    .Item("py_note_4") = ""
                    .Item("py_note_5") = ""
                    .Item("py_note_6") = ""
                    .Item("py_note_7") = ""
                    .Item("py_note_8") = ""
                End With
                ' AcceptChanges marks the new row as unchanged, and likewise for the edits copied
                ' back after bOk.
                dsDist.Tables("PNNOTE").AcceptChanges()
            End If

            dlg = CType(NTSNewFormModal("FRMCGPNN1"), FRMCGPNN1)
            dlg.Init(oMenu, Nothing, DittaCorrente, Nothing)
            dlg.edDescr1.Text = CLN__STD.NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_1"))
            dlg.edDescr2.Text = CLN__STD.NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_2"))
            dlg.edDescr3.Text = CLN__STD.NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_3"))
            dlg.edDescr4.Text = CLN__STD.NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_4"))
            dlg.edDescr5.Text = CLN__STD.NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_5"))
            dlg.edDescr6.Text = CLN__STD.NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_6"))
            dlg.edDescr7.Text = CLN__STD.NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_7"))
            dlg.edDescr8.Text = CLN__STD.NTSCStr(dsDist.Tables("PNNOTE").Rows(0).Item("py_note_8"))
            dlg.ShowDialog()
            ' Edited texts are copied back only when the dialog reports bOk. Cancelling leaves the
            ' row as it was.
            If dlg.bOk Then
                Me.dsDist.Tables("PNNOTE").Rows(0)("py_note_1") = dlg.edDescr1.Text
                Me.dsDist.Tables("PNNOTE").Rows(0)("py_note_2") = dlg.edDescr2.Text
                Me.dsDist.Tables("PNNOTE").Rows(0)("py_note_3") = dlg.edDescr3.Text
                Me.dsDist.Tables("PNNOTE").Rows(0)("py_note_4") = dlg.edDescr4.Text
                Me.dsDist.Tables("PNNOTE").Rows(0)("py_note_5") = dlg.edDescr5.Text
                Me.dsDist.Tables("PNNOTE").Rows(0)("py_note_6") = dlg.edDescr6.Text
                Me.dsDist.Tables("PNNOTE").Rows(0)("py_note_7") = dlg.edDescr7.Text
                Me.dsDist.Tables("PNNOTE").Rows(0)("py_note_8") = dlg.edDescr8.Text
                dsDist.Tables("PNNOTE").AcceptChanges()
            End If

            ' When all eight lines are blank after trimming, Delete followed by AcceptChanges
            ' removes the row from the table, and the next click recreates it. For example,
            ' cancelling the dialog right after the row was created also removes that row.
            With dsDist.Tables("PNNOTE").Rows(0)
                If (.Item("py_note_1").ToString.Trim = "" _
                        And .Item("py_note_2").ToString.Trim = "" _
                        And .Item("py_note_3").ToString.Trim = "" _
                        And .Item("py_note_4").ToString.Trim = "" _
                        And .Item("py_note_5").ToString.Trim = "" _
                        And .Item("py_note_6").ToString.Trim = "" _
                        And .Item("py_note_7").ToString.Trim = "" _
                        And .Item("py_note_8").ToString.Trim = "") Then
                    dsDist.Tables("PNNOTE").Rows(0).Delete()
                    dsDist.Tables("PNNOTE").AcceptChanges()
                End If
            End With
        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            ' The Finally block disposes the dialog even when an exception was raised while
            ' filling it or reading it back.
            If Not dlg Is Nothing Then
                dlg.Dispose()
            End If
            dlg = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Packs the context of the account in edContoSpese into a CLE__CLDP parameter object and opens
    ''' a child form. FRMCXPRIA opens when oCleDist.bCa2 is set; otherwise FRMCIGSPA opens, if the
    ''' company modules include PCGESCOSP. Nothing runs when edContoSpese is 0 or when an_flci of
    ''' the first dttContoSpese row is blank. bHasChanged is set only after both checks pass.
    ''' </summary>
    Public Overridable Sub cmdCa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCa.Click
        Dim Ctrl As Control = Nothing
        Dim obj_CLDP As New CLE__CLDP
        Try
            If oCleDist Is Nothing Then Exit Sub
            Ctrl = NTSLastControlFocussed
            If CLN__STD.NTSCInt(Me.edContoSpese.Text) = 0 Then Exit Sub
            If oCleDist.dttContoSpese.Rows(0)("an_flci").ToString.Trim = "" Then Exit Sub
            oCleDist.bHasChanged = True
            obj_CLDP.ctlPar1 = dsDist
            obj_CLDP.strPar1 = Me.edContoSpese.Text
            obj_CLDP.strPar2 = Me.edConto.Text
            obj_CLDP.dPar1 = oCleDist.nEscompCorr
            obj_CLDP.dPar4 = oCleDist.nValuta
            obj_CLDP.dPar5 = CLN__STD.NTSCDec(Me.edCambio.Text)
            obj_CLDP.strPar4 = oCleDist.strDatiniAcc
            obj_CLDP.strPar5 = oCleDist.strDatfinAcc
            obj_CLDP.ctlPar2 = 2
            obj_CLDP.ctlPar3 = CLN__STD.NTSCDate(edDatreg.Text)
            obj_CLDP.ctlPar4 = oCleDist.lNumreg
            ' strOpen joins lIIttproesec and lIItttasks with a semicolon, for example "12;34".
            obj_CLDP.strOpen = oCleDist.lIIttproesec.ToString & ";" & oCleDist.lIItttasks.ToString
            ' strTipoScadenze 'A' reverses the side mapping. Under 'A', a negative total gives 'A'
            ' and any other total gives 'D'; under other types, negative gives 'D' and zero or
            ' positive gives 'A'. Amounts are always passed positive. For example, -150 under 'A'
            ' gives strPar3 'A' and dPar2 150, while under another type it gives 'D' and 150.
            ' dPar3 takes edTotContoSpeseV with the same sign flip only when nValuta is nonzero,
            ' and is 0 otherwise.
            If oCleDist.strTipoScadenze = "A" Then
                If CLN__STD.NTSCDec(Me.edTotContoSpese.Text) < 0 Then
                    obj_CLDP.strPar3 = "A"
                    obj_CLDP.dPar2 = CLN__STD.NTSCDec(Me.edTotContoSpese.Text) * -1
                    If oCleDist.nValuta <> 0 Then
                        obj_CLDP.dPar3 = CLN__STD.NTSCDec(Me.edTotContoSpeseV.Text) * -1
                    Else
                        obj_CLDP.dPar3 = 0
                    End If
                Else
                    obj_CLDP.strPar3 = "D"
                    obj_CLDP.dPar2 = CLN__STD.NTSCDec(Me.edTotContoSpese.Text)
                    If oCleDist.nValuta <> 0 Then
                        obj_CLDP.dPar3 = CLN__STD.NTSCDec(Me.edTotContoSpeseV.Text)
                    Else
                        obj_CLDP.dPar3 = 0
                    End If
                End If
            Else
                If CLN__STD.NTSCDec(Me.edTotContoSpese.Text) < 0 Then
                    obj_CLDP.strPar3 = "D"
                    obj_CLDP.dPar2 = CLN__STD.NTSCDec(Me.edTotContoSpese.Text) * -1
                    If oCleDist.nValuta <> 0 Then
                        obj_CLDP.dPar3 = CLN__STD.NTSCDec(Me.edTotContoSpeseV.Text) * -1
                    Else
                        obj_CLDP.dPar3 = 0
                    End If
                Else
                    obj_CLDP.strPar3 = "A"
                    obj_CLDP.dPar2 = CLN__STD.NTSCDec(Me.edTotContoSpese.Text)
                    If oCleDist.nValuta <> 0 Then
                        obj_CLDP.dPar3 = CLN__STD.NTSCDec(Me.edTotContoSpeseV.Text)
                    Else
                        obj_CLDP.dPar3 = 0
                    End If
                End If
            End If
            If Me.oCleDist.bCa2 Then
                ' With edNumreg 42, the parameter string becomes "PRIN;42;;0; ".
                obj_CLDP.strParam = "PRIN;" & CLN__STD.NTSCInt(Me.edNumreg.Text) & ";;0; "
                obj_CLDP.Ditta = DittaCorrente
                ' ctlPar5 takes the cause code from the first dttTabcauc row: tb_codcacad for side
                ' 'D' and tb_codcacaa for side 'A'.
                If obj_CLDP.strPar3 = "D" Then
                    obj_CLDP.ctlPar5 = NTSCInt(Me.oCleDist.dttTabcauc.Rows(0)("tb_codcacad"))
                    If CLN__STD.NTSCInt(obj_CLDP.ctlPar5) = 0 Then
                        obj_CLDP.ctlPar5 = NTSCInt(Me.oCleDist.dttTabcauc.Rows(0)("tb_codcacad"))
                    End If
                Else
                    obj_CLDP.ctlPar5 = NTSCInt(Me.oCleDist.dttTabcauc.Rows(0)("tb_codcacaa"))
                    If CLN__STD.NTSCInt(obj_CLDP.ctlPar5) = 0 Then
                        obj_CLDP.ctlPar5 = NTSCInt(Me.oCleDist.dttTabcauc.Rows(0)("tb_codcacaa"))
                    End If
                End If
                oMenu.RunChild("SytaVan", "FRMCXPRIA", "", DittaCorrente, "", "BNCXPRIA", obj_CLDP, "", True, True)
            Else
                ' The result of ModuliDittaDitt is combined with the PCGESCOSP flag by a bitwise
                ' And, so FRMCIGSPA opens only when that bit is present.
                If oMenu.ModuliDittaDitt(DittaCorrente) And CLE__MENU.PCModuliCont.PCGESCOSP Then
                    oMenu.RunChild("SytaVan", "FRMCIGSPA", "", DittaCorrente, "", "BNCIGSPA", obj_CLDP, "", True, True)
                End If
            End If
        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as tlbGenMav_ItemClick, but it calls GenAbiBonifRiba. The value date is not asked
    ''' when strDistTipo is '2' and strTipoScadenze is 'A', even if bUsaDataValBon is set, and an
    ''' empty value date is then passed.
    ''' </summary>
    Public Overridable Sub cmdGenAbi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenAbi.Click
        Dim sNomeFile As String = ""
        Dim strDataVal As String = ""
        Try
            If Not Salva() Then Exit Sub
            SetStato(EnumStato.Visual)
            If oCleDist.bUsaDataValBon And Not (oCleDist.strDistTipo = "2" And oCleDist.strTipoScadenze = "A") Then
                Do
                    strDataVal = oApp.InputBoxNew(oApp.Tr(Me, 128891139506557914, "Inserisci la data di valuta:"), strDataVal)
                    If Not IsDate(strDataVal) And Not strDataVal = "" Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 128891139630803914, "La data inserita non è corretta!"))
                    End If
                Loop While Not (strDataVal = "" Or IsDate(strDataVal))
            Else
                strDataVal = ""
            End If
            Me.Cursor = Cursors.WaitCursor
            If oCleDist.GenAbiBonifRiba(edOperat.Text, edDistData.Text, strDataVal, sNomeFile) Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 128891139756453914, "Elaborazione completata. Creato il file " & ChrW(124) & sNomeFile & ChrW(124)))
                If IsBis() Then
                    If System.IO.File.Exists(GetNomeFile(sNomeFile)) Then
                        IS_ShowFileOnSbc(GetNomeFile(sNomeFile), True)
                    End If
                End If
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' SelezionaDeselezionaRighe receives 'S' here and 'N' in cmdDeselectAll_Click.
    ''' </summary>
    Public Overridable Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
        Try
            SelezionaDeselezionaRighe("S")

        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub cmdDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselectAll.Click
        Try
            SelezionaDeselezionaRighe("N")

        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Both value buttons share InputDate and are told apart by 1 here and 2 in
    ''' cmdContoSpeseValuta_Click. bHasChanged is set after the call, whatever was entered.
    ''' </summary>
    Public Overridable Sub cmdContoValuta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContoValuta.Click
        Try
            InputDate(1)
            oCleDist.bHasChanged = True
        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub cmdContoSpeseValuta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContoSpeseValuta.Click
        Try
            InputDate(2)
            oCleDist.bHasChanged = True
        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first and hooks textbox_Validating onto each control whose type
    ''' name contains NTSTEXTBOX, compared in upper case, so subclasses with that text in their name
    ''' match too. Each child is visited recursively. AddHandler adds a new subscription on every
    ''' call, so running this twice on the same tree makes the handler fire twice per validation.
    ''' </summary>
    Public Overridable Sub textBoxAddValidatingEvent(ByVal ctrlStart As Control)
        Dim i As Integer = 0
        Try
            For i = 0 To ctrlStart.Controls.Count - 1
                If ctrlStart.Controls(i).GetType.ToString.ToUpper.IndexOf("NTSTEXTBOX") > -1 Then
                    AddHandler CType(ctrlStart.Controls(i), NTSTextBox).Validating, AddressOf textbox_Validating
                End If
                If ctrlStart.Controls.Count > 0 Then
                    textBoxAddValidatingEvent(ctrlStart.Controls(i))
                End If
            Next
        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub textbox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            ' Both values go through NTSCStr before the comparison, so only a real change of text
            ' sets bHasChanged. The flag is never cleared here, and validation is never cancelled.
            If CLN__STD.NTSCStr(CType(sender, NTSTextBox).Text) <> CLN__STD.NTSCStr(DirectCast(sender, NTSTextBox).NTSOldValue) Then
                oCleDist.bHasChanged = True
            End If
        Catch ex As Exception
            Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region
End Class
