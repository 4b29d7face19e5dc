Imports Gizmox.WebGUI.Forms

Public Class J_EscolheDocPessoal
    Inherits MilaLia.Core.Web.FormBase

    ''' <summary>
    ''' InitializeComponent creates every control, so code using them must follow it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Permite criar e isparsar controlos e inicializações no InitializeComponent
        InitializeComponent()

        'Acrescentar inicializações depois da InitializeComponent()

    End Sub

End Class
