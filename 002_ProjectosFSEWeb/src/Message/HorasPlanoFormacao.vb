' Message carrying two Double values, ValorFCT and ValorSalaDesd, alongside the source string;
' both have public setters, so any receiver can overwrite them.
Namespace Message
    Public Class HorasPlanoFormacao
        Inherits MilaLia.Core.Bus.MessageBase

        Private _ValorFCT As Double
        Private _ValorSalaDesd As Double

        Public Sub New(source As String, ValorFCT As Double, ValorSalaDesd As Double)
            MyBase.New(source)
            _ValorFCT = ValorFCT
            _ValorSalaDesd = ValorSalaDesd
        End Sub

        ''' <summary>
        ''' Constructor values are only starting values; a receiver that sets ValorFCT changes what
        ''' later readers of this same instance see.
        ''' </summary>
        Public Property ValorFCT() As Double
            Get
                Return _ValorFCT
            End Get
            Set(value As Double)
                _ValorFCT = value
            End Set
        End Property

        Public Property ValorSalaDesd() As Double
            Get
                Return _ValorSalaDesd
            End Get
            Set(value As Double)
                _ValorSalaDesd = value
            End Set
        End Property


    End Class
End Namespace
