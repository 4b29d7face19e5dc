' Groups a list of MEFF entries, each a Valor with an ID, under one rubric name and key. The
' constructor stores the given list reference itself, so later changes the caller makes to that
' list are visible here.
Namespace Dto
    Public Class MEFFView
        Public Property Rubrica As String
        Public Property Pk_Rubrica As Integer
        Public Property lMeffs As List(Of MEFF)

        Public Sub New(ByVal Rubrica As String, ByVal Pk_Rubrica As Integer, ByVal lMEFFs As List(Of MEFF))
            Me.Rubrica = Rubrica
            Me.Pk_Rubrica = Pk_Rubrica
            Me.lMeffs = lMEFFs
        End Sub
        Public Class MEFF
            Public Property Valor As Double
            Public Property ID As Integer
        End Class
    End Class
End Namespace
