' Base user control that holds one Projecto for derived controls to read and set. The property is
' hidden from the designer's property grid.
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.DAL
Imports System.ComponentModel

Public Class UserControlWithProjecto
    Inherits MilaLia.Core.Web.UserControlBase

    Private _ProjectoActivo As Projecto

    <Browsable(False)> _
    Public Property ProjectoActivo() As Projecto
        Get
            Return Me._ProjectoActivo
        End Get
        Set(ByVal value As Projecto)
            Me._ProjectoActivo = value
        End Set
    End Property

End Class
