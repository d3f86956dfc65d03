Imports System.Windows.Forms
Imports System.Drawing


Partial Public Class FRMCGDIST_F
    Inherits FRM__CHIL

    ''' <summary>
    ''' colora a mano per offrire un feedback all'utente
    ''' 
    ''' potremmo scriverlo su db ma poi non funziona il tasto annulla
    ''' </summary>
    ''' <remarks>MOLTO SEMPLICE: qualsiasi conto corrente non ha codice ABI e non ha codice ABI banc2, si colora di rosso 
    '''</remarks>
    Public Overridable Function ColoraGriglia() As Boolean
        Dim oRow As DataRow
        Dim errMessage As String

        Try

            If dsDist Is Nothing Then Return True

            If dsDist.Tables.Count = 0 Then Return True


            If Not dsDist.Tables("SCADEN").Columns.Contains("backcolor_sc_abi") Then

                dsDist.Tables("SCADEN").Columns.Add("backcolor_sc_abi", GetType(Integer))
                dsDist.Tables("SCADEN").Columns.Add("backcolor_sc_cab", GetType(Integer))
                dsDist.Tables("SCADEN").Columns.Add("backcolor_sc_banc1", GetType(Integer))
                dsDist.Tables("SCADEN").Columns.Add("backcolor_sc_banc2", GetType(Integer))

            End If

            'ciclo il dataset
            For Each oRow In dsDist.Tables("SCADEN").Select("", "", DataViewRowState.CurrentRows)


                'inizializza sempre
                oRow("backcolor_sc_abi") = -1
                ' Reset on every pass, so a code that has become valid loses its salmon color.
                oRow("backcolor_sc_cab") = -1
                oRow("backcolor_sc_banc1") = -1
                oRow("backcolor_sc_banc2") = -1


                'verifico solo se compilato
                If NTSCInt(oRow("sc_abi")) <> 0 Then
                    Dim dtAb As New DataTable
                    oMenu.ValCodiceDb(NTSCStr(oRow("sc_abi")), DittaCorrente, "ABI", "N", "", dtAb, "", "", "")
                    ' Flagged when the code is missing from the registry or its abiabichk is 1;
                    ' the bank cell is colored with it.
                    If dtAb.Rows.Count = 0 OrElse NTSCInt(dtAb.Rows(0)("abiabichk")) = 1 Then
                        oRow("backcolor_sc_abi") = Color.Salmon.ToArgb
                        oRow("backcolor_sc_banc1") = Color.Salmon.ToArgb
                    End If
                End If

                'verifico solo se compilato
                If NTSCInt(oRow("sc_cab")) <> 0 Then
                    Dim dtCab As New DataTable
                    ' The CAB is looked up under this row's ABI, so a CAB known only under another
                    ' ABI is flagged.
                    oMenu.ValCodiceDb(NTSCStr(oRow("sc_cab")), DittaCorrente, "CAB", "N", "", dtCab, NTSCStr(oRow("sc_abi")), "", "")
                    If dtCab.Rows.Count = 0 OrElse NTSCInt(dtCab.Rows(0)("abcabichk")) = 1 Then
                        oRow("backcolor_sc_cab") = Color.Salmon.ToArgb
                        oRow("backcolor_sc_banc2") = Color.Salmon.ToArgb
                    End If
                End If

            Next


            ' Marks every row of the table unchanged, including edits made before this call, so
            ' the color writes are never seen as pending changes.
            dsDist.Tables("SCADEN").AcceptChanges()


            Return True


        Catch ex As Exception
            ' After logging, the function returns False.
            errMessage = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Function


    Public Overridable Function GetNomeFile(strFile As String) As String
        'estraze il nome del file dal messaggio di conferma della creazione
        'estrae il primo nome file che trova prima della parole "e copiato in"

        Dim res As String
        Dim strTemp As String
        Dim myPos As Integer

        myPos = 0
        res = strFile
        Try
            strTemp = strFile.ToLower()
            ' The search uses the lowered copy, so the marker is found in any case.
            myPos = strTemp.IndexOf("e copiato in")
            If myPos > -1 Then
                ' Example: "C:\out.txt e copiato in D:\" gives "C:\out.txt"; without the marker
                ' the whole message is returned.
                res = strFile.Substring(0, myPos).Trim()
            End If


        Catch ex As Exception
            Dim err As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        Return res

    End Function


End Class
