Imports System.Data.SqlClient
Imports SytaVan.CPar
Imports SytaVan.CUtility
Imports System.Math
Imports SytaVan.CApplicazioneWinForm

Partial Public Class FRMCGDIST
    Inherits FRM__CHIL

    ''' <summary>
    ''' Read-only, so code outside the class can read Moduli_P but only members of this partial
    ''' class can change it; each Get returns the field's value at the time of the call.
    ''' </summary>
    Public ReadOnly Property Moduli() As Integer
        Get
            Return Moduli_P
        End Get
    End Property

    ''' <summary>
    ''' Same read-only pattern as Moduli, over ModuliExt_P.
    ''' </summary>
    Public ReadOnly Property ModuliExt() As Integer
        Get
            Return ModuliExt_P
        End Get
    End Property

    ''' <summary>
    ''' Exposes ModuliSup_P without a setter.
    ''' </summary>
    Public ReadOnly Property ModuliSup() As Integer
        Get
            Return ModuliSup_P
        End Get
    End Property

    Public ReadOnly Property ModuliSupExt() As Integer
        Get
            Return ModuliSupExt_P
        End Get
    End Property

    ''' <summary>
    ''' Exposes ModuliPtn_P without a setter.
    ''' </summary>
    Public ReadOnly Property ModuliPtn() As Integer
        Get
            Return ModuliPtn_P
        End Get
    End Property

    Public ReadOnly Property ModuliPtnExt() As Integer
        Get
            Return ModuliPtnExt_P
        End Get
    End Property

End Class
