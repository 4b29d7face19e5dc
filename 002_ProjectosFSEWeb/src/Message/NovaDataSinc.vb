' Message carrying a String value, Data, stored as given without parsing or checking, plus the
' source string passed to MessageBase.
Namespace Message
    Public Class NovaDataSinc
        Inherits MilaLia.Core.Bus.MessageBase


        Private _Data As String

        Public Sub New(source As String, Data As String)
            MyBase.New(source)
            _Data = Data
        End Sub

        Public ReadOnly Property Data() As String
            Get
                Return _Data
            End Get
        End Property

    End Class
End Namespace
