Option Strict Off
Option Explicit On

Partial Public Class FRMCGDIST_F
    Inherits SytaVan.FRM__CHIL

    ''' <summary>
    ''' Declared WithEvents so methods of this class can handle the column's events through Handles
    ''' clauses.
    ''' </summary>
    Public WithEvents sc_tiposeqrid As SytaVan.NTSGridColumn
    Public WithEvents sc_idmandrid As SytaVan.NTSGridColumn

    ''' <summary>
    ''' Returns the stored value as is, with no check or conversion on read.
    ''' </summary>
    Public ReadOnly Property Moduli() As Integer
        Get
            Return Moduli_P
        End Get
    End Property

    ''' <summary>
    ''' Read-only for callers: like Moduli, it passes ModuliExt_P back unchanged, so its value can
    ''' only change by setting that field inside the class.
    ''' </summary>
    Public ReadOnly Property ModuliExt() As Integer
        Get
            Return ModuliExt_P
        End Get
    End Property

    Public ReadOnly Property ModuliSup() As Integer
        Get
            Return ModuliSup_P
        End Get
    End Property

    ''' <summary>
    ''' Hands back ModuliSupExt_P with no conversion.
    ''' </summary>
    Public ReadOnly Property ModuliSupExt() As Integer
        Get
            Return ModuliSupExt_P
        End Get
    End Property

    Public ReadOnly Property ModuliPtn() As Integer
        Get
            Return ModuliPtn_P
        End Get
    End Property

    ''' <summary>
    ''' Like the other five properties, this one has only a getter, so ModuliPtnExt_P is the only
    ''' way its value changes.
    ''' </summary>
    Public ReadOnly Property ModuliPtnExt() As Integer
        Get
            Return ModuliPtnExt_P
        End Get
    End Property

End Class
