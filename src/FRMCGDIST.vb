' Declares the fields of a child form derived from FRM__CHIL: toolbar, dock and grid controls,
' integer module settings, a CLECGDIST object, call parameters and a DataSet with its
' BindingSource. The constructor only runs the base constructor, and Dispose releases the
' component container before the base cleanup.
Imports SytaVan.CLN__STR
Imports SytaVan.CLN__CNT
Partial Public Class FRMCGDIST
    Inherits FRM__CHIL

    ''' <summary>
    ''' WithEvents lets handler methods with Handles clauses attach to these controls' events.
    ''' </summary>
    Public WithEvents NtsBarManager1 As SytaVan.NTSBarManager
    Public WithEvents tlbMain As SytaVan.NTSBar
    Public WithEvents tlbNuovo As SytaVan.NTSBarButtonItem
    Public WithEvents tlbSalva As SytaVan.NTSBarButtonItem
    Public WithEvents tlbCancella As SytaVan.NTSBarButtonItem
    Public WithEvents tlbRipristina As SytaVan.NTSBarButtonItem
    Public WithEvents tlbZoom As SytaVan.NTSBarButtonItem
    Public WithEvents tlbStampa As SytaVan.NTSBarButtonItem
    Public WithEvents tlbStampaVideo As SytaVan.NTSBarButtonItem
    Public WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Public WithEvents tlbGuida As SytaVan.NTSBarButtonItem
    Public WithEvents tlbEsci As SytaVan.NTSBarButtonItem
    Public WithEvents tlbStrumenti As SytaVan.NTSBarSubItem
    Public WithEvents sc_riferimpa As SytaVan.NTSGridColumn
    Public WithEvents cmdDeselectAll As SytaVan.NTSButton

    ''' <summary>
    ''' Dim at class level makes these six fields private, with fixed starting values; the last four
    ''' start at zero.
    ''' </summary>
    Dim Moduli_P As Integer = 37
    Dim ModuliExt_P As Integer = 5120
    Dim ModuliSup_P As Integer = 0
    Dim ModuliSupExt_P As Integer = 0
    Dim ModuliPtn_P As Integer = 0
    Dim ModuliPtnExt_P As Integer = 0

    ''' <summary>
    ''' Neither object is created here, so both stay Nothing until assigned.
    ''' </summary>
    Public oCleDist As CLECGDIST
    'C.L. DP
    Public oCallParams As CLE__CLDP

    ''' <summary>
    ''' dcDist exists as soon as the form does, but dsDist stays Nothing until a DataSet is
    ''' assigned.
    ''' </summary>
    Public dsDist As DataSet
    Public dcDist As New BindingSource

    Public strDescrDist As String = ""
    Public lMemnumpro As Integer = 0

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call, and only when one exists;
        ' the base Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
