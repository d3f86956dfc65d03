' Grid-side helpers for the FRMCGDIST form that work on the SCADEN table of the shared dsDist data
' set. ColoraGriglia adds four integer colour columns and marks ABI and CAB codes whose lookup is
' empty or flagged. SelezionaDeselezionaRighe writes one sc_flsaldato value into every row. Both
' it and the CALCOLATOT entity event recompute totals through Calcolatotali and set
' oCleDist.bHasChanged. GetNomeFile cuts a file name out of a message text.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__APP
Imports SytaVan.CLDBO__DISTINTE
Imports System.Object
Partial Public Class FRMCGDIST
    Inherits FRM__CHIL

#Region " Dichiarazioni "

#End Region


    Public Overridable Function ColoraGriglia() As Boolean
        Dim vRow As DataRow
        Dim dtAbi As DataTable, dtCab As DataTable
        Dim strErr As String

        Try
            ' With no data set or no tables there is nothing to colour, so the call counts as
            ' successful.
            If dsDist Is Nothing Then Return True
            If dsDist.Tables.Count = 0 Then Return True
            ' The four colour columns are always added together, so checking only the ABI one
            ' shows that all of them exist.
            If Not dsDist.Tables("SCADEN").Columns.Contains("backcolor_sc_abi") Then
                dsDist.Tables("SCADEN").Columns.Add("backcolor_sc_abi", GetType(Integer))
                dsDist.Tables("SCADEN").Columns.Add("backcolor_sc_cab", GetType(Integer))
                dsDist.Tables("SCADEN").Columns.Add("backcolor_sc_banc1", GetType(Integer))
                dsDist.Tables("SCADEN").Columns.Add("backcolor_sc_banc2", GetType(Integer))
            End If
            ' CurrentRows leaves out deleted rows. Each row kept is reset to -1, meaning no
            ' colour, before it is checked again, so colours from an earlier call do not linger.
            Dim vRows() As DataRow = dsDist.Tables("SCADEN").Select("", "", DataViewRowState.CurrentRows)
            For i As Integer = 0 To vRows.Length - 1
                vRow = vRows(i)
                vRow("backcolor_sc_abi") = -1
                vRow("backcolor_sc_cab") = -1
                vRow("backcolor_sc_banc1") = -1
                vRow("backcolor_sc_banc2") = -1
                ' A zero or empty ABI is not looked up. Otherwise the code is searched for the
                ' current company, and an empty result or abiabichk equal to 1 paints both the ABI
                ' column and the first bank column salmon.
                If NTSCInt(vRow("sc_abi")) <> 0 Then
                    dtAbi = New DataTable()
                    oMenu.ValCodiceDb(CLN__STD.NTSCStr(vRow("sc_abi")), DittaCorrente, "ABI", "N", "", dtAbi)
                    If dtAbi.Rows.Count = 0 OrElse NTSCInt(dtAbi.Rows(0).Item("abiabichk")) = 1 Then 'di 5 cifre: colorare
                        vRow("backcolor_sc_abi") = System.Drawing.Color.Salmon.ToArgb()
                        vRow("backcolor_sc_banc1") = System.Drawing.Color.Salmon.ToArgb()
                    End If
                End If
                If NTSCInt(vRow("sc_cab")) <> 0 Then
                    dtCab = New DataTable()
                    ' The CAB lookup also passes the row's ABI, so the same CAB is judged per
                    ' bank. A hit paints the CAB column and the second bank column.
                    oMenu.ValCodiceDb(NTSCStr(vRow("sc_cab")), DittaCorrente, "CAB", "N", "", dtCab, NTSCStr(vRow("sc_abi")))
                    If dtCab.Rows.Count = 0 OrElse NTSCInt(dtCab.Rows(0).Item("abcabichk")) = 1 Then 'di 5 cifre: colorare
                        vRow("backcolor_sc_cab") = System.Drawing.Color.Salmon.ToArgb()
                        vRow("backcolor_sc_banc2") = System.Drawing.Color.Salmon.ToArgb()
                    End If
                End If
            Next
            ' Committing marks the colour writes as unchanged so they do not show as pending
            ' edits. It also commits any other pending change in SCADEN.
            dsDist.Tables("SCADEN").AcceptChanges()
            Return True
        Catch ex As Exception
            strErr = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

    Public Overridable Sub SelezionaDeselezionaRighe(ByVal strSel As String)
        Dim i As Integer
        Dim strErr As String
        Try
            ' strSel is written unchanged to every row of the table.
            For i = 0 To dsDist.Tables("SCADEN").Rows.Count - 1
                dsDist.Tables("SCADEN").Rows(i).Item("sc_flsaldato") = strSel
            Next
            ' AcceptChanges clears the row states, so the modification is recorded through
            ' bHasChanged after the totals are recalculated.
            dsDist.Tables("SCADEN").AcceptChanges()
            Calcolatotali()
            oCleDist.bHasChanged = True
        Catch ex As Exception
            strErr = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
        Dim arr() As String
        Dim i As Integer
        Dim sMsg As String
        Dim strErr As String

        ' Events not thrown for this form are ignored before the base handler runs.
        If Not IsMyThrowRemoteEvent() Then Return

        MyBase.GestisciEventiEntity(sender, e)

        Try
            'faccio qualcosa solo se il messaggio è significativo.
            If e.TipoEvento.Length < 10 Then Return
            'spezzo il messaggio strMsg in sottomessaggi

            arr = e.TipoEvento.Split("|"c)
            ' TipoEvento can carry several messages separated by "|". The first ten characters of
            ' each one identify the command, and every CALCOLATOT recalculates the totals and
            ' flags the entity as changed.
            For i = 0 To arr.Length - 1

                sMsg = arr(i).Substring(0, 10)

                If sMsg = "CALCOLATOT" Then
                    Calcolatotali()
                    oCleDist.bHasChanged = True
                End If
            Next i

        Catch ex As Exception
            strErr = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

#Region " Funzioni "

    Public Overridable Function GetNomeFile(ByVal strFile As String) As String
        Dim strNomeFile As String = strFile
        Dim ix As Integer = 0

        Try
            ' The search uses a lower-cased copy but cuts the original text. For example,
            ' "dati.txt e copiato in archivio" gives "dati.txt". Without the phrase, the input is
            ' returned as it is.
            ix = strFile.ToLower().IndexOf("e copiato in")
            If ix > -1 Then
                strNomeFile = strFile.Substring(0, ix).Trim()

                Return strNomeFile
            End If
        Catch ex As Exception
            Dim strErr As String = CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
        Return strNomeFile
    End Function

#End Region

End Class
