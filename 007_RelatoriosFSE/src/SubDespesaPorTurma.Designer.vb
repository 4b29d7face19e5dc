Partial Class SubDespesaPorTurma
    Inherits Telerik.Reporting.Report

    Private Sub InitializeComponent()
        Dim TableGroup1 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup2 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup3 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup4 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup5 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup6 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup7 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup8 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup9 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup10 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Me.detail = New Telerik.Reporting.DetailSection()
        Me.Table1 = New Telerik.Reporting.Table()
        Me.txtNumeroCabecalho = New Telerik.Reporting.TextBox()
        Me.txtNumero = New Telerik.Reporting.TextBox()
        Me.txtNomeCabecalho = New Telerik.Reporting.TextBox()
        Me.txtNome = New Telerik.Reporting.TextBox()
        Me.txtNIFCabecalho = New Telerik.Reporting.TextBox()
        Me.txtNIF = New Telerik.Reporting.TextBox()
        Me.txtNIBCabecalho = New Telerik.Reporting.TextBox()
        Me.txtNIB = New Telerik.Reporting.TextBox()
        Me.txtEscalaoCabecalho = New Telerik.Reporting.TextBox()
        Me.txtEscalao = New Telerik.Reporting.TextBox()
        Me.txtIdadeCabecalho = New Telerik.Reporting.TextBox()
        Me.txtIdade = New Telerik.Reporting.TextBox()
        Me.txtValorCabecalho = New Telerik.Reporting.TextBox()
        Me.txtValor = New Telerik.Reporting.TextBox()
        Me.txtTotalTexto = New Telerik.Reporting.TextBox()
        Me.txtTotalValor = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'detail
        '
        Me.detail.Height = Telerik.Reporting.Drawing.Unit.Cm(1.6R)
        Me.detail.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Table1})
        Me.detail.Name = "detail"
        '
        'Table1
        '
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(0.8R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(6.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(2.0R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(4.6R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.3R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.1R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(3.0R)))
        Me.Table1.Body.Rows.Add(New Telerik.Reporting.TableBodyRow(Telerik.Reporting.Drawing.Unit.Cm(0.6R)))
        Me.Table1.Body.Rows.Add(New Telerik.Reporting.TableBodyRow(Telerik.Reporting.Drawing.Unit.Cm(0.5R)))
        Me.Table1.Body.Rows.Add(New Telerik.Reporting.TableBodyRow(Telerik.Reporting.Drawing.Unit.Cm(0.5R)))
        Me.Table1.Body.SetCellContent(0, 0, Me.txtNumeroCabecalho)
        Me.Table1.Body.SetCellContent(1, 0, Me.txtNumero)
        Me.Table1.Body.SetCellContent(0, 1, Me.txtNomeCabecalho)
        Me.Table1.Body.SetCellContent(1, 1, Me.txtNome)
        Me.Table1.Body.SetCellContent(0, 2, Me.txtNIFCabecalho)
        Me.Table1.Body.SetCellContent(1, 2, Me.txtNIF)
        Me.Table1.Body.SetCellContent(0, 3, Me.txtNIBCabecalho)
        Me.Table1.Body.SetCellContent(1, 3, Me.txtNIB)
        Me.Table1.Body.SetCellContent(0, 4, Me.txtEscalaoCabecalho)
        Me.Table1.Body.SetCellContent(1, 4, Me.txtEscalao)
        Me.Table1.Body.SetCellContent(0, 5, Me.txtIdadeCabecalho)
        Me.Table1.Body.SetCellContent(1, 5, Me.txtIdade)
        Me.Table1.Body.SetCellContent(0, 6, Me.txtValorCabecalho)
        Me.Table1.Body.SetCellContent(1, 6, Me.txtValor)
        Me.Table1.Body.SetCellContent(2, 1, Me.txtTotalTexto)
        Me.Table1.Body.SetCellContent(2, 6, Me.txtTotalValor)
        TableGroup1.Name = "colNumero"
        Me.Table1.ColumnGroups.Add(TableGroup1)
        TableGroup2.Name = "colNome"
        Me.Table1.ColumnGroups.Add(TableGroup2)
        TableGroup3.Name = "colNIF"
        Me.Table1.ColumnGroups.Add(TableGroup3)
        TableGroup4.Name = "colNIB"
        Me.Table1.ColumnGroups.Add(TableGroup4)
        TableGroup5.Name = "colEscalao"
        Me.Table1.ColumnGroups.Add(TableGroup5)
        TableGroup6.Name = "colIdade"
        Me.Table1.ColumnGroups.Add(TableGroup6)
        TableGroup7.Name = "colValor"
        Me.Table1.ColumnGroups.Add(TableGroup7)
        Me.Table1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtNumeroCabecalho, Me.txtNumero, Me.txtNomeCabecalho, Me.txtNome, Me.txtNIFCabecalho, Me.txtNIF, Me.txtNIBCabecalho, Me.txtNIB, Me.txtEscalaoCabecalho, Me.txtEscalao, Me.txtIdadeCabecalho, Me.txtIdade, Me.txtValorCabecalho, Me.txtValor, Me.txtTotalTexto, Me.txtTotalValor})
        Me.Table1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0.0R), Telerik.Reporting.Drawing.Unit.Cm(0.0R))
        Me.Table1.Name = "Table1"
        TableGroup8.Name = "Cabecalho"
        TableGroup9.Groupings.Add(New Telerik.Reporting.Grouping(Nothing))
        TableGroup9.Name = "DetailGroup"
        TableGroup10.Name = "Total"
        Me.Table1.RowGroups.Add(TableGroup8)
        Me.Table1.RowGroups.Add(TableGroup9)
        Me.Table1.RowGroups.Add(TableGroup10)
        Me.Table1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(19.0R), Telerik.Reporting.Drawing.Unit.Cm(1.6R))
        '
        'txtNumeroCabecalho
        '
        Me.txtNumeroCabecalho.Name = "txtNumeroCabecalho"
        Me.txtNumeroCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(0.8R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtNumeroCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtNumeroCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNumeroCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNumeroCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtNumeroCabecalho.Style.Font.Bold = True
        Me.txtNumeroCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNumeroCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNumeroCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNumeroCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtNumeroCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNumeroCabecalho.TextWrap = True
        Me.txtNumeroCabecalho.Value = "Nº"
        '
        'txtNumero
        '
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(0.8R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtNumero.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNumero.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNumero.Style.Color = System.Drawing.Color.Black
        Me.txtNumero.Style.Font.Bold = False
        Me.txtNumero.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNumero.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNumero.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNumero.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtNumero.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNumero.TextWrap = False
        Me.txtNumero.Value = "= RowNumber()"
        '
        'txtNomeCabecalho
        '
        Me.txtNomeCabecalho.Name = "txtNomeCabecalho"
        Me.txtNomeCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(6.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtNomeCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtNomeCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNomeCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNomeCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtNomeCabecalho.Style.Font.Bold = True
        Me.txtNomeCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNomeCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNomeCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNomeCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtNomeCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNomeCabecalho.TextWrap = True
        Me.txtNomeCabecalho.Value = "Nome"
        '
        'txtNome
        '
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(6.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtNome.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNome.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNome.Style.Color = System.Drawing.Color.Black
        Me.txtNome.Style.Font.Bold = False
        Me.txtNome.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNome.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNome.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNome.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.txtNome.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNome.TextWrap = False
        Me.txtNome.Value = "= Fields.Nome"
        '
        'txtNIFCabecalho
        '
        Me.txtNIFCabecalho.Name = "txtNIFCabecalho"
        Me.txtNIFCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.0R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtNIFCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtNIFCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNIFCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNIFCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtNIFCabecalho.Style.Font.Bold = True
        Me.txtNIFCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNIFCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNIFCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNIFCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtNIFCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNIFCabecalho.TextWrap = True
        Me.txtNIFCabecalho.Value = "NIF"
        '
        'txtNIF
        '
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtNIF.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNIF.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNIF.Style.Color = System.Drawing.Color.Black
        Me.txtNIF.Style.Font.Bold = False
        Me.txtNIF.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNIF.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNIF.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNIF.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtNIF.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNIF.TextWrap = False
        Me.txtNIF.Value = "= Fields.NIF"
        '
        'txtNIBCabecalho
        '
        Me.txtNIBCabecalho.Name = "txtNIBCabecalho"
        Me.txtNIBCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(4.6R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtNIBCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtNIBCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNIBCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNIBCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtNIBCabecalho.Style.Font.Bold = True
        Me.txtNIBCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNIBCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNIBCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNIBCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtNIBCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNIBCabecalho.TextWrap = True
        Me.txtNIBCabecalho.Value = "IBAN"
        '
        'txtNIB
        '
        Me.txtNIB.Name = "txtNIB"
        Me.txtNIB.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(4.6R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtNIB.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNIB.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNIB.Style.Color = System.Drawing.Color.Black
        Me.txtNIB.Style.Font.Bold = False
        Me.txtNIB.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNIB.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNIB.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNIB.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.txtNIB.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNIB.TextWrap = False
        Me.txtNIB.Value = "= Fields.NIB"
        '
        'txtEscalaoCabecalho
        '
        Me.txtEscalaoCabecalho.Name = "txtEscalaoCabecalho"
        Me.txtEscalaoCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.3R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtEscalaoCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtEscalaoCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtEscalaoCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtEscalaoCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtEscalaoCabecalho.Style.Font.Bold = True
        Me.txtEscalaoCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtEscalaoCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtEscalaoCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtEscalaoCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtEscalaoCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtEscalaoCabecalho.TextWrap = True
        Me.txtEscalaoCabecalho.Value = "Escalão"
        '
        'txtEscalao
        '
        Me.txtEscalao.Name = "txtEscalao"
        Me.txtEscalao.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.3R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtEscalao.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtEscalao.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtEscalao.Style.Color = System.Drawing.Color.Black
        Me.txtEscalao.Style.Font.Bold = False
        Me.txtEscalao.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtEscalao.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtEscalao.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtEscalao.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtEscalao.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtEscalao.TextWrap = False
        Me.txtEscalao.Value = "= Fields.Escalao"
        '
        'txtIdadeCabecalho
        '
        Me.txtIdadeCabecalho.Name = "txtIdadeCabecalho"
        Me.txtIdadeCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.1R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtIdadeCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtIdadeCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtIdadeCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtIdadeCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtIdadeCabecalho.Style.Font.Bold = True
        Me.txtIdadeCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtIdadeCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtIdadeCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtIdadeCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtIdadeCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtIdadeCabecalho.TextWrap = True
        Me.txtIdadeCabecalho.Value = "Idade"
        '
        'txtIdade
        '
        Me.txtIdade.Name = "txtIdade"
        Me.txtIdade.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.1R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtIdade.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtIdade.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtIdade.Style.Color = System.Drawing.Color.Black
        Me.txtIdade.Style.Font.Bold = False
        Me.txtIdade.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtIdade.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtIdade.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtIdade.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtIdade.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtIdade.TextWrap = False
        Me.txtIdade.Value = "= Fields.Idade"
        '
        'txtValorCabecalho
        '
        Me.txtValorCabecalho.Name = "txtValorCabecalho"
        Me.txtValorCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.0R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtValorCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtValorCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtValorCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtValorCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtValorCabecalho.Style.Font.Bold = True
        Me.txtValorCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtValorCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtValorCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtValorCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtValorCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtValorCabecalho.TextWrap = True
        Me.txtValorCabecalho.Value = "Valor"
        '
        'txtValor
        '
        Me.txtValor.Format = "{0:N2}"
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtValor.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtValor.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtValor.Style.Color = System.Drawing.Color.Black
        Me.txtValor.Style.Font.Bold = False
        Me.txtValor.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtValor.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtValor.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtValor.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtValor.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtValor.TextWrap = False
        Me.txtValor.Value = "= Fields.Total"
        '
        'txtTotalTexto
        '
        Me.txtTotalTexto.Name = "txtTotalTexto"
        Me.txtTotalTexto.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(6.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalTexto.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalTexto.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalTexto.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalTexto.Style.Color = System.Drawing.Color.Black
        Me.txtTotalTexto.Style.Font.Bold = True
        Me.txtTotalTexto.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalTexto.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalTexto.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalTexto.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalTexto.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalTexto.TextWrap = False
        Me.txtTotalTexto.Value = "Total"
        '
        'txtTotalValor
        '
        Me.txtTotalValor.Format = "{0:N2}"
        Me.txtTotalValor.Name = "txtTotalValor"
        Me.txtTotalValor.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalValor.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalValor.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalValor.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalValor.Style.Color = System.Drawing.Color.Black
        Me.txtTotalValor.Style.Font.Bold = True
        Me.txtTotalValor.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalValor.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalValor.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalValor.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalValor.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalValor.TextWrap = False
        Me.txtTotalValor.Value = "= Sum(Fields.Total)"
        '
        'SubDespesaPorTurma
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.detail})
        Me.Name = "SubDespesaPorTurma"
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins = New Telerik.Reporting.Drawing.MarginsU(Telerik.Reporting.Drawing.Unit.Mm(10.0R), Telerik.Reporting.Drawing.Unit.Mm(10.0R), Telerik.Reporting.Drawing.Unit.Mm(0.0R), Telerik.Reporting.Drawing.Unit.Mm(0.0R))
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Width = Telerik.Reporting.Drawing.Unit.Cm(19.0R)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents detail As Telerik.Reporting.DetailSection
    Private WithEvents Table1 As Telerik.Reporting.Table
    Private WithEvents txtNumeroCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtNumero As Telerik.Reporting.TextBox
    Private WithEvents txtNomeCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtNome As Telerik.Reporting.TextBox
    Private WithEvents txtNIFCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtNIF As Telerik.Reporting.TextBox
    Private WithEvents txtNIBCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtNIB As Telerik.Reporting.TextBox
    Private WithEvents txtEscalaoCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtEscalao As Telerik.Reporting.TextBox
    Private WithEvents txtIdadeCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtIdade As Telerik.Reporting.TextBox
    Private WithEvents txtValorCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtValor As Telerik.Reporting.TextBox
    Private WithEvents txtTotalTexto As Telerik.Reporting.TextBox
    Private WithEvents txtTotalValor As Telerik.Reporting.TextBox
End Class
