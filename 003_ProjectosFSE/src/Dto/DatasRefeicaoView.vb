' Holds one meal entry: the process number, the meal's date and its price. The constructor sets
' all three, and the properties allow later changes.
Imports System

Namespace Dto
Public Class DatasRefeicaoView
    Private _NumProcesso As Integer
    ''' <summary>
    ''' A full DateTime, so any time-of-day part the caller passes is kept. Comparing two entries
    ''' for the same day can then fail.
    ''' </summary>
    Private _DataDaRefeicao As DateTime
    ''' <summary>
    ''' Stored as Double, so summed prices follow binary floating-point rounding rather than exact
    ''' decimal cents.
    ''' </summary>
    Private _Preco As Double
    Public Property NumProcesso As Integer
        Get
            Return _NumProcesso
        End Get
        Set(value As Integer)
            _NumProcesso = value
        End Set
    End Property

    Public Property DataDaRefeicao As DateTime
        Get
            Return _DataDaRefeicao
        End Get
        Set(value As DateTime)
            _DataDaRefeicao = value
        End Set
    End Property

    Public Property Preco As Double
        Get
            Return _Preco
        End Get
        Set(value As Double)
            _Preco = value
        End Set
    End Property

   

    Public Sub New(numProcesso As Integer, dataDaRefeicao As DateTime, preco As Double)

        _NumProcesso = numProcesso
        _DataDaRefeicao = dataDaRefeicao
        _Preco = preco
    End Sub
End Class
End Namespace
