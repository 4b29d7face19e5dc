' Message carrying one Documento, given at construction and readable but not replaceable
' afterwards, with the source string passed to MessageBase.
Imports ProjectosFSE.DAL

Namespace Message

    Public Class DocumentoApagado
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Documento As Documento

        Public Sub New(source As String, Doc As Documento)
            MyBase.New(source)
            _Documento = Doc
        End Sub


        Public ReadOnly Property Documento As Documento
            Get
                Return _Documento
            End Get
        End Property

    End Class

End Namespace
