''' <summary>
''' A child form that shows eight description text fields, with OK and Cancel buttons. The caller
''' first calls Init, which stores the menu, application, call parameters and company code, then
''' builds the controls. On Load, InitControls sets a translated caption on each field and runs the
''' dictionary scripts, and then GctlSetRoules is applied. Either button sets bOk and closes the
''' form, so the caller reads bOk after the form is gone to learn the user's choice.
''' </summary>
Public Class FRMCGPNN1
    Inherits SytaVan.FRM__CHIL

    Public oCallParams As CLE__CLDP
    ''' <summary>
    ''' True only after cmdOk and False after cmdAnnulla; closing the form any other way leaves
    ''' whatever value it already had.
    ''' </summary>
    Public bOk As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Only the base constructor: the controls are created by Init.
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Must run before the form loads, because Load uses oMenu, oApp and the controls created here;
    ''' it always returns True.
    ''' </summary>
    Public Overloads Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param
        ' An empty Ditta argument, the default, falls back to oApp.Ditta.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        GctlTipoDoc = ""
        Me.InitializeComponent()
        ' Taken after InitializeComponent, so the form cannot be resized smaller than its designed
        ' size.
        Me.MinimumSize = Me.Size

        Return True
    End Function

    Public Overloads Sub InitControls()

        Call InitControlsBeginEndInit(Me, False) 'Non eseguire in modalità Designer

        Try

            ' All eight fields get the same settings and differ only in the caption translated
            ' through oApp.Tr.
            edDescr1.NTSSetParam(oMenu, oApp.Tr(Me, 128230022917693065, "Descrizione 1"), 40, True)
            edDescr2.NTSSetParam(oMenu, oApp.Tr(Me, 128230022917849238, "Descrizione 2"), 40, True)
            edDescr3.NTSSetParam(oMenu, oApp.Tr(Me, 128230022918005411, "Descrizione 3"), 40, True)
            edDescr4.NTSSetParam(oMenu, oApp.Tr(Me, 128230022918161584, "Descrizione 4"), 40, True)
            edDescr5.NTSSetParam(oMenu, oApp.Tr(Me, 128230022918317757, "Descrizione 5"), 40, True)
            edDescr6.NTSSetParam(oMenu, oApp.Tr(Me, 128230022918473930, "Descrizione 6"), 40, True)
            edDescr7.NTSSetParam(oMenu, oApp.Tr(Me, 128230022918630103, "Descrizione 7"), 40, True)
            edDescr8.NTSSetParam(oMenu, oApp.Tr(Me, 128230022918786276, "Descrizione 8"), 40, True)

            'finita la gestione degli oggetti fissi, passa il controllo 
            'al dizionario che eseguirà gli script associati al gestione
            'degli oggetti del dizionario
            Me.NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception
            ' If any field setup fails, the remaining fields and the scripts are skipped, but the
            ' end-init call below still runs.
            Dim msg As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        Call InitControlsBeginEndInit(Me, True) 'Eseguire in modalità Designer

    End Sub

    Public Overridable Sub FRMCGPNN1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' Runs during Load, so it relies on Init having already set oMenu and oApp.
            Call InitControls()

            Call GctlSetRoules()

        Catch ex As Exception
            Dim msg As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click

        Try

            bOk = False
            Me.Close()

        Catch ex As Exception
            Dim msg As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        Try

            ' Set before Close so the value is already in place for any code that runs while the
            ' form closes.
            bOk = True
            Me.Close()

        Catch ex As Exception
            Dim msg As String = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


End Class
