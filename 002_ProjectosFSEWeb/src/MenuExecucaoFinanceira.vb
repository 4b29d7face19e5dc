' User control for the financial-execution menu. PopulateForm loads the print bar with the FSE015
' report button, refreshes the amounts menu and the per-rubric summary, then applies styling. On
' load it registers with the weak-reference bus, so each ProjectoChanged message reruns
' PopulateForm.
Imports MilaLia.Core
Imports ProjectosFSE.Web.Message


Public Class MenuExecucaoFinanceira
    Inherits MilaLia.Core.Web.UserControlBase
    Implements Bus.IHandle(Of ProjectoChanged)

    Public Sub PopulateForm()
        BarraImpressoes1.PopulateForm(New IAmReportButton() {
                                      New FSE015()
                                      })
        MenuMontantes1.PopulateForm()
        ResumoMontantesRubrica.PopulateForm()

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)


    End Sub


    ''' <summary>
    ''' The handler's identity on the bus is the session id.
    ''' </summary>
    Public ReadOnly Property Identity As String Implements Bus.IHandle(Of ProjectoChanged).Identity
        Get
            Return SessionId
        End Get
    End Property

    Public Sub React(message As ProjectoChanged) Implements Bus.IHandle(Of ProjectoChanged).React
        PopulateForm()

    End Sub

    Private Sub MenuExecucaoFinanceira_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Bus.WeakReferenceBus.Instance().Register(Me)
    End Sub

    Private Sub MenuExecucaoFinanceira_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ResumoMontantesRubrica.ManageLocations()

    End Sub
End Class
