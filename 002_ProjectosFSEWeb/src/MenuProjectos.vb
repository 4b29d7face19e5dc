' Holds the project menus. PopulateForm refills the measures menu and reapplies styling. Picking a
' project in ListaProjectos1 fills ListaCursos1 with that project's courses.
Imports ProjectosFSE.DAL

Public Class MenuProjectos
    Inherits MilaLia.Core.Web.UserControlBase

    Public Sub PopulateForm()
        MenuMedidas1.PopulateForm()

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    End Sub


  
    Private Sub MenuProjectos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler ListaProjectos1.ProjetoSelecionado, AddressOf FillCursos

    End Sub

    Private Sub FillCursos(p As ProjectosFSE.DAL.Projecto)
        ListaCursos1.PopulateForm(p)
    End Sub
End Class
