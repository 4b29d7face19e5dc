' Shows the MEFF total minus the received total, with each value pushed in by a child control's
' PassaValorTotal event and the difference recomputed on every update.
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Web.Style

Public Class MenuMontantes


#Region " Constructors "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region


    Public Sub PopulateForm()

        Styler.ForceApply(Me)

        ' Handlers are attached before the children populate, so any total they raise while
        ' populating is caught.
        AddHandler MontantesMEFF1.PassaValorTotal, AddressOf RecebeMEFF
        AddHandler MontantesRecebidos1.PassaValorTotal, AddressOf RecebeMontanteRecebido

        MontantesRecebidos1.PopulateForm()
        MontantesMEFF1.PopulateForm()
        ' Shows the current difference even if no event fired; both fields start at zero, giving
        ' "0.00".
        Calcula()



    End Sub

    Dim valMEFF As Double
    Dim valMontanteRecebido As Double

    Private Sub RecebeMEFF(ByVal val As Double)

        valMEFF = val
        Calcula()

    End Sub
    Private Sub RecebeMontanteRecebido(ByVal val As Double)

        valMontanteRecebido = val
        Calcula()
    End Sub


    Private Sub Calcula()

        Dim dif = valMEFF - valMontanteRecebido
        ' For example, 150.5 minus 100 shows "50.50"; the result is negative when the received
        ' total is larger.
        txtReceber.Text = Format(dif, "0.00")
    End Sub


End Class
