' Pairs a month name and number with a flag marking that month as blocked.
Namespace Dto
Public Class DTOMeses
	Public Sub New(ByVal nomeMes As String, ByVal nMes As Integer, ByVal mesBloqueado As Boolean)
		Me.NumMes = nMes
		Me.Mes = nomeMes
		Me.Bloqueado = mesBloqueado
	End Sub

	Public Property NumMes As Integer
	Public Property Mes As String
	Public Property Bloqueado As Boolean
End Class
End Namespace
