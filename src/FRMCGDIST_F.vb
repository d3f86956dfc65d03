' Declares part of an MDI child form that inherits FRM__CHIL: its toolbar buttons and dock
' controls, fixed integer settings, and fields holding a CLECGDIST object, call parameters, a
' DataSet with its BindingSource, a description string and a counter. It also disposes its own
' component container before handing disposal to the base form.
#Region "Imports"

Imports System
Imports System.Data.SqlClient
Imports SytaVan.CLN__STR
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports SytaVan.CLE__CLDP
Imports SytaVan.CLE__CONSGUI
Imports SytaVan.CLN__CONS
Imports BENamespace
Imports System.Windows.Forms
Imports System.ComponentModel
Imports SytaVan.CLSREPORT
Imports SytaVan.CLE_CALCOLO

#End Region

Partial Public Class FRMCGDIST_F
    Inherits FRM__CHIL

#Region " Codice generato da Progetto "

  Public WithEvents NtsBarManager1 As NTSBarManager
  Public WithEvents tlbMain As NTSBar
  Public WithEvents tlbNuovo As NTSBarButtonItem
  Public WithEvents tlbSalva As NTSBarButtonItem
  Public WithEvents tlbCancella As NTSBarButtonItem
  Public WithEvents tlbRipristina As NTSBarButtonItem
  Public WithEvents tlbZoom As NTSBarButtonItem
  Public WithEvents tlbStampa As NTSBarButtonItem
  Public WithEvents tlbStampaVideo As NTSBarButtonItem
  Public WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
  Public WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
  Public WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
  Public WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
  Public WithEvents tlbGuida As NTSBarButtonItem
  Public WithEvents tlbEsci As NTSBarButtonItem
  Public WithEvents tlbStrumenti As NTSBarSubItem

#End Region

#Region " Costanti globali della form "
  ''' <summary>
  ''' These six values are set only by their initializers; no code here changes them.
  ''' </summary>
  Private Moduli_P As Integer = 37
    Private ModuliExt_P As Integer = 5120
    Private ModuliSup_P As Integer = 0
    Private ModuliSupExt_P As Integer = 0
    Private ModuliPtn_P As Integer = 0
    Private ModuliPtnExt_P As Integer = 0
#End Region

#Region "Proprietà oggetti interni"

  ' Form che contiene l'oggetto struttura
  Public oCleDist As CLECGDIST
  Public oCallParams As CLE__CLDP
  ''' <summary>
  ''' dsDist starts as Nothing, while dcDist is created when the form is built, so the BindingSource
  ''' exists before any DataSet is assigned.
  ''' </summary>
  Public dsDist As DataSet
  Public dcDist As New BindingSource
  Public strDescrDist As String = ""
  Public lMemnumpro As Integer = 0
#End Region

  ''' <summary>
  ''' This can stay Nothing, which is why Dispose checks it before use.
  ''' </summary>
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' The constructor body is empty, but the field initializers above still run when the form is
  ''' created.
  ''' </summary>
  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Managed components are released only when disposing is True; the base form's Dispose runs in
    ' both cases.
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

End Class
