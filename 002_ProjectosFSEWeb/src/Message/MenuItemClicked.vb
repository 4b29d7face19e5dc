' Message carrying one BarraMenu.MenuItem, given at construction and read through Item, plus the
' source string passed to MessageBase.
Namespace Message

    Public Class MenuItemClicked
        Inherits MilaLia.Core.Bus.MessageBase

        Private _Item As BarraMenu.MenuItem

        Public Sub New(source As String, item As BarraMenu.MenuItem)
            MyBase.New(source)
            _Item = item
        End Sub

        Public ReadOnly Property Item As BarraMenu.MenuItem
            Get
                Return _Item
            End Get
        End Property

    End Class

End Namespace
