' Message carrying a DAL.ResumoMontantesRubricaCollection plus the source string passed to
' MessageBase.
Imports ProjectosFSE.DAL

Namespace Message
    Public Class RubricaSaved
        Inherits MilaLia.Core.Bus.MessageBase


        Private _ResumoMontantesRubrica As DAL.ResumoMontantesRubricaCollection

        Public Sub New(source As String, Resumo As DAL.ResumoMontantesRubricaCollection)
            MyBase.New(source)
            _ResumoMontantesRubrica = Resumo
        End Sub


        ''' <summary>
        ''' Has a public setter, so a receiver can replace the collection and later readers of this
        ''' instance then see the new one.
        ''' </summary>
        Public Property ResumoMontantesRubrica() As DAL.ResumoMontantesRubricaCollection

            Get
                Return _ResumoMontantesRubrica
            End Get

            Set(value As DAL.ResumoMontantesRubricaCollection)
                _ResumoMontantesRubrica = value
            End Set

        End Property

    End Class

End Namespace
