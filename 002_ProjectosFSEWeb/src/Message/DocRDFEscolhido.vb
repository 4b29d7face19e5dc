' Message carrying one Dto.DocumentosRDFView, set once by the constructor and read through
' Documento, plus the source string passed to MessageBase.
Imports ProjectosFSE.Dto
Namespace Message
    Public Class DocRDFEscolhido
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Documento As Dto.DocumentosRDFView

        Public Sub New(source As String, Doc As Dto.DocumentosRDFView)
            MyBase.New(source)
            _Documento = Doc
        End Sub

        Public ReadOnly Property Documento() As Dto.DocumentosRDFView
            Get
                Return _Documento
            End Get
        End Property

    End Class
End Namespace
