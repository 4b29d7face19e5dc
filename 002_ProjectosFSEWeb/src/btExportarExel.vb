' Adds an export button that, when clicked, opens a modal dialog for choosing what to export,
' unless the session user has a particular type. The report names it reports come from the
' button's tooltip and caption, and Print goes through the same click handler.
Imports System.ComponentModel

Public Class btExportarExel
    Implements IAmReportButton

    Public Sub New()
        MyBase.New()

        'Permite criar e isparsar controlos e inicializações no InitializeComponent
        InitializeComponent()

        'Acrescentar inicializações depois da InitializeComponent()

    End Sub

    Private Sub btExel_Click(sender As Object, e As EventArgs) Handles btExel.Click
        Dim lsession As UserSession = UserSession.GetFromSession()
        ' Users with TipoUtilizadorProgramaInovar set get no dialog, so the click does nothing for
        ' them.
        If lsession.TipoUtilizadorProgramaInovar Then Exit Sub

        Dim f As New J_EscolheMEFFParaExportar
        ' The form is populated before ShowDialog, so it is filled when it appears.
        f.PopulateForm()
        f.ShowDialog()
    End Sub

#Region "IAmReportButton"

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(btExel)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.btExel.Text
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Print raises the click event, so the same session check and dialog apply.
        Me.btExel.PerformClick()
    End Sub

#End Region

End Class
