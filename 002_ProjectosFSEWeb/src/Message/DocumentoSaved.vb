' Message carrying one Documento, fixed by the constructor and exposed read-only, together with
' the source string handed to MessageBase.
Imports ProjectosFSE.DAL


Namespace Message

    Public Class DocumentoSaved
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Documento As Documento

        Public Sub New(source As String, documento As Documento)
            MyBase.New(source)
            _Documento = documento
        End Sub


        Public ReadOnly Property Documento As Documento
            Get
                Return _Documento
            End Get
        End Property

    End Class

End Namespace
