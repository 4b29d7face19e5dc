' Keeps a menu control with a print bar and an amounts list current. Load registers it for
' ProjectoChanged on a shared weak-reference bus. Each message calls React, which re-runs
' PopulateForm.
Imports MilaLia.Core.Bus
Imports ProjectosFSE.Web.Message

Public Class MenuMeff
    Inherits MilaLia.Core.Web.UserControlBase
    Implements IHandle(Of ProjectoChanged)

    Public Sub PopulateForm()
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

        BarraImpressoes1.PopulateForm({New FSE016})
        ListaMontantesMeff.PopulateForm()
    End Sub

    Public ReadOnly Property Identity As String Implements IHandle(Of ProjectoChanged).Identity
        Get
            ' The control reports its session ID as its handler identity on the bus.
            Return MyBase.SessionId
        End Get
    End Property

    Public Sub React(message As ProjectoChanged) Implements IHandle(Of ProjectoChanged).React
        PopulateForm()
    End Sub

    Private Sub MenuMeff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MilaLia.Core.Bus.WeakReferenceBus.Instance().Register(Of ProjectoChanged)(Me)
    End Sub
End Class
