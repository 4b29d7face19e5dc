' Message carrying one Projecto, set by the constructor and readable but not replaceable, with the
' source string handed to MessageBase.
Imports ProjectosFSE.DAL


Namespace Message

    Public Class ProjectoSaved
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
