' Drives a horizontal menu of labels and announces which entry the user picked. On load, each
' label is tagged with its MenuItem value and wired to one shared click handler, and Projectos
' starts highlighted. A click recolours every label to the unselected style, highlights the
' clicked one, then publishes a MenuItemClicked message carrying SessionId and the tag's MenuItem.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms

Public Class BarraMenu

    Enum MenuItem
        Projectos = 0
        Accoes = 1
        Formandos = 2
        Formadores = 3
        ExecucaoFinanceira = 4
        MEFF = 5
        Documentos = 6
        Diversos = 7
        Sair = 8
    End Enum

    ''' <summary>
    ''' Both tab colours are transparent, so the selected entry differs from the others only by its
    ''' darker text colour.
    ''' </summary>
    Private NotSelectedColorForTab As Color = Color.Transparent
    Private NotSelectedColorForText As Color = Color.FromArgb(154, 154, 154)

    Private SelectedColorForTab As Color = Color.Transparent
    Private SelectedColorForText As Color = Color.FromArgb(58, 44, 77)

    Private Sub BarraMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblProjectos.Tag = MenuItem.Projectos
        LblAccoes.Tag = MenuItem.Accoes
        LblFormandos.Tag = MenuItem.Formandos
        LblFormadores.Tag = MenuItem.Formadores
        LblExecucaoFinanceira.Tag = MenuItem.ExecucaoFinanceira
        LblMEFF.Tag = MenuItem.MEFF
        LblDocumentos.Tag = MenuItem.Documentos
        LblDiversos.Tag = MenuItem.Diversos
        LblSair.Tag = MenuItem.Sair

        ' Only Labels that sit directly in TableLayoutPanel1 are wired, which is also the set that
        ' SelectMe recolours.
        For Each lbl As Control In TableLayoutPanel1.Controls
            If TypeOf lbl Is Label Then
                AddHandler lbl.Click, AddressOf LabelClickHandler
            End If
        Next

        SelectMe(LblProjectos)
    End Sub

    ''' <summary>
    ''' Resetting every label first leaves exactly one label highlighted in the panel.
    ''' </summary>
    Private Sub SelectMe(lbl As Label)
        For Each c As Control In TableLayoutPanel1.Controls
            If TypeOf c Is Label Then
                c.BackColor = NotSelectedColorForTab
                c.ForeColor = NotSelectedColorForText
            End If
        Next

        lbl.BackColor = SelectedColorForTab
        lbl.ForeColor = SelectedColorForText
    End Sub

    Private Sub LabelClickHandler(ByVal sender As Object, ByVal e As EventArgs)


        Dim lbl As Label = TryCast(sender, Label)
        If lbl IsNot Nothing Then
            SelectMe(lbl)
            ' The Tags set in Load supply this value. A Label with no Tag would convert to
            ' Projectos (0).
            Dim selectedItem As MenuItem = CType(lbl.Tag, MenuItem)
            MilaLia.Core.Bus.WeakReferenceBus.Instance.Publish(New Message.MenuItemClicked(SessionId, selectedItem))
        End If
    End Sub

End Class
