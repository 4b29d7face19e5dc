' Shows the disciplines of one action in a grid with a second, grouped header row, and writes
' three rows of totals under it: every discipline, then those whose TP converts to 1, then those
' whose TP converts to 2. populateform is the entry point. It stores the action and the session's
' current measure in shared fields, then calls PreencheDGAccao, which rebuilds the headers,
' reloads the rows from AccoesServices, sums the hours, fills the labels and publishes a
' HorasPlanoFormacao message on WeakReferenceBus. The insert, edit and delete actions each finish
' by running that same reload, through populateform or PreencheDGAccao. ManageLocations runs on
' load and on every resize, and lines the total labels up under the grid's columns.
Imports MilaLia.Core.Bus
Imports ProjectosFSE.DAL
Imports ProjectosFSE.Dto
Imports ProjectosFSE.Web.Message

''' <summary>
''' Every handler below reads _accao and _medida, so populateform must have run at least once before
''' the grid or buttons are used.
''' </summary>
Public Class TabCaracterizacao
    Inherits MilaLia.Core.Web.UserControlBase

    ''' <summary>
    ''' Measure read from SessionData in populateform. It decides whether the insert button is shown
    ''' and which title goes over the inserted-hours column pair.
    ''' </summary>
    Private _medida As Medida
    ''' <summary>
    ''' Action whose disciplines are listed. It is kept so that the insert dialog and RefreshCtrl
    ''' can reuse the same action without the caller passing it again.
    ''' </summary>
    Private _accao As Accao

    ''' <summary>
    ''' Entry point for showing an action. With ac = Nothing the grid is emptied. With no active
    ''' project the grid is left exactly as it was, but the fields and button visibility are still
    ''' updated first.
    ''' </summary>
    Public Sub populateform(ac As Accao)

        ' Read from the session on every call, so a change of measure between calls shows up in
        ' the button visibility and header titles.
        _medida = SessionData.MedidaCorrente
        _accao = ac

        ' The button is made visible first and then possibly hidden again, so each call starts
        ' from the same state and a hide from an earlier call does not stick.
        Me.CmdInserirDadosAccao.Visible = True

        ' Measure 1 together with the application's TemProfissional flag hides the insert button.
        ' The two conditions must both hold.
        If _medida.Pk_Medida = 1 AndAlso ApplicationHelper.GetFromApplication.TemProfissional Then
            Me.CmdInserirDadosAccao.Visible = False
        End If

        ' Same rule for measure 2 with TemCEF. The two checks are independent, and measures other
        ' than 1 and 2 always keep the button visible.
        If _medida.Pk_Medida = 2 AndAlso ApplicationHelper.GetFromApplication.TemCEF Then
            Me.CmdInserirDadosAccao.Visible = False
        End If

        ' This return happens after _accao has already been replaced, so later clicks work on the
        ' new action even though the grid still shows the old rows.
        If SessionData.ProjectoActivo Is Nothing Then
            Return
        End If

        ' A null action clears the grid but leaves the total labels with whatever text they last
        ' had.
        If ac Is Nothing Then
            DGAccao.Clear()
            Return
        End If

        'preenche as disciplinas
        PreencheDGAccao()

        'apply style
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)

    End Sub

    ''' <summary>
    ''' Adiciona uma 2ª linha de cabeçalho de colunas, para agrupar colunas
    ''' </summary>
    Private Sub AddExtendedHeaders()

        ' Column-group title over the inserted-hours pair. The default covers measure 1 and every
        ' measure not listed. Measures 4 and 9 both map to the same EFA title, and the last
        ' matching If wins.
        Dim strDescontinuo = "Inserido Profissional"

        If _medida.Pk_Medida = 2 Then strDescontinuo = "Inserido CEF"
        If _medida.Pk_Medida = 4 Then strDescontinuo = "Inserido EFA"
        If _medida.Pk_Medida = 9 Then strDescontinuo = "Inserido EFA"

        ' create new headers object
        Dim headers As New List(Of DataGridViewExtenderizer.Header)

        ' Add extended headers
        headers.Add(New DataGridViewExtenderizer.Header With {
                    .Title = "", .ColSpan = 2, .StartIndex = col1.Index})
        ' Each header spans two grid columns starting at the given column index, so the groups
        ' assume col3..col12 sit in adjacent pairs in that order.
        headers.Add(New DataGridViewExtenderizer.Header With {
                    .Title = "Aprovado", .ColSpan = 2, .StartIndex = col3.Index})
        headers.Add(New DataGridViewExtenderizer.Header With {
                    .Title = strDescontinuo, .ColSpan = 2, .StartIndex = col5.Index})
        ' The two year groups take their titles from _accao.Ano, so this method needs a non-null
        ' _accao. PreencheDGAccao checks for that before calling it. For example, Ano = 2020 gives
        ' the titles "2020" over col7/col8 and "2021" over col9/col10.
        headers.Add(New DataGridViewExtenderizer.Header With {
                    .Title = CStr(_accao.Ano), .ColSpan = 2, .StartIndex = col7.Index})
        headers.Add(New DataGridViewExtenderizer.Header With {
                    .Title = CStr(_accao.Ano + 1), .ColSpan = 2, .StartIndex = col9.Index})
        headers.Add(New DataGridViewExtenderizer.Header With {
                    .Title = "Realizado Total", .ColSpan = 2, .StartIndex = col11.Index})
        ' A one-column empty header over colScroll keeps the extended row as wide as the real
        ' columns, including the scroll column.
        headers.Add(New DataGridViewExtenderizer.Header With {
                    .Title = "", .ColSpan = 1, .StartIndex = colScroll.Index})

        ' extend
        DataGridViewExtenderizer.Extend(DGAccao, headers)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and every total from the stored disciplines. The dialogs and the delete
    ''' path call this directly as well, so it must stay callable at any time after populateform has
    ''' set _accao.
    ''' </summary>
    Private Sub PreencheDGAccao()
        ' A grid with no columns yet has no col indexes to hang headers on, and a null action has
        ' no Ano or Pk_Accao. Either case leaves everything untouched.
        If _accao Is Nothing OrElse DGAccao.Columns.Count = 0 Then
            Return
        End If

        ' Headers are rebuilt on every fill, so a change of _medida or _accao.Ano between fills
        ' shows up in the titles.
        Me.AddExtendedHeaders()

        'clear no need to force paint
        DGAccao.Clear()

        ' Whole-number counters used only for the published HorasPlanoFormacao message. They are
        ' filled for every discipline, unlike the gated label totals below.
        Dim totalHorasProfissional As Integer = 0
        Dim totalCEF As Integer = 0
        Dim totalEfaEb234 As Integer = 0

        ' Totals across all disciplines for the Aprovado pair, with the first-T and first-P
        ' breakdown kept beside them. "desd" variables carry the Desdobrado counterpart of each
        ' Normal value.
        Dim totalaprovado As Double = 0
        Dim totaldisc1norm As Double = 0
        Dim totaldisc2norm As Double = 0
        Dim totalaprovadodesd As Double = 0
        Dim totaldisc1des As Double = 0
        Dim totaldisc2des As Double = 0

        ' Inserted-hours totals. The names containing "t1sem"/"t2sem" hold the TP=1 and TP=2
        ' shares, not semester figures.
        Dim totalprofissional As Double = 0
        Dim totaldiscproft1sem As Double = 0
        Dim totaldiscproft2sem As Double = 0
        Dim totalprofissionaldesd As Double = 0
        Dim totaldiscproft1semdesd As Double = 0
        Dim totaldiscproft2semdesd As Double = 0

        ' Totals for Normal1Semestre/Desdobrado1Semestre. The overall sum goes to the "anterior"
        ' names, the TP=1 share to totaldisc1asem* and the TP=2 share to totaluasprof1anterior*.
        Dim totalanterior As Double = 0
        Dim totaldisc1asem As Double = 0
        Dim totaluasprof1anterior As Double = 0
        Dim totalantrioedesd As Double = 0
        Dim totaldisc1asemdesd As Double = 0
        Dim totaluasprof1anteriordesd As Double = 0

        ' Totals for Normal2Semestre/Desdobrado2Semestre, split in the same way: overall, TP=1
        ' share (totaldisc2asem*) and TP=2 share (totaluasprof2anterior*).
        Dim totalano2 As Double = 0
        Dim totaldisc2asem As Double = 0
        Dim totaluasprof2anterior As Double = 0
        Dim totalano2desd As Double = 0
        Dim totaldisc2asemdesd As Double = 0
        Dim totaluasprof2anteriordesd As Double = 0

        ' TotalNormal/TotalDesd sums. total/totaldesd are overall, total1/totaldesd1 are the TP=1
        ' share and total2/totaldesd2 the TP=2 share.
        Dim total As Double = 0
        Dim total1 As Double = 0
        Dim total2 As Double = 0
        Dim totaldesd As Double = 0
        Dim totaldesd1 As Double = 0
        Dim totaldesd2 As Double = 0

        ' Once-only flags for disciplines with LEGeral (Pp...) or LEEspecifica (Ep.../Ce...). They
        ' are shared by all TP branches, so for each column at most one LEGeral and one
        ' LEEspecifica value ever reaches the totals.
        Dim Ppaprov As Boolean = False
        Dim Epaprov As Boolean = False
        Dim Ppaprovdesd As Boolean = False
        Dim Epaprovdesd As Boolean = False

        ' Each flag covers one column. It turns True only when a non-zero value is added, so a
        ' zero value does not use up the slot.
        Dim Ppprof As Boolean = False
        Dim Ceprof As Boolean = False
        Dim Ppprofdesd As Boolean = False
        Dim Ceprofdesd As Boolean = False

        Dim Ppano1sem1 As Boolean = False
        Dim Ceano1sem1 As Boolean = False
        Dim Ppano1sem1desd As Boolean = False
        Dim Ceano1sem1desd As Boolean = False

        Dim Ppano1sem2 As Boolean = False
        Dim Ceano1sem2 As Boolean = False
        Dim Ppano1sem2desd As Boolean = False
        Dim Ceano1sem2desd As Boolean = False

        Dim Ppano1 As Boolean = False
        Dim Ceano1 As Boolean = False
        Dim Ppano1desd As Boolean = False
        Dim Ceano1desd As Boolean = False

        ' One pass over the action's disciplines, in the order the service returns them. That
        ' order decides which LEGeral or LEEspecifica discipline is counted, because only the
        ' first non-zero one per column is taken.
        For Each disc As DisciplinaDaAccao In (New AccoesServices).GetAllDisciplina(_accao.Pk_Accao)
            Dim ofertaCurricular = disc.Fk_OfertaCurricular

            ' TP=1 branch. Values go to the overall totals and to the T breakdown.
            If CDbl(disc.TP) = 1 Then
                ' Disciplines with LEGeral count once per column across the whole action. For
                ' example, LEGeral disciplines with NormalAprovado 30 then 20 add only 30 to
                ' totalaprovado and totaldisc1norm, while the grid row still shows 20.
                If disc.LEGeral Then
                    ' "Not x = 0 And Not flag" reads as (x <> 0) And (flag = False). The flag is
                    ' set only after a real addition.
                    If Not disc.NormalAprovado = 0 And Not Ppaprov Then
                        totalaprovado += disc.NormalAprovado
                        totaldisc1norm += disc.NormalAprovado
                        Ppaprov = True
                    End If
                    If Not disc.DesdobradoAprovado = 0 And Not Ppaprovdesd Then
                        totalaprovadodesd += disc.DesdobradoAprovado
                        totaldisc1des += disc.DesdobradoAprovado
                        Ppaprovdesd = True
                    End If
                    If Not disc.NormalInseridoProfissional = 0 And Not Ppprof Then
                        totalprofissional += disc.NormalInseridoProfissional
                        totaldiscproft1sem += disc.NormalInseridoProfissional
                        Ppprof = True
                    End If
                    If Not disc.DesdobradoInseridoProfissional = 0 And Not Ppprofdesd Then
                        totalprofissionaldesd += disc.DesdobradoInseridoProfissional
                        totaldiscproft1semdesd += disc.DesdobradoInseridoProfissional
                        Ppprofdesd = True
                    End If
                    If Not disc.Normal1Semestre = 0 And Not Ppano1sem1 Then
                        totalanterior += disc.Normal1Semestre
                        totaldisc1asem += disc.Normal1Semestre
                        Ppano1sem1 = True
                    End If
                    If Not disc.Desdobrado1Semestre = 0 And Not Ppano1sem1desd Then
                        totalantrioedesd += disc.Desdobrado1Semestre
                        totaldisc1asemdesd += disc.Desdobrado1Semestre
                        Ppano1sem1desd = True
                    End If
                    If Not disc.Normal2Semestre = 0 And Not Ppano1sem2 Then
                        totalano2 += disc.Normal2Semestre
                        totaldisc2asem += disc.Normal2Semestre
                        Ppano1sem2 = True
                    End If
                    If Not disc.Desdobrado2Semestre = 0 And Not Ppano1sem2desd Then
                        totalano2desd += disc.Desdobrado2Semestre
                        totaldisc2asemdesd += disc.Desdobrado2Semestre
                        Ppano1sem2desd = True
                    End If
                    If Not disc.TotalNormal = 0 And Not Ppano1 Then
                        total += disc.TotalNormal
                        total1 += disc.TotalNormal
                        Ppano1 = True
                    End If
                    If Not disc.TotalDesd = 0 And Not Ppano1desd Then
                        totaldesd += disc.TotalDesd
                        totaldesd1 += disc.TotalDesd
                        Ppano1desd = True
                    End If

                ElseIf disc.LEEspecifica Then
                    ' The LEEspecifica branch uses its own flags, so one LEEspecifica value per
                    ' column is counted next to the one LEGeral value.
                    If Not disc.NormalAprovado = 0 And Not Epaprov Then
                        totalaprovado += disc.NormalAprovado
                        totaldisc1norm += disc.NormalAprovado
                        Epaprov = True
                    End If
                    If Not disc.DesdobradoAprovado = 0 And Not Epaprovdesd Then
                        totalaprovadodesd += disc.DesdobradoAprovado
                        totaldisc1des += disc.DesdobradoAprovado
                        Epaprovdesd = True
                    End If

                    If Not disc.NormalInseridoProfissional = 0 And Not Ceprof Then
                        totalprofissional += disc.NormalInseridoProfissional
                        totaldiscproft1sem += disc.NormalInseridoProfissional
                        Ceprof = True
                    End If
                    If Not disc.DesdobradoInseridoProfissional = 0 And Not Ceprofdesd Then
                        totalprofissionaldesd += disc.DesdobradoInseridoProfissional
                        totaldiscproft1semdesd += disc.DesdobradoInseridoProfissional
                        Ceprofdesd = True
                    End If
                    If Not disc.Normal1Semestre = 0 And Not Ceano1sem1 Then
                        totalanterior += disc.Normal1Semestre
                        totaldisc1asem += disc.Normal1Semestre
                        Ceano1sem1 = True
                    End If
                    If Not disc.Desdobrado1Semestre = 0 And Not Ceano1sem1desd Then
                        totalantrioedesd += disc.Desdobrado1Semestre
                        totaldisc1asemdesd += disc.Desdobrado1Semestre
                        Ceano1sem1desd = True
                    End If
                    If Not disc.Normal2Semestre = 0 And Not Ceano1sem2 Then
                        totalano2 += disc.Normal2Semestre
                        totaldisc2asem += disc.Normal2Semestre
                        Ceano1sem2 = True
                    End If
                    If Not disc.Desdobrado2Semestre = 0 And Not Ceano1sem2desd Then
                        totalano2desd += disc.Desdobrado2Semestre
                        totaldisc2asemdesd += disc.Desdobrado2Semestre
                        Ceano1sem2desd = True
                    End If
                    If Not disc.TotalNormal = 0 And Not Ceano1 Then
                        total += disc.TotalNormal
                        total1 += disc.TotalNormal
                        Ceano1 = True
                    End If
                    If Not disc.TotalDesd = 0 And Not Ceano1desd Then
                        totaldesd += disc.TotalDesd
                        totaldesd1 += disc.TotalDesd
                        Ceano1desd = True
                    End If
                Else
                    ' Disciplines that are neither LEGeral nor LEEspecifica always add. The <> 0
                    ' test does not change the sum and only skips adding zero.
                    If disc.NormalAprovado <> 0 Then
                        totalaprovado += disc.NormalAprovado
                        totaldisc1norm += disc.NormalAprovado
                    End If
                    If disc.DesdobradoAprovado <> 0 Then
                        totalaprovadodesd += disc.DesdobradoAprovado
                        totaldisc1des += disc.DesdobradoAprovado
                    End If

                    If disc.NormalInseridoProfissional <> 0 Then
                        totalprofissional += disc.NormalInseridoProfissional
                        totaldiscproft1sem += disc.NormalInseridoProfissional
                    End If
                    If disc.DesdobradoInseridoProfissional <> 0 Then
                        totalprofissionaldesd += disc.DesdobradoInseridoProfissional
                        totaldiscproft1semdesd += disc.DesdobradoInseridoProfissional
                    End If
                    If disc.Normal1Semestre <> 0 Then
                        totalanterior += disc.Normal1Semestre
                        totaldisc1asem += disc.Normal1Semestre
                    End If
                    If disc.Desdobrado1Semestre <> 0 Then
                        totalantrioedesd += disc.Desdobrado1Semestre
                        totaldisc1asemdesd += disc.Desdobrado1Semestre
                    End If
                    If disc.Normal2Semestre <> 0 Then
                        totalano2 += disc.Normal2Semestre
                        totaldisc2asem += disc.Normal2Semestre
                    End If
                    If disc.Desdobrado2Semestre <> 0 Then
                        totalano2desd += disc.Desdobrado2Semestre
                        totaldisc2asemdesd += disc.Desdobrado2Semestre
                    End If

                    If disc.TotalNormal <> 0 Then
                        total += disc.TotalNormal
                        total1 += disc.TotalNormal
                    End If

                    If disc.TotalDesd <> 0 Then
                        totaldesd += disc.TotalDesd
                        totaldesd1 += disc.TotalDesd
                    End If
                End If

            ElseIf CDbl(disc.TP) = 2 Then
                ' TP=2 branch. It shares the Pp flags with TP=1, so if a TP=2 LEGeral discipline
                ' comes first, a later TP=1 LEGeral discipline adds nothing, and the T breakdown
                ' for that column stays 0.
                If disc.LEGeral Then
                    ' Here the value goes to the P breakdown (totaldisc2norm) instead of the T
                    ' breakdown, while totalaprovado still receives it.
                    If Not disc.NormalAprovado = 0 And Not Ppaprov Then
                        totalaprovado += disc.NormalAprovado
                        totaldisc2norm += disc.NormalAprovado
                        Ppaprov = True
                    End If
                    If Not disc.DesdobradoAprovado = 0 And Not Ppaprovdesd Then
                        totalaprovadodesd += disc.DesdobradoAprovado
                        totaldisc2des += disc.DesdobradoAprovado
                        Ppaprovdesd = True
                    End If
                    If Not disc.NormalInseridoProfissional = 0 And Not Ppprof Then
                        totalprofissional += disc.NormalInseridoProfissional
                        totaldiscproft2sem += disc.NormalInseridoProfissional
                        Ppprof = True
                    End If
                    If Not disc.DesdobradoInseridoProfissional = 0 And Not Ppprofdesd Then
                        totalprofissionaldesd += disc.DesdobradoInseridoProfissional
                        totaldiscproft2semdesd += disc.DesdobradoInseridoProfissional
                        Ppprofdesd = True
                    End If
                    ' Semester and total columns for TP=2 feed the totaluasprof*anterior and
                    ' total2/totaldesd2 sums, which are shown on the P label row.
                    If Not disc.Normal1Semestre = 0 And Not Ppano1sem1 Then
                        totalanterior += disc.Normal1Semestre
                        totaluasprof1anterior += disc.Normal1Semestre
                        Ppano1sem1 = True
                    End If
                    If Not disc.Desdobrado1Semestre = 0 And Not Ppano1sem1desd Then
                        totalantrioedesd += disc.Desdobrado1Semestre
                        totaluasprof1anteriordesd += disc.Desdobrado1Semestre
                        Ppano1sem1desd = True
                    End If
                    If Not disc.Normal2Semestre = 0 And Not Ppano1sem2 Then
                        totalano2 += disc.Normal2Semestre
                        totaluasprof2anterior += disc.Normal2Semestre
                        Ppano1sem2 = True
                    End If
                    If Not disc.Desdobrado2Semestre = 0 And Not Ppano1sem2desd Then
                        totalano2desd += disc.Desdobrado2Semestre
                        totaluasprof2anteriordesd += disc.Desdobrado2Semestre
                        Ppano1sem2desd = True
                    End If
                    If Not disc.TotalNormal = 0 And Not Ppano1 Then
                        total += disc.TotalNormal
                        total2 += disc.TotalNormal
                        Ppano1 = True
                    End If
                    If Not disc.TotalDesd = 0 And Not Ppano1desd Then
                        totaldesd += disc.TotalDesd
                        totaldesd2 += disc.TotalDesd
                        Ppano1desd = True
                    End If
                ElseIf disc.LEEspecifica Then
                    If Not disc.NormalAprovado = 0 And Not Epaprov Then
                        totalaprovado += disc.NormalAprovado
                        totaldisc2norm += disc.NormalAprovado
                        Epaprov = True
                    End If
                    If Not disc.DesdobradoAprovado = 0 And Not Epaprovdesd Then
                        totalaprovadodesd += disc.DesdobradoAprovado
                        totaldisc2des += disc.DesdobradoAprovado
                        Epaprovdesd = True
                    End If
                    If Not disc.NormalInseridoProfissional = 0 And Not Ceprof Then
                        totalprofissional += disc.NormalInseridoProfissional
                        totaldiscproft2sem += disc.NormalInseridoProfissional
                        Ceprof = True
                    End If
                    If Not disc.DesdobradoInseridoProfissional = 0 And Not Ceprofdesd Then
                        totalprofissionaldesd += disc.DesdobradoInseridoProfissional
                        totaldiscproft2semdesd += disc.DesdobradoInseridoProfissional
                        Ceprofdesd = True
                    End If
                    If Not disc.Normal1Semestre = 0 And Not Ceano1sem1 Then
                        totalanterior += disc.Normal1Semestre
                        totaluasprof1anterior += disc.Normal1Semestre
                        Ceano1sem1 = True
                    End If
                    If Not disc.Desdobrado1Semestre = 0 And Not Ceano1sem1desd Then
                        totalantrioedesd += disc.Desdobrado1Semestre
                        totaluasprof1anteriordesd += disc.Desdobrado1Semestre
                        Ceano1sem1desd = True
                    End If
                    If Not disc.Normal2Semestre = 0 And Not Ceano1sem2 Then
                        totalano2 += disc.Normal2Semestre
                        totaluasprof2anterior += disc.Normal2Semestre
                        Ceano1sem2 = True
                    End If
                    If Not disc.Desdobrado2Semestre = 0 And Not Ceano1sem2desd Then
                        totalano2desd += disc.Desdobrado2Semestre
                        totaluasprof2anteriordesd += disc.Desdobrado2Semestre
                        Ceano1sem2desd = True
                    End If
                    If Not disc.TotalNormal = 0 And Not Ceano1 Then
                        total += disc.TotalNormal
                        total2 += disc.TotalNormal
                        Ceano1 = True
                    End If
                    If Not disc.TotalDesd = 0 And Not Ceano1desd Then
                        totaldesd += disc.TotalDesd
                        totaldesd2 += disc.TotalDesd
                        Ceano1desd = True
                    End If
                Else
                    If disc.NormalAprovado <> 0 Then
                        totalaprovado += disc.NormalAprovado
                        totaldisc2norm += disc.NormalAprovado
                    End If
                    If disc.DesdobradoAprovado <> 0 Then
                        totalaprovadodesd += disc.DesdobradoAprovado
                        totaldisc2des += disc.DesdobradoAprovado
                    End If

                    If disc.NormalInseridoProfissional <> 0 Then
                        totalprofissional += disc.NormalInseridoProfissional
                        totaldiscproft2sem += disc.NormalInseridoProfissional
                    End If
                    If disc.DesdobradoInseridoProfissional <> 0 Then
                        totalprofissionaldesd += disc.DesdobradoInseridoProfissional
                        totaldiscproft2semdesd += disc.DesdobradoInseridoProfissional
                    End If
                    If disc.Normal1Semestre <> 0 Then
                        totalanterior += disc.Normal1Semestre
                        totaluasprof1anterior += disc.Normal1Semestre
                    End If
                    If disc.Desdobrado1Semestre <> 0 Then
                        totalantrioedesd += disc.Desdobrado1Semestre
                        totaluasprof1anteriordesd += disc.Desdobrado1Semestre
                    End If
                    If disc.Normal2Semestre <> 0 Then
                        totalano2 += disc.Normal2Semestre
                        totaluasprof2anterior += disc.Normal2Semestre
                    End If
                    If disc.Desdobrado2Semestre <> 0 Then
                        totalano2desd += disc.Desdobrado2Semestre
                        totaluasprof2anteriordesd += disc.Desdobrado2Semestre
                    End If

                    If disc.TotalNormal <> 0 Then
                        total += disc.TotalNormal
                        total2 += disc.TotalNormal
                    End If

                    If disc.TotalDesd <> 0 Then
                        totaldesd += disc.TotalDesd
                        totaldesd2 += disc.TotalDesd
                    End If
                End If

            Else
                ' Any other TP value updates only the overall totals, so the overall row can be
                ' larger than the T row plus the P row. The flags still apply, so a discipline
                ' here can block a later T or P one.
                If disc.LEGeral Then

                    ' Setting Ppaprov here counts against the same once-only slot that TP=1 and
                    ' TP=2 LEGeral disciplines use.
                    If Not disc.NormalAprovado = 0 And Not Ppaprov Then
                        totalaprovado += disc.NormalAprovado
                        Ppaprov = True
                    End If
                    If Not disc.DesdobradoAprovado = 0 And Not Ppaprovdesd Then
                        totalaprovadodesd += disc.DesdobradoAprovado
                        Ppaprovdesd = True
                    End If
                    If Not disc.NormalInseridoProfissional = 0 And Not Ppprof Then
                        totalprofissional += disc.NormalInseridoProfissional
                        Ppprof = True
                    End If
                    If Not disc.DesdobradoInseridoProfissional = 0 And Not Ppprofdesd Then
                        totalprofissionaldesd += disc.DesdobradoInseridoProfissional
                        Ppprofdesd = True
                    End If
                    If Not disc.Normal1Semestre = 0 And Not Ppano1sem1 Then
                        totalanterior += disc.Normal1Semestre
                        Ppano1sem1 = True
                    End If
                    If Not disc.Desdobrado1Semestre = 0 And Not Ppano1sem1desd Then
                        totalantrioedesd += disc.Desdobrado1Semestre
                        Ppano1sem1desd = True
                    End If
                    If Not disc.Normal2Semestre = 0 And Not Ppano1sem2 Then
                        totalano2 += disc.Normal2Semestre
                        Ppano1sem2 = True
                    End If
                    If Not disc.Desdobrado2Semestre = 0 And Not Ppano1sem2desd Then
                        totalano2desd += disc.Desdobrado2Semestre
                        Ppano1sem2desd = True
                    End If
                    If Not disc.TotalNormal = 0 And Not Ppano1 Then
                        total += disc.TotalNormal
                        Ppano1 = True
                    End If
                    If Not disc.TotalDesd = 0 And Not Ppano1desd Then
                        totaldesd += disc.TotalDesd
                        Ppano1desd = True
                    End If
                ElseIf disc.LEEspecifica Then
                    If Not disc.NormalAprovado = 0 And Not Epaprov Then
                        totalaprovado += disc.NormalAprovado
                        Epaprov = True
                    End If
                    If Not disc.DesdobradoAprovado = 0 And Not Epaprovdesd Then
                        totalaprovadodesd += disc.DesdobradoAprovado
                        Epaprovdesd = True
                    End If
                    If Not disc.NormalInseridoProfissional = 0 And Not Ceprof Then
                        totalprofissional += disc.NormalInseridoProfissional
                        Ceprof = True
                    End If
                    If Not disc.DesdobradoInseridoProfissional = 0 And Not Ceprofdesd Then
                        totalprofissionaldesd += disc.DesdobradoInseridoProfissional
                        Ceprofdesd = True
                    End If
                    If Not disc.Normal1Semestre = 0 And Not Ceano1sem1 Then
                        totalanterior += disc.Normal1Semestre
                        Ceano1sem1 = True
                    End If
                    If Not disc.Desdobrado1Semestre = 0 And Not Ceano1sem1desd Then
                        totalantrioedesd += disc.Desdobrado1Semestre
                        Ceano1sem1desd = True
                    End If
                    If Not disc.Normal2Semestre = 0 And Not Ceano1sem2 Then
                        totalano2 += disc.Normal2Semestre
                        Ceano1sem2 = True
                    End If
                    If Not disc.Desdobrado2Semestre = 0 And Not Ceano1sem2desd Then
                        totalano2desd += disc.Desdobrado2Semestre
                        Ceano1sem2desd = True
                    End If
                    If Not disc.TotalNormal = 0 And Not Ceano1 Then
                        total += disc.TotalNormal
                        Ceano1 = True
                    End If
                    If Not disc.TotalDesd = 0 And Not Ceano1desd Then
                        totaldesd += disc.TotalDesd
                        Ceano1desd = True
                    End If
                Else
                    ' Ungated and only on the overall totals. For example, two such disciplines
                    ' with NormalAprovado 4 and 6 add 10 to totalaprovado and nothing to either
                    ' breakdown.
                    If disc.NormalAprovado <> 0 Then
                        totalaprovado += disc.NormalAprovado
                    End If
                    If disc.DesdobradoAprovado <> 0 Then
                        totalaprovadodesd += disc.DesdobradoAprovado
                    End If

                    If disc.NormalInseridoProfissional <> 0 Then
                        totalprofissional += disc.NormalInseridoProfissional
                    End If
                    If disc.DesdobradoInseridoProfissional <> 0 Then
                        totalprofissionaldesd += disc.DesdobradoInseridoProfissional
                    End If
                    If disc.Normal1Semestre <> 0 Then
                        totalanterior += disc.Normal1Semestre
                    End If
                    If disc.Desdobrado1Semestre <> 0 Then
                        totalantrioedesd += disc.Desdobrado1Semestre
                    End If
                    If disc.Normal2Semestre <> 0 Then
                        totalano2 += disc.Normal2Semestre
                    End If
                    If disc.Desdobrado2Semestre <> 0 Then
                        totalano2desd += disc.Desdobrado2Semestre
                    End If

                    If disc.TotalNormal <> 0 Then
                        total += disc.TotalNormal
                    End If

                    If disc.TotalDesd <> 0 Then
                        totaldesd += disc.TotalDesd
                    End If
                End If
            End If

            ' Text shown in the second grid column: "T" for TP=1, "P" for TP=2, and empty for
            ' anything else.
            Dim Pt As String = ""
            If Utils.CDouble(disc.TP) = 1 Then
                Pt = "T"
            ElseIf Utils.CDouble(disc.TP) = 2 Then
                Pt = "P"
            End If

            ' Discipline 323 adds both of its inserted values to the first published figure. Every
            ' other discipline adds its Desdobrado part to totalCEF and its Normal part to
            ' totalHorasProfissional. This runs for every discipline, whatever the
            ' LEGeral/LEEspecifica flags say.
            If disc.Fk_Disciplina = 323 Then
                totalEfaEb234 += disc.DesdobradoInseridoProfissional + disc.NormalInseridoProfissional
            Else
                totalCEF += disc.DesdobradoInseridoProfissional
                totalHorasProfissional += disc.NormalInseridoProfissional
            End If

            ' Twelve values in column order: name, T/P mark, then the Normal/Desdobrado pairs for
            ' approved, inserted, year, following year and total. Any change to the columns must
            ' keep this order and the ManageLocations offsets in step.
            DGAccao.Rows.Add(disc.NomeExtenso, Pt, disc.NormalAprovado, disc.DesdobradoAprovado,
                             disc.NormalInseridoProfissional, disc.DesdobradoInseridoProfissional,
                             disc.Normal1Semestre, disc.Desdobrado1Semestre, disc.Normal2Semestre,
                             disc.Desdobrado2Semestre, disc.TotalNormal, disc.TotalDesd)

            ' The row keeps its DisciplinaDaAccao in Tag. The double-click editor and
            ' ApagaDisciplina read it back from there.
            DGAccao.LastRow.Tag = disc
        Next

        ' set the totals
        lblAprovadoNormal.Text = Format((Math.Round(totalaprovado, 2)), "0.00")
        ' Each label shows its total rounded to two decimals with a fixed "0.00" pattern. For
        ' example, 7.5 shows "7.50" and 3.126 shows "3.13".
        lblAprovadoDesd.Text = Format((Math.Round(totalaprovadodesd, 2)), "0.00")

        lblInseridoNormal.Text = Format((Math.Round(totalprofissional, 2)), "0.00")
        lblInseridoDesd.Text = Format((Math.Round(totalprofissionaldesd, 2)), "0.00")

        lblAno1Normal.Text = Format((Math.Round(totalanterior, 2)), "0.00")
        lblAno1Desd.Text = Format((Math.Round(totalantrioedesd, 2)), "0.00")

        lblAno2Normal.Text = Format((Math.Round(totalano2, 2)), "0.00")
        lblAno2Desd.Text = Format((Math.Round(totalano2desd, 2)), "0.00")

        lblTotalNormal.Text = Format((Math.Round(total, 2)), "0.00")
        lblTotalDesd.Text = Format((Math.Round(totaldesd, 2)), "0.00")

        ' The T label row under the grid uses the TP=1 sums. Its "Ano1"/"Ano2" labels take the
        ' first and second semester figures, to match the year header groups.
        lblAprovadoNormalT.Text = Format((Math.Round(totaldisc1norm, 2)), "0.00")
        lblAprovadoDesdT.Text = Format((Math.Round(totaldisc1des, 2)), "0.00")

        lblInseridoNormalT.Text = Format((Math.Round(totaldiscproft1sem, 2)), "0.00")
        lblInseridoDesdT.Text = Format((Math.Round(totaldiscproft1semdesd, 2)), "0.00")

        lblAno1NormalT.Text = Format((Math.Round(totaldisc1asem, 2)), "0.00")
        lblAno1DesdT.Text = Format((Math.Round(totaldisc1asemdesd, 2)), "0.00")

        lblAno2NormalT.Text = Format((Math.Round(totaldisc2asem, 2)), "0.00")
        lblAno2DesdT.Text = Format((Math.Round(totaldisc2asemdesd, 2)), "0.00")

        lblTotalNormalT.Text = Format((Math.Round(total1, 2)), "0.00")
        lblTotalDesdT.Text = Format((Math.Round(totaldesd1, 2)), "0.00")

        ' The P label row uses the TP=2 sums, in the same column order as the T and overall rows.
        lblAprovadoNormalP.Text = Format((Math.Round(totaldisc2norm, 2)), "0.00")
        lblAprovadoDesdP.Text = Format((Math.Round(totaldisc2des, 2)), "0.00")

        lblInseridoNormalP.Text = Format((Math.Round(totaldiscproft2sem, 2)), "0.00")
        lblInseridoDesdP.Text = Format((Math.Round(totaldiscproft2semdesd, 2)), "0.00")

        lblAno1NormalP.Text = Format((Math.Round(totaluasprof1anterior, 2)), "0.00")
        lblAno1DesdP.Text = Format((Math.Round(totaluasprof1anteriordesd, 2)), "0.00")

        lblAno2NormalP.Text = Format((Math.Round(totaluasprof2anterior, 2)), "0.00")
        lblAno2DesdP.Text = Format((Math.Round(totaluasprof2anteriordesd, 2)), "0.00")

        lblTotalNormalP.Text = Format((Math.Round(total2, 2)), "0.00")
        lblTotalDesdP.Text = Format((Math.Round(totaldesd2, 2)), "0.00")

        ' The insert button is placed right after the first column. It is repositioned on every
        ' fill, not only when the control loads.
        Me.CmdInserirDadosAccao.Left = Me.DGAccao.Left + col1.Width

        ' Sends the hour totals for this session on the shared bus. The first figure is the 323
        ' total, and the second is the sum of all other inserted hours, Desdobrado plus Normal.
        WeakReferenceBus.Instance().Publish(New HorasPlanoFormacao(Me.SessionId, totalEfaEb234, totalCEF + totalHorasProfissional))
    End Sub


    ''' <summary>
    ''' Opens the non-official discipline dialog for the current action. The grid is reloaded when
    ''' that dialog is disposed, whatever happened inside it.
    ''' </summary>
    Private Sub cmdinserirdadosaccao_click(sender As Object, e As EventArgs) Handles CmdInserirDadosAccao.Click

        ' A new dialog instance on each click, so handlers from an earlier click are not attached
        ' to it.
        Dim j As New J_InsereDisciplinaNaoOficial
        j.PopulateForm(_accao)
        ' Disposed is used as the signal to refresh, so the reload follows closing the dialog and
        ' does not depend on any save event.
        AddHandler j.Disposed, AddressOf RefreshCtrl
        j.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reruns the whole entry point, so button visibility is also recalculated along with the grid
    ''' and totals.
    ''' </summary>
    Private Sub RefreshCtrl()
        Me.populateform(_accao)
    End Sub
    ''' <summary>
    ''' Puts one DisciplinaView into the grid. idDisciplina = 0 appends a new row. Any other id
    ''' overwrites the first row whose Tag, cast to DisciplinaView, has the same id. If no row
    ''' matches, nothing changes.
    ''' </summary>
    Private Sub refreshdadosaccao(elemento As DisciplinaView)
        'existe ?
        If elemento.idDisciplina = 0 Then
            ' Same twelve-column order as PreencheDGAccao, taken from the DisciplinaView
            ' properties.
            DGAccao.Rows.Add(elemento.NomeDisciplina, elemento.DisciplinaTeoricaOuPratica, elemento.HorasNormalAprovadas, elemento.HorasDesdAprovadas,
                             elemento.HorasNormalInseridasProfissional, elemento.HorasDesdInseridasProfissional, elemento.HorasNormalRealizadasAno1, elemento.HorasDesdRealizadasAno1,
                             elemento.HorasNormalRealizadasAno2, elemento.HorasDesdRealizadasAno2, elemento.HorasNormalRealizadasTotal, elemento.HorasDesdRealizadasTotal)
            ' The new row is the last one, so its index is Count - 1. Its Tag receives the view so
            ' later lookups by idDisciplina can find it.
            DGAccao.Rows.Item(DGAccao.Rows.Count - 1).Tag = elemento
            Exit Sub
        End If


        ' Linear search over all rows. The first match is updated and the method stops there, so
        ' duplicate ids leave later rows untouched.
        For Each lin As Gizmox.WebGUI.Forms.DataGridViewRow In DGAccao.Rows
            Dim itemdisciplina As DisciplinaView = CType(lin.Tag, DisciplinaView)
            ' Each row's Tag is cast to DisciplinaView before its idDisciplina is compared.
            If elemento.idDisciplina = itemdisciplina.idDisciplina Then
                lin.SetValues(elemento.NomeDisciplina, elemento.DisciplinaTeoricaOuPratica, elemento.HorasNormalAprovadas, elemento.HorasDesdAprovadas,
                              elemento.HorasNormalInseridasProfissional, elemento.HorasDesdInseridasProfissional, elemento.HorasNormalRealizadasAno1, elemento.HorasDesdRealizadasAno1,
                              elemento.HorasNormalRealizadasAno2, elemento.HorasDesdRealizadasAno2, elemento.HorasNormalRealizadasTotal, elemento.HorasDesdRealizadasTotal)
                'guarda novamente pois mudaram informações
                lin.Tag = elemento
                Exit Sub
            End If
        Next


    End Sub

    ''' <summary>
    ''' Column widths are known once the control loads, so the total labels are placed here and
    ''' again on every resize.
    ''' </summary>
    Private Sub tabcaracterizacao_load(sender As Object, e As EventArgs) Handles MyBase.Load

        ManageLocations()

    End Sub

    ''' <summary>
    ''' Lines up the three rows of total labels under columns col3..col12. Each label takes its
    ''' column's width, and its Left is the grid's Left plus the widths of all columns before it.
    ''' </summary>
    Private Sub ManageLocations()
        ' lblTotal, lbl1 and lbl2 all end 10 pixels before the right edge of col2, all using
        ' lblTotal's width. For example, grid Left 10, col1 200, col2 40 and lblTotal width 60
        ' give 10 + 200 + 40 - 60 - 10 = 180.
        Me.lblTotal.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width - Me.lblTotal.Width - 10
        Me.lbl1.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width - Me.lblTotal.Width - 10
        Me.lbl2.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width - Me.lblTotal.Width - 10
        ' Overall row: each label is as wide as the column it sums, so its text sits in that
        ' column.
        Me.lblAprovadoNormal.Width = Me.col3.Width
        Me.lblAprovadoDesd.Width = Me.col4.Width
        Me.lblInseridoNormal.Width = Me.col5.Width
        Me.lblInseridoDesd.Width = Me.col6.Width
        Me.lblAno1Normal.Width = Me.col7.Width
        Me.lblAno1Desd.Width = Me.col8.Width
        Me.lblAno2Normal.Width = Me.col9.Width
        Me.lblAno2Desd.Width = Me.col10.Width
        Me.lblTotalNormal.Width = Me.col11.Width
        Me.lblTotalDesd.Width = Me.col12.Width

        ' Left edges are running sums of column widths. With grid Left 10, col1 200 and col2 40,
        ' lblAprovadoNormal starts at 250, and lblAprovadoDesd starts col3's width further right.
        Me.lblAprovadoNormal.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width
        Me.lblAprovadoDesd.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width
        Me.lblInseridoNormal.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width
        Me.lblInseridoDesd.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width
        Me.lblAno1Normal.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width
        Me.lblAno1Desd.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width
        Me.lblAno2Normal.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width
        Me.lblAno2Desd.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width + Me.col9.Width
        Me.lblTotalNormal.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width + Me.col9.Width + Me.col10.Width
        Me.lblTotalDesd.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width + Me.col9.Width + Me.col10.Width + Me.col11.Width

        ' The P row repeats the same widths and offsets, so all three rows stay in the same
        ' columns.
        Me.lblAprovadoNormalP.Width = Me.col3.Width
        Me.lblAprovadoDesdP.Width = Me.col4.Width
        Me.lblInseridoNormalP.Width = Me.col5.Width
        Me.lblInseridoDesdP.Width = Me.col6.Width
        Me.lblAno1NormalP.Width = Me.col7.Width
        Me.lblAno1DesdP.Width = Me.col8.Width
        Me.lblAno2NormalP.Width = Me.col9.Width
        Me.lblAno2DesdP.Width = Me.col10.Width
        Me.lblTotalNormalP.Width = Me.col11.Width
        Me.lblTotalDesdP.Width = Me.col12.Width

        Me.lblAprovadoNormalP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width
        Me.lblAprovadoDesdP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width
        Me.lblInseridoNormalP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width
        Me.lblInseridoDesdP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width
        Me.lblAno1NormalP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width
        Me.lblAno1DesdP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width
        Me.lblAno2NormalP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width
        Me.lblAno2DesdP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width + Me.col9.Width
        Me.lblTotalNormalP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width + Me.col9.Width + Me.col10.Width
        Me.lblTotalDesdP.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width + Me.col9.Width + Me.col10.Width + Me.col11.Width


        ' The T row uses the same layout again. A column added to or removed from the grid needs
        ' matching changes in all three blocks.
        Me.lblAprovadoNormalT.Width = Me.col3.Width
        Me.lblAprovadoDesdT.Width = Me.col4.Width
        Me.lblInseridoNormalT.Width = Me.col5.Width
        Me.lblInseridoDesdT.Width = Me.col6.Width
        Me.lblAno1NormalT.Width = Me.col7.Width
        Me.lblAno1DesdT.Width = Me.col8.Width
        Me.lblAno2NormalT.Width = Me.col9.Width
        Me.lblAno2DesdT.Width = Me.col10.Width
        Me.lblTotalNormalT.Width = Me.col11.Width
        Me.lblTotalDesdT.Width = Me.col12.Width

        Me.lblAprovadoNormalT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width
        Me.lblAprovadoDesdT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width
        Me.lblInseridoNormalT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width
        Me.lblInseridoDesdT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width
        Me.lblAno1NormalT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width
        Me.lblAno1DesdT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width
        Me.lblAno2NormalT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width
        Me.lblAno2DesdT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width + Me.col9.Width
        Me.lblTotalNormalT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width + Me.col9.Width + Me.col10.Width
        Me.lblTotalDesdT.Left = Me.DGAccao.Left + Me.col1.Width + Me.col2.Width + Me.col3.Width + Me.col4.Width + Me.col5.Width + Me.col6.Width + Me.col7.Width + Me.col8.Width + Me.col9.Width + Me.col10.Width + Me.col11.Width

    End Sub

    ''' <summary>
    ''' Double-clicking a row opens the approved-hours editor for that row's discipline, and the
    ''' grid and totals are refilled when the editor raises Guardou.
    ''' </summary>
    Private Sub dgaccao_celldoubleclick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGAccao.CellDoubleClick
        If DGAccao.CurrentRow Is Nothing Then Exit Sub
        Dim colunaname = DGAccao.Columns(e.ColumnIndex).Name
        ' The Tag set in PreencheDGAccao holds the DisciplinaDaAccao. It is assigned without an
        ' explicit cast.
        Dim curdisc As DisciplinaDaAccao = DGAccao.CurrentRow.Tag
        Dim j As New J_InsereAprovado
        j.PopulateForm(curdisc)
        ' Guardou triggers a full PreencheDGAccao, so every total is recomputed and republished,
        ' not just the edited row.
        AddHandler j.Guardou, AddressOf PreencheDGAccao
        j.ShowDialog()
    End Sub

    ''' <summary>
    ''' Delete takes two steps: this handler checks there is a selection, and ApagaDisciplina does
    ''' the work.
    ''' </summary>
    Private Sub CmdApagar_Click(sender As Object, e As EventArgs) Handles CmdApagar.Click
        If DGAccao.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar uma disciplina antes de tentar apagar.")
            Return
        End If

        ' ApagaDisciplina is handed to MyMsg.YN as a delegate instead of being called here, so the
        ' delete runs only when that call invokes it.
        MyMsg.YN("Deseja apagar esta disciplina?", AddressOf ApagaDisciplina)
    End Sub

    ''' <summary>
    ''' Deletes the stored subject first, then drops its row and fills the grid again, so the total
    ''' labels and the published hours leave out the deleted subject.
    ''' </summary>
    Private Sub ApagaDisciplina()
        ' CurrentRow is read when the callback runs, not when the button was clicked. The Tag read
        ' just below expects a row to be selected.
        Dim curRow = DGAccao.CurrentRow
        Dim curdisc As DisciplinaDaAccao = curRow.Tag

        ' apaga
        Dim fact As New AccoesServices
        ' The stored record is removed by its Pk_DisciplinaDaAccao before the grid is touched, so
        ' the reload below no longer returns it.
        fact.DeleteDisciplina(curdisc.Pk_DisciplinaDaAccao)
        ' The row is also removed locally. PreencheDGAccao then clears the grid and reads the rows
        ' back from the service.
        DGAccao.Rows.Remove(curRow)
        DGAccao.Update()
        ' Reloading recomputes the labels and sends a fresh HorasPlanoFormacao message without the
        ' deleted discipline.
        PreencheDGAccao()
    End Sub

    ''' <summary>
    ''' Column widths can change with the control's size, so the total labels are lined up again on
    ''' every resize.
    ''' </summary>
    Private Sub TabCaracterizacao_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ManageLocations()
    End Sub
End Class
