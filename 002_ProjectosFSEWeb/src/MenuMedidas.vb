' A menu control in which each button picks one Medida by its abbreviation from a list loaded once
' per PopulateForm call. Every pick runs the same three steps: highlight the clicked button, store
' the Medida in SessionData, and publish a MedidaChanged message carrying this control's SessionId
' on the WeakReferenceBus. PopulateForm must run before any button click, because the click
' handlers search _medidas and fail while it is still Nothing.
Imports MilaLia.Core.Web.Style
Imports System.Web
Imports MilaLia.Core.Bus
Imports ProjectosFSE.Domain
Imports System.ServiceModel
Imports MilaLia.Core.Web
Imports MilaLia.Core
Imports System.Drawing
Imports ProjectosFSE.DAL
Imports MilaLia.Core.Dal
Imports MilaLia
Imports Gizmox.WebGUI.Forms
Public Class MenuMedidas
    Inherits UserControlBase

    ''' <summary>
    ''' Filled only by PopulateForm; every click handler searches this list by Abreviatura.
    ''' </summary>
    Private _medidas As List(Of ProjectosFSE.DAL.Medida)

    ''' <summary>
    ''' Both button back colors are white, so a selected button differs from the others only by its
    ''' text color.
    ''' </summary>
    Private NotSelectedColorForButton As Color = Color.White
    Private NotSelectedColorForText As Color = Color.Gray
    Private SelectedColorForButton As Color = Color.White
    Private SelectedColorForText As Color = Color.FromArgb(58, 44, 77)

    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub PopulateForm()



        ' Reloads the whole collection on each call, replacing any earlier list.
        _medidas = (New ProjectosFSE.DAL.MedidaCollection()).Load().GetList()
        ' EP is the default pick; List.Find returns Nothing when no entry has that abbreviation.
        Dim Medida As DAL.Medida = _medidas.Find(Function(x) x.Abreviatura = "EP")
        ' btnEP is passed as the sender, so it is highlighted just as if it had been clicked.
        LabelClickHandler(btnEP, Nothing)


        ProjectosFSE.Web.SessionData.ActulizaMedida(Medida)
        ' The default Medida is announced like a click, so listeners start out in the same state
        ' as the session.
        WeakReferenceBus.Instance().Publish(Of ProjectosFSE.Web.Message.MedidaChanged)(New Message.MedidaChanged(SessionId, Medida))

        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    End Sub

    Private Sub btnEP_Click(sender As Object, e As EventArgs) Handles btnEP.Click
        ' If no Medida matches "EP", Nothing is stored and published unchanged.
        Dim Medida As DAL.Medida = _medidas.Find(Function(x) x.Abreviatura = "EP")
        LabelClickHandler(sender, e)
        ProjectosFSE.Web.SessionData.ActulizaMedida(Medida)
        WeakReferenceBus.Instance().Publish(Of ProjectosFSE.Web.Message.MedidaChanged)(New Message.MedidaChanged(SessionId, Medida))
    End Sub

    Private Sub btnCEF_Click(sender As Object, e As EventArgs) Handles btnCEF.Click
        Dim Medida As DAL.Medida = _medidas.Find(Function(x) x.Abreviatura = "CEF")
        LabelClickHandler(sender, e)
        ProjectosFSE.Web.SessionData.ActulizaMedida(Medida)
        WeakReferenceBus.Instance().Publish(Of ProjectosFSE.Web.Message.MedidaChanged)(New Message.MedidaChanged(SessionId, Medida))
    End Sub

    Private Sub btnVoc_Click(sender As Object, e As EventArgs) Handles btnVoc.Click
        Dim Medida As DAL.Medida = _medidas.Find(Function(x) x.Abreviatura = "VOC")
        LabelClickHandler(sender, e)
        ProjectosFSE.Web.SessionData.ActulizaMedida(Medida)
        WeakReferenceBus.Instance().Publish(Of ProjectosFSE.Web.Message.MedidaChanged)(New Message.MedidaChanged(SessionId, Medida))
    End Sub

    Private Sub btnEFA_E_Click(sender As Object, e As EventArgs) Handles btnEFA_E.Click
        Dim Medida As DAL.Medida = _medidas.Find(Function(x) x.Abreviatura = "EFA-E")
        LabelClickHandler(sender, e)
        ProjectosFSE.Web.SessionData.ActulizaMedida(Medida)
        WeakReferenceBus.Instance().Publish(Of ProjectosFSE.Web.Message.MedidaChanged)(New Message.MedidaChanged(SessionId, Medida))
    End Sub

    Private Sub btnEFA_P_Click(sender As Object, e As EventArgs) Handles btnEFA_P.Click
        Dim Medida As DAL.Medida = _medidas.Find(Function(x) x.Abreviatura = "EFA-P")
        LabelClickHandler(sender, e)
        ProjectosFSE.Web.SessionData.ActulizaMedida(Medida)
        WeakReferenceBus.Instance().Publish(Of ProjectosFSE.Web.Message.MedidaChanged)(New Message.MedidaChanged(SessionId, Medida))
    End Sub

    Private Sub btnFM_Click(sender As Object, e As EventArgs) Handles btnFM.Click
        Dim Medida As DAL.Medida = _medidas.Find(Function(x) x.Abreviatura = "FM")
        LabelClickHandler(sender, e)
        ProjectosFSE.Web.SessionData.ActulizaMedida(Medida)
        WeakReferenceBus.Instance().Publish(Of ProjectosFSE.Web.Message.MedidaChanged)(New Message.MedidaChanged(SessionId, Medida))
    End Sub



    ''' <summary>
    ''' Resets every button, then marks one, so exactly one button in the panel looks selected
    ''' afterward.
    ''' </summary>
    Private Sub SelectMe(lbl As Button)

        ' Only direct children of TableLayoutPanel1 are reset; a button placed elsewhere would
        ' keep its selected colors.
        For Each ct As Control In TableLayoutPanel1.Controls
            If TypeOf ct Is Button Then
                ct.BackColor = NotSelectedColorForButton
                ct.ForeColor = NotSelectedColorForText
            End If

        Next

        lbl.BackColor = SelectedColorForButton
        lbl.ForeColor = SelectedColorForText
    End Sub
    Private Sub LabelClickHandler(sender As Object, e As EventArgs)
        ' If the sender is not a Button, TryCast yields Nothing and the highlight stays as it was.
        Dim lbl As Button = TryCast(sender, Button)

        If Not lbl Is Nothing Then
            SelectMe(lbl)
        End If
    End Sub

    Private Sub BarraMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Uses the same pattern as the other buttons, here with the "RVC" abbreviation.
    ''' </summary>
    Private Sub btRVC_Click(sender As Object, e As EventArgs) Handles btRVC.Click
        Dim Medida As DAL.Medida = _medidas.Find(Function(x) x.Abreviatura = "RVC")
        LabelClickHandler(sender, e)
        ProjectosFSE.Web.SessionData.ActulizaMedida(Medida)
        WeakReferenceBus.Instance().Publish(Of ProjectosFSE.Web.Message.MedidaChanged)(New Message.MedidaChanged(SessionId, Medida))
    End Sub

End Class
