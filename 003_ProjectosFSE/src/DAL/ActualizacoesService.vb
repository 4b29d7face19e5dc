Imports SubSonic

Namespace DAL

    Partial Public Class ActualizacoesService

#Region "Variáveis Privadas"

        ''' <summary>
        ''' Key of the school whose database version DaVersaoBD looks up.
        ''' </summary>
        Private fkEscola As Integer
        Private _temProfissional As Boolean
        Private _temCEF As Boolean
        ''' <summary>
        ''' Shared, so a single list exists per application domain. Every instance and every thread
        ''' sees and changes the same contents.
        ''' </summary>
        Private Shared ListaErrosActualizacaoWeb As New System.Collections.Generic.List(Of String)
        ''' <summary>
        ''' Filled only by the constructor. The order in which dates are added is the chronological
        ''' order of the schema updates.
        ''' </summary>
        Private _Datas As New System.Collections.Generic.List(Of Date)
        Private _VersaoBaseDados As Integer

#End Region

#Region "Properties"

        ''' <summary>
        ''' Returns the live list, not a copy. ReadOnly only stops the reference from being
        ''' replaced, so a caller that adds, removes or reorders entries changes Datas for this
        ''' instance.
        ''' </summary>
        Public ReadOnly Property Datas As System.Collections.Generic.List(Of Date)
            Get
                Return _Datas
            End Get
        End Property

        ''' <summary>
        ''' The raw cached value, which stays 0 until DaVersaoBD loads it. Callers inside the class
        ''' should use DaVersaoBD, because this property never triggers the lookup.
        ''' </summary>
        Private ReadOnly Property VersaoBaseDados As Integer
            Get
                Return _VersaoBaseDados
            End Get
        End Property

        ''' <summary>
        ''' Loads the database version for fkEscola on first use and caches it. Zero means "not
        ''' loaded yet", so if DaVersaoBaseDados returns 0 the lookup runs again on every call.
        ''' fkEscola is read only on that first load, so changing it afterwards does not change the
        ''' cached version.
        ''' </summary>
        Private Function DaVersaoBD() As Integer
            If Me.VersaoBaseDados = 0 Then
                ' Writes the backing field directly because the VersaoBaseDados property is
                ' read-only.
                _VersaoBaseDados = DaVersaoBaseDados(fkEscola)
            End If
            Return _VersaoBaseDados
        End Function


#End Region

#Region "Métodos Construtores e Destruidores"

        ''' <summary>
        ''' Builds the list of schema update dates in chronological order. Each new update is
        ''' appended at the end with a date later than every entry before it, so the list stays
        ''' ascending. Inserting out of order or reordering entries breaks that ordering.
        ''' </summary>
        Public Sub New()
            ' The earliest entry, at midnight. Every later entry must come after it.
            _Datas.Add(New DateTime(2010, 1, 1))
            'ACTUALIZADO A 30/09/2010
            _Datas.Add(New DateTime(2010, 10, 1))
            'ACTUALIZADO A 13/10/2010
            _Datas.Add(New DateTime(2010, 10, 13))
            ' A second update on the same day as the previous entry. The time of day keeps the two
            ' values distinct and in order. Two updates on one date need different times,
            ' otherwise they become equal entries.
            _Datas.Add(New DateTime(2010, 10, 13, 15, 43, 0))
            'ACTUALIZADO A 14/10/2010
            _Datas.Add(New DateTime(2010, 10, 14))
            'ACTUALIZADO A 20/10/2010
            _Datas.Add(New DateTime(2010, 10, 20))
            'ACTUALIZADO A 21/10/2010
            _Datas.Add(New DateTime(2010, 10, 22))
            _Datas.Add(New DateTime(2010, 11, 9))
            _Datas.Add(New DateTime(2010, 11, 11))
            _Datas.Add(New DateTime(2010, 11, 26))
            _Datas.Add(New DateTime(2010, 12, 9))
            _Datas.Add(New DateTime(2010, 12, 16))
            _Datas.Add(New DateTime(2011, 1, 17))
            _Datas.Add(New DateTime(2011, 2, 8))
            _Datas.Add(New DateTime(2011, 2, 18))
            _Datas.Add(New DateTime(2011, 3, 9, 12, 0, 0))
            _Datas.Add(New DateTime(2011, 5, 17, 16, 0, 0))
            _Datas.Add(New DateTime(2011, 7, 13, 16, 0, 0))
            'Adicionado a 10-08-2011
            _Datas.Add(New DateTime(2011, 8, 10, 12, 20, 0))
            _Datas.Add(New DateTime(2011, 10, 3, 11, 21, 0))
            _Datas.Add(New DateTime(2011, 10, 3, 19, 44, 0))
            _Datas.Add(New DateTime(2011, 10, 13, 15, 46, 0))
            _Datas.Add(New DateTime(2011, 10, 14, 16, 6, 0))
            _Datas.Add(New DateTime(2011, 10, 19, 11, 17, 0))
            _Datas.Add(New DateTime(2011, 11, 8, 18, 18, 0))
            _Datas.Add(New DateTime(2011, 11, 16, 17, 53, 0))
            _Datas.Add(New DateTime(2011, 11, 23, 11, 13, 0))
            _Datas.Add(New DateTime(2011, 11, 25, 12, 12, 0))
            _Datas.Add(New DateTime(2011, 12, 2, 18, 33, 0))
            _Datas.Add(New DateTime(2012, 1, 3, 12, 30, 0))
            _Datas.Add(New DateTime(2012, 1, 11, 19, 10, 0))
            _Datas.Add(New DateTime(2012, 1, 25, 11, 0, 0))
            _Datas.Add(New DateTime(2012, 2, 13, 11, 15, 0))
            _Datas.Add(New DateTime(2012, 2, 20, 16, 20, 0)) 'Adicionando a 23/02/2012
            _Datas.Add(New DateTime(2012, 3, 8, 12, 0, 0)) 'Adicionando a 08/03/2012
            _Datas.Add(New DateTime(2012, 3, 10, 14, 0, 0)) 'Adicionando a 10/03/2012
            _Datas.Add(New DateTime(2012, 4, 11, 16, 30, 0)) 'Adicionando a 11/04/2012
            _Datas.Add(New DateTime(2012, 4, 17, 16, 30, 0)) 'Adicionando a 17/04/2012
            _Datas.Add(New DateTime(2012, 4, 27, 16, 15, 0)) 'Adicionando a 27/04/2012
            _Datas.Add(New DateTime(2012, 5, 3, 10, 40, 0)) 'Adicionando a 04/05/2012
            _Datas.Add(New DateTime(2012, 5, 8, 18, 50, 0)) 'Adicionando a 08/05/2012
            _Datas.Add(New DateTime(2012, 5, 11, 11, 30, 0)) 'Adicionando a 11/05/2012
            _Datas.Add(New DateTime(2012, 5, 15, 20, 0, 0)) 'Adicionando a 15/05/2012
            _Datas.Add(New DateTime(2012, 6, 18, 15, 30, 0)) 'Adicionando a 18/06/2012
            _Datas.Add(New DateTime(2012, 6, 25, 11, 0, 0)) 'Adicionando a 25/06/2012
            _Datas.Add(New DateTime(2012, 6, 25, 18, 30, 0)) 'Adicionando a 25/06/2012
            _Datas.Add(New DateTime(2012, 6, 26, 13, 0, 0)) 'Adicionando a 26/06/2012
            _Datas.Add(New DateTime(2012, 6, 26, 16, 0, 0)) 'Adicionando a 26/06/2012
            _Datas.Add(New DateTime(2012, 6, 28, 11, 0, 0)) 'Adicionando a 28/06/2012
            _Datas.Add(New DateTime(2012, 7, 4, 14, 50, 0)) 'Adicionando a 04/07/2012
            _Datas.Add(New DateTime(2012, 7, 30, 14, 50, 0)) 'Adicionando a 30/07/2012
            _Datas.Add(New DateTime(2012, 7, 31, 14, 50, 0)) 'Adicionando a 31/07/2012
            _Datas.Add(New DateTime(2012, 8, 9, 19, 0, 0)) 'Adicionando a 09/08/2012
            _Datas.Add(New DateTime(2012, 9, 28, 19, 0, 0)) 'Adicionando a 28/09/2012
            _Datas.Add(New DateTime(2012, 10, 1, 17, 50, 0)) 'Adicionando a 01/10/2012
            _Datas.Add(New DateTime(2012, 10, 2, 17, 50, 0)) 'Adicionando a 02/10/2012
            _Datas.Add(New DateTime(2012, 10, 12, 17, 50, 0)) 'Adicionando a 12/10/2012
            _Datas.Add(New DateTime(2012, 10, 12, 19, 50, 0)) 'Adicionando a 12/10/2012
            _Datas.Add(New DateTime(2012, 11, 28, 12, 0, 0)) 'Adicionando a 28/11/2012
            _Datas.Add(New DateTime(2012, 12, 3, 16, 0, 0)) 'Adicionando a 03/12/2012
            _Datas.Add(New DateTime(2012, 12, 10, 18, 0, 0)) 'Adicionando a 10/12/2012 Update para as versões FNE
            _Datas.Add(New DateTime(2012, 12, 12, 19, 0, 0)) 'Adicionando a 12/12/2012 Update para versão FNE
            _Datas.Add(New DateTime(2012, 12, 18, 19, 0, 0)) 'Adicionando a 18/12/2012
            _Datas.Add(New DateTime(2013, 1, 9, 19, 0, 0)) 'Adicionando a 09/01/2013
            _Datas.Add(New DateTime(2013, 1, 30, 19, 0, 0)) 'Adicionando a 30/01/2013
            _Datas.Add(New DateTime(2013, 2, 4, 19, 0, 0)) 'Adicionando a 04/02/2013
            _Datas.Add(New DateTime(2013, 3, 12, 13, 0, 0)) 'Adicionando a 12/03/2013
            _Datas.Add(New DateTime(2013, 3, 15, 16, 0, 0)) 'Adicionando a 15/03/2013
            _Datas.Add(New DateTime(2013, 3, 20, 20, 0, 0)) 'Adicionando a 20/03/2013
            _Datas.Add(New DateTime(2013, 3, 27, 20, 0, 0)) 'Adicionando a 27/03/2013
            _Datas.Add(New DateTime(2013, 4, 1, 20, 0, 0)) 'Adicionando a 01/04/2013
            _Datas.Add(New DateTime(2013, 4, 1, 21, 0, 0)) 'Adicionando a 01/04/2013
            _Datas.Add(New DateTime(2013, 4, 3, 11, 0, 0)) 'Adicionando a 03/04/2013 (flg_deduzirNoIRS)
            _Datas.Add(New DateTime(2013, 4, 3, 12, 0, 0)) 'Adicionando a 03/04/2013 (IRS resumo e IRS com valores de retenção na fonte 4% e 6,5%)
            _Datas.Add(New DateTime(2013, 4, 8, 15, 0, 0)) 'Adicionando a 08/04/2013 (A_72_1_4)
            _Datas.Add(New DateTime(2013, 4, 9, 10, 0, 0)) 'Adicionando a 09/04/2013 (Actualização das tabelas dos vencimentos (Docente))
            _Datas.Add(New DateTime(2013, 4, 9, 20, 0, 0)) 'Adicionando a 09/04/2013 (B_701)
            _Datas.Add(New DateTime(2013, 4, 10, 20, 0, 0)) 'Adicionando a 10/04/2013 (B_703)
            _Datas.Add(New DateTime(2013, 5, 6, 20, 0, 0)) 'Adicionando a 06/05/2013 (Manuais Tecnicas - CEF(Tabela: TA_avaliacoes))
            _Datas.Add(New DateTime(2013, 5, 17, 20, 0, 0)) 'Adicionando a 17/05/2013 (Novo campo na tabela: tb_horas_de_formacao)
            _Datas.Add(New DateTime(2013, 5, 20, 20, 0, 0)) 'Adicionando a 20/05/2013
            _Datas.Add(New DateTime(2013, 8, 9, 13, 0, 0)) 'Adicionando a 09/08/2013
            _Datas.Add(New DateTime(2013, 10, 3, 13, 0, 0)) 'Adicionando a 03/10/2013
            _Datas.Add(New DateTime(2013, 10, 3, 19, 0, 0)) 'Adicionando a 03/10/2013
            _Datas.Add(New DateTime(2013, 10, 10, 19, 0, 0)) 'Adicionando a 10/10/2013
            _Datas.Add(New DateTime(2013, 10, 15, 19, 0, 0)) 'Adicionando a 15/10/2013
            _Datas.Add(New DateTime(2013, 10, 16, 10, 30, 0)) 'Adicionando a 16/10/2013
            _Datas.Add(New DateTime(2013, 10, 23, 20, 0, 0)) 'Adicionando a 23/10/2013
            _Datas.Add(New DateTime(2013, 11, 7, 20, 0, 0)) 'Adicionando a 07/11/2013
            _Datas.Add(New DateTime(2013, 11, 26, 20, 0, 0)) 'Adicionando a 26/11/2013
            _Datas.Add(New DateTime(2013, 12, 3, 20, 0, 0)) 'Adicionando a 03/12/2013
            _Datas.Add(New DateTime(2013, 12, 3, 21, 0, 0)) 'Adicionando a 03/12/2013
            _Datas.Add(New DateTime(2013, 12, 17, 21, 0, 0)) 'Adicionando a 17/12/2013
            _Datas.Add(New DateTime(2013, 12, 18, 21, 0, 0)) 'Adicionando a 18/12/2013 (tabelas TA_vencimentos_magisterio tecnico)
            _Datas.Add(New DateTime(2013, 12, 27, 21, 0, 0)) 'Adicionando a 27/12/2013 (tabelas adi_alunos e adi_horarios)
            _Datas.Add(New DateTime(2014, 1, 13, 21, 0, 0)) 'Adicionando a 13/01/2014
            _Datas.Add(New DateTime(2014, 5, 21, 18, 0, 0)) 'Adicionando a 21/05/2014
            _Datas.Add(New DateTime(2014, 5, 29, 15, 0, 0)) 'Adicionando a 29/05/2014
            _Datas.Add(New DateTime(2014, 7, 25, 15, 0, 0)) 'Adicionando a 25/07/2014
            _Datas.Add(New DateTime(2014, 9, 23, 12, 0, 0)) 'Adicionando a 23/09/2014
            _Datas.Add(New DateTime(2014, 12, 4, 14, 30, 0)) 'Adicionando a 04/12/2014
            _Datas.Add(New DateTime(2015, 1, 12, 14, 30, 0)) 'Adicionando a 12/01/2015
            _Datas.Add(New DateTime(2015, 5, 5, 15, 0, 0)) 'Adicionando a 05/05/2015
            _Datas.Add(New DateTime(2015, 12, 21, 15, 0, 0)) 'Adicionando a 21/12/2015
            _Datas.Add(New DateTime(2016, 1, 21, 15, 0, 0)) 'Adicionando a 21/01/2016
            _Datas.Add(New DateTime(2016, 1, 26, 15, 0, 0)) 'Adicionando a 26/01/2016
            _Datas.Add(New DateTime(2016, 2, 8, 15, 0, 0)) 'Adicionando a 08/02/2016
            _Datas.Add(New DateTime(2016, 10, 19, 15, 0, 0)) 'Adicionando a 19/10/2016
            _Datas.Add(New DateTime(2017, 2, 2, 10, 0, 0)) 'Adicionando a 02/02/2017
            _Datas.Add(New DateTime(2017, 2, 10, 10, 0, 0)) 'Adicionando a 10/02/2017
            _Datas.Add(New DateTime(2017, 2, 28, 10, 0, 0)) 'Adicionando a 28/02/2017
            _Datas.Add(New DateTime(2017, 6, 6, 10, 0, 0)) 'Adicionando a 06/06/2017
            _Datas.Add(New DateTime(2018, 3, 8, 10, 0, 0)) 'Adicionando a 08/03/2018
            _Datas.Add(New DateTime(2018, 6, 4, 10, 0, 0)) 'Adicionando a 04/06/2018
            _Datas.Add(New DateTime(2018, 9, 25, 10, 0, 0)) 'Adicionando a 25/09/2018
            _Datas.Add(New DateTime(2019, 5, 20, 10, 0, 0)) 'Adicionando a 20/05/2019
            _Datas.Add(New DateTime(2019, 8, 27, 10, 0, 0)) 'Adicionando a 27/08/2019
            _Datas.Add(New DateTime(2020, 4, 9, 10, 0, 0)) 'Adicionando a 09/04/2020
            _Datas.Add(New DateTime(2020, 4, 22, 10, 0, 0)) 'Adicionando a 22/04/2020
            _Datas.Add(New DateTime(2020, 4, 23, 10, 0, 0)) 'Adicionando a 23/04/2020
            _Datas.Add(New DateTime(2020, 4, 30, 10, 0, 0)) 'Adicionando a 30/04/2020

            _Datas.Add(New DateTime(2022, 9, 28, 10, 0, 0)) 'Adicionando a 28/09/2022
            _Datas.Add(New DateTime(2023, 3, 28, 10, 0, 0)) 'Adicionando a 28/03/2023 - tabelas nulls
            _Datas.Add(New DateTime(2023, 10, 23, 10, 0, 0)) 'Adicionando a 23/10/2023

            ' Runs after the date list is filled, every time an instance is created, not once per
            ' process. Building this service therefore always has a side effect on the
            ' anonymisation script. If this call throws, the exception leaves New and the caller
            ' gets no instance.
            Call InovarDal.AnonimizadorBDs.UpdateScript(MilaLia.Core.Shared.BdItem.FSE)

        End Sub

#End Region

    End Class

End Namespace
