' Message carrying one Medida, set by the constructor and exposed read-only, with the source
' string passed to MessageBase.
Imports ProjectosFSE.DAL


Namespace Message
    Public Class MedidaChanged
        Inherits MilaLia.Core.Bus.MessageBase


        Private _Medida As Medida

        Public Sub New(source As String, medida As Medida)
            MyBase.New(source)
            _Medida = medida
        End Sub

        Public ReadOnly Property Medida As Medida
            Get
                Return _Medida
            End Get
        End Property

    End Class
End Namespace
