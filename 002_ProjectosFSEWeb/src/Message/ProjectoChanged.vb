' Message carrying one Projecto, fixed at construction and exposed read-only, together with the
' source string passed to MessageBase.
Imports ProjectosFSE.DAL


Namespace Message
    Public Class ProjectoChanged
        Inherits MilaLia.Core.Bus.MessageBase


        Private _Projecto As Projecto

        Public Sub New(source As String, projecto As Projecto)
            MyBase.New(source)
            _Projecto = projecto
        End Sub

        Public ReadOnly Property Projecto As Projecto
            Get
                Return _Projecto
            End Get
        End Property

    End Class
End Namespace
