Partial Class SubDespesaPorTurmaAnual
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
        Dim TableGroup11 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup12 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup13 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup14 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup15 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup16 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup17 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup18 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup19 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup20 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup21 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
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
        Me.txtSetembroCabecalho = New Telerik.Reporting.TextBox()
        Me.txtSetembro = New Telerik.Reporting.TextBox()
        Me.txtOutubroCabecalho = New Telerik.Reporting.TextBox()
        Me.txtOutubro = New Telerik.Reporting.TextBox()
        Me.txtNovembroCabecalho = New Telerik.Reporting.TextBox()
        Me.txtNovembro = New Telerik.Reporting.TextBox()
        Me.txtDezembroCabecalho = New Telerik.Reporting.TextBox()
        Me.txtDezembro = New Telerik.Reporting.TextBox()
        Me.txtJaneiroCabecalho = New Telerik.Reporting.TextBox()
        Me.txtJaneiro = New Telerik.Reporting.TextBox()
        Me.txtFevereiroCabecalho = New Telerik.Reporting.TextBox()
        Me.txtFevereiro = New Telerik.Reporting.TextBox()
        Me.txtMarcoCabecalho = New Telerik.Reporting.TextBox()
        Me.txtMarco = New Telerik.Reporting.TextBox()
        Me.txtAbrilCabecalho = New Telerik.Reporting.TextBox()
        Me.txtAbril = New Telerik.Reporting.TextBox()
        Me.txtMaioCabecalho = New Telerik.Reporting.TextBox()
        Me.txtMaio = New Telerik.Reporting.TextBox()
        Me.txtJunhoCabecalho = New Telerik.Reporting.TextBox()
        Me.txtJunho = New Telerik.Reporting.TextBox()
        Me.txtJulhoCabecalho = New Telerik.Reporting.TextBox()
        Me.txtJulho = New Telerik.Reporting.TextBox()
        Me.txtTotalCabecalho = New Telerik.Reporting.TextBox()
        Me.txtTotal = New Telerik.Reporting.TextBox()
        Me.txtTotalTexto = New Telerik.Reporting.TextBox()
        Me.txtTotalSetembro = New Telerik.Reporting.TextBox()
        Me.txtTotalOutubro = New Telerik.Reporting.TextBox()
        Me.txtTotalNovembro = New Telerik.Reporting.TextBox()
        Me.txtTotalDezembro = New Telerik.Reporting.TextBox()
        Me.txtTotalJaneiro = New Telerik.Reporting.TextBox()
        Me.txtTotalFevereiro = New Telerik.Reporting.TextBox()
        Me.txtTotalMarco = New Telerik.Reporting.TextBox()
        Me.txtTotalAbril = New Telerik.Reporting.TextBox()
        Me.txtTotalMaio = New Telerik.Reporting.TextBox()
        Me.txtTotalJunho = New Telerik.Reporting.TextBox()
        Me.txtTotalJulho = New Telerik.Reporting.TextBox()
        Me.txtTotalTotal = New Telerik.Reporting.TextBox()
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
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(0.7R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(4.6R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.7R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(3.6R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.0R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(0.9R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.2R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(2.0R)))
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
        Me.Table1.Body.SetCellContent(0, 6, Me.txtSetembroCabecalho)
        Me.Table1.Body.SetCellContent(1, 6, Me.txtSetembro)
        Me.Table1.Body.SetCellContent(0, 7, Me.txtOutubroCabecalho)
        Me.Table1.Body.SetCellContent(1, 7, Me.txtOutubro)
        Me.Table1.Body.SetCellContent(0, 8, Me.txtNovembroCabecalho)
        Me.Table1.Body.SetCellContent(1, 8, Me.txtNovembro)
        Me.Table1.Body.SetCellContent(0, 9, Me.txtDezembroCabecalho)
        Me.Table1.Body.SetCellContent(1, 9, Me.txtDezembro)
        Me.Table1.Body.SetCellContent(0, 10, Me.txtJaneiroCabecalho)
        Me.Table1.Body.SetCellContent(1, 10, Me.txtJaneiro)
        Me.Table1.Body.SetCellContent(0, 11, Me.txtFevereiroCabecalho)
        Me.Table1.Body.SetCellContent(1, 11, Me.txtFevereiro)
        Me.Table1.Body.SetCellContent(0, 12, Me.txtMarcoCabecalho)
        Me.Table1.Body.SetCellContent(1, 12, Me.txtMarco)
        Me.Table1.Body.SetCellContent(0, 13, Me.txtAbrilCabecalho)
        Me.Table1.Body.SetCellContent(1, 13, Me.txtAbril)
        Me.Table1.Body.SetCellContent(0, 14, Me.txtMaioCabecalho)
        Me.Table1.Body.SetCellContent(1, 14, Me.txtMaio)
        Me.Table1.Body.SetCellContent(0, 15, Me.txtJunhoCabecalho)
        Me.Table1.Body.SetCellContent(1, 15, Me.txtJunho)
        Me.Table1.Body.SetCellContent(0, 16, Me.txtJulhoCabecalho)
        Me.Table1.Body.SetCellContent(1, 16, Me.txtJulho)
        Me.Table1.Body.SetCellContent(0, 17, Me.txtTotalCabecalho)
        Me.Table1.Body.SetCellContent(1, 17, Me.txtTotal)
        Me.Table1.Body.SetCellContent(2, 1, Me.txtTotalTexto)
        Me.Table1.Body.SetCellContent(2, 6, Me.txtTotalSetembro)
        Me.Table1.Body.SetCellContent(2, 7, Me.txtTotalOutubro)
        Me.Table1.Body.SetCellContent(2, 8, Me.txtTotalNovembro)
        Me.Table1.Body.SetCellContent(2, 9, Me.txtTotalDezembro)
        Me.Table1.Body.SetCellContent(2, 10, Me.txtTotalJaneiro)
        Me.Table1.Body.SetCellContent(2, 11, Me.txtTotalFevereiro)
        Me.Table1.Body.SetCellContent(2, 12, Me.txtTotalMarco)
        Me.Table1.Body.SetCellContent(2, 13, Me.txtTotalAbril)
        Me.Table1.Body.SetCellContent(2, 14, Me.txtTotalMaio)
        Me.Table1.Body.SetCellContent(2, 15, Me.txtTotalJunho)
        Me.Table1.Body.SetCellContent(2, 16, Me.txtTotalJulho)
        Me.Table1.Body.SetCellContent(2, 17, Me.txtTotalTotal)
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
        TableGroup7.Name = "colSetembro"
        Me.Table1.ColumnGroups.Add(TableGroup7)
        TableGroup8.Name = "colOutubro"
        Me.Table1.ColumnGroups.Add(TableGroup8)
        TableGroup9.Name = "colNovembro"
        Me.Table1.ColumnGroups.Add(TableGroup9)
        TableGroup10.Name = "colDezembro"
        Me.Table1.ColumnGroups.Add(TableGroup10)
        TableGroup11.Name = "colJaneiro"
        Me.Table1.ColumnGroups.Add(TableGroup11)
        TableGroup12.Name = "colFevereiro"
        Me.Table1.ColumnGroups.Add(TableGroup12)
        TableGroup13.Name = "colMarco"
        Me.Table1.ColumnGroups.Add(TableGroup13)
        TableGroup14.Name = "colAbril"
        Me.Table1.ColumnGroups.Add(TableGroup14)
        TableGroup15.Name = "colMaio"
        Me.Table1.ColumnGroups.Add(TableGroup15)
        TableGroup16.Name = "colJunho"
        Me.Table1.ColumnGroups.Add(TableGroup16)
        TableGroup17.Name = "colJulho"
        Me.Table1.ColumnGroups.Add(TableGroup17)
        TableGroup18.Name = "colTotal"
        Me.Table1.ColumnGroups.Add(TableGroup18)
        Me.Table1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtNumeroCabecalho, Me.txtNumero, Me.txtNomeCabecalho, Me.txtNome, Me.txtNIFCabecalho, Me.txtNIF, Me.txtNIBCabecalho, Me.txtNIB, Me.txtEscalaoCabecalho, Me.txtEscalao, Me.txtIdadeCabecalho, Me.txtIdade, Me.txtSetembroCabecalho, Me.txtSetembro, Me.txtOutubroCabecalho, Me.txtOutubro, Me.txtNovembroCabecalho, Me.txtNovembro, Me.txtDezembroCabecalho, Me.txtDezembro, Me.txtJaneiroCabecalho, Me.txtJaneiro, Me.txtFevereiroCabecalho, Me.txtFevereiro, Me.txtMarcoCabecalho, Me.txtMarco, Me.txtAbrilCabecalho, Me.txtAbril, Me.txtMaioCabecalho, Me.txtMaio, Me.txtJunhoCabecalho, Me.txtJunho, Me.txtJulhoCabecalho, Me.txtJulho, Me.txtTotalCabecalho, Me.txtTotal, Me.txtTotalTexto, Me.txtTotalSetembro, Me.txtTotalOutubro, Me.txtTotalNovembro, Me.txtTotalDezembro, Me.txtTotalJaneiro, Me.txtTotalFevereiro, Me.txtTotalMarco, Me.txtTotalAbril, Me.txtTotalMaio, Me.txtTotalJunho, Me.txtTotalJulho, Me.txtTotalTotal})
        Me.Table1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0.0R), Telerik.Reporting.Drawing.Unit.Cm(0.0R))
        Me.Table1.Name = "Table1"
        TableGroup19.Name = "Cabecalho"
        TableGroup20.Groupings.Add(New Telerik.Reporting.Grouping(Nothing))
        TableGroup20.Name = "DetailGroup"
        TableGroup21.Name = "Total"
        Me.Table1.RowGroups.Add(TableGroup19)
        Me.Table1.RowGroups.Add(TableGroup20)
        Me.Table1.RowGroups.Add(TableGroup21)
        Me.Table1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(27.7R), Telerik.Reporting.Drawing.Unit.Cm(1.6R))
        '
        'txtNumeroCabecalho
        '
        Me.txtNumeroCabecalho.Name = "txtNumeroCabecalho"
        Me.txtNumeroCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(0.7R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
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
        Me.txtNumero.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(0.7R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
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
        Me.txtNomeCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(4.6R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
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
        Me.txtNome.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(4.6R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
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
        Me.txtNIFCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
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
        Me.txtNIF.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.7R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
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
        Me.txtNIBCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.6R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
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
        Me.txtNIB.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.6R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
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
        Me.txtEscalaoCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.0R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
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
        Me.txtEscalao.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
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
        Me.txtIdadeCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(0.9R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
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
        Me.txtIdade.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(0.9R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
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
        'txtSetembroCabecalho
        '
        Me.txtSetembroCabecalho.Name = "txtSetembroCabecalho"
        Me.txtSetembroCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtSetembroCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtSetembroCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtSetembroCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtSetembroCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtSetembroCabecalho.Style.Font.Bold = True
        Me.txtSetembroCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtSetembroCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtSetembroCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtSetembroCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtSetembroCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtSetembroCabecalho.TextWrap = True
        Me.txtSetembroCabecalho.Value = "Set"
        '
        'txtSetembro
        '
        Me.txtSetembro.Format = "{0:N2}"
        Me.txtSetembro.Name = "txtSetembro"
        Me.txtSetembro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtSetembro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtSetembro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtSetembro.Style.Color = System.Drawing.Color.Black
        Me.txtSetembro.Style.Font.Bold = False
        Me.txtSetembro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtSetembro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtSetembro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtSetembro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtSetembro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtSetembro.TextWrap = False
        Me.txtSetembro.Value = "= Fields.Setembro"
        '
        'txtOutubroCabecalho
        '
        Me.txtOutubroCabecalho.Name = "txtOutubroCabecalho"
        Me.txtOutubroCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtOutubroCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtOutubroCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtOutubroCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtOutubroCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtOutubroCabecalho.Style.Font.Bold = True
        Me.txtOutubroCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtOutubroCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtOutubroCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtOutubroCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtOutubroCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtOutubroCabecalho.TextWrap = True
        Me.txtOutubroCabecalho.Value = "Out"
        '
        'txtOutubro
        '
        Me.txtOutubro.Format = "{0:N2}"
        Me.txtOutubro.Name = "txtOutubro"
        Me.txtOutubro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtOutubro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtOutubro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtOutubro.Style.Color = System.Drawing.Color.Black
        Me.txtOutubro.Style.Font.Bold = False
        Me.txtOutubro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtOutubro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtOutubro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtOutubro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtOutubro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtOutubro.TextWrap = False
        Me.txtOutubro.Value = "= Fields.Outubro"
        '
        'txtNovembroCabecalho
        '
        Me.txtNovembroCabecalho.Name = "txtNovembroCabecalho"
        Me.txtNovembroCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtNovembroCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtNovembroCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNovembroCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNovembroCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtNovembroCabecalho.Style.Font.Bold = True
        Me.txtNovembroCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNovembroCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNovembroCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNovembroCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtNovembroCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNovembroCabecalho.TextWrap = True
        Me.txtNovembroCabecalho.Value = "Nov"
        '
        'txtNovembro
        '
        Me.txtNovembro.Format = "{0:N2}"
        Me.txtNovembro.Name = "txtNovembro"
        Me.txtNovembro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtNovembro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtNovembro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtNovembro.Style.Color = System.Drawing.Color.Black
        Me.txtNovembro.Style.Font.Bold = False
        Me.txtNovembro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtNovembro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNovembro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtNovembro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtNovembro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtNovembro.TextWrap = False
        Me.txtNovembro.Value = "= Fields.Novembro"
        '
        'txtDezembroCabecalho
        '
        Me.txtDezembroCabecalho.Name = "txtDezembroCabecalho"
        Me.txtDezembroCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtDezembroCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtDezembroCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtDezembroCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtDezembroCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtDezembroCabecalho.Style.Font.Bold = True
        Me.txtDezembroCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtDezembroCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtDezembroCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtDezembroCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtDezembroCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtDezembroCabecalho.TextWrap = True
        Me.txtDezembroCabecalho.Value = "Dez"
        '
        'txtDezembro
        '
        Me.txtDezembro.Format = "{0:N2}"
        Me.txtDezembro.Name = "txtDezembro"
        Me.txtDezembro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtDezembro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtDezembro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtDezembro.Style.Color = System.Drawing.Color.Black
        Me.txtDezembro.Style.Font.Bold = False
        Me.txtDezembro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtDezembro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtDezembro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtDezembro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtDezembro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtDezembro.TextWrap = False
        Me.txtDezembro.Value = "= Fields.Dezembro"
        '
        'txtJaneiroCabecalho
        '
        Me.txtJaneiroCabecalho.Name = "txtJaneiroCabecalho"
        Me.txtJaneiroCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtJaneiroCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtJaneiroCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtJaneiroCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtJaneiroCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtJaneiroCabecalho.Style.Font.Bold = True
        Me.txtJaneiroCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtJaneiroCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJaneiroCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJaneiroCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtJaneiroCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtJaneiroCabecalho.TextWrap = True
        Me.txtJaneiroCabecalho.Value = "Jan"
        '
        'txtJaneiro
        '
        Me.txtJaneiro.Format = "{0:N2}"
        Me.txtJaneiro.Name = "txtJaneiro"
        Me.txtJaneiro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtJaneiro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtJaneiro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtJaneiro.Style.Color = System.Drawing.Color.Black
        Me.txtJaneiro.Style.Font.Bold = False
        Me.txtJaneiro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtJaneiro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJaneiro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJaneiro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtJaneiro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtJaneiro.TextWrap = False
        Me.txtJaneiro.Value = "= Fields.Janeiro"
        '
        'txtFevereiroCabecalho
        '
        Me.txtFevereiroCabecalho.Name = "txtFevereiroCabecalho"
        Me.txtFevereiroCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtFevereiroCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtFevereiroCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtFevereiroCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtFevereiroCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtFevereiroCabecalho.Style.Font.Bold = True
        Me.txtFevereiroCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtFevereiroCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtFevereiroCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtFevereiroCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtFevereiroCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtFevereiroCabecalho.TextWrap = True
        Me.txtFevereiroCabecalho.Value = "Fev"
        '
        'txtFevereiro
        '
        Me.txtFevereiro.Format = "{0:N2}"
        Me.txtFevereiro.Name = "txtFevereiro"
        Me.txtFevereiro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtFevereiro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtFevereiro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtFevereiro.Style.Color = System.Drawing.Color.Black
        Me.txtFevereiro.Style.Font.Bold = False
        Me.txtFevereiro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtFevereiro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtFevereiro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtFevereiro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtFevereiro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtFevereiro.TextWrap = False
        Me.txtFevereiro.Value = "= Fields.Fevereiro"
        '
        'txtMarcoCabecalho
        '
        Me.txtMarcoCabecalho.Name = "txtMarcoCabecalho"
        Me.txtMarcoCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtMarcoCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtMarcoCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtMarcoCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtMarcoCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtMarcoCabecalho.Style.Font.Bold = True
        Me.txtMarcoCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtMarcoCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtMarcoCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtMarcoCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtMarcoCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtMarcoCabecalho.TextWrap = True
        Me.txtMarcoCabecalho.Value = "Mar"
        '
        'txtMarco
        '
        Me.txtMarco.Format = "{0:N2}"
        Me.txtMarco.Name = "txtMarco"
        Me.txtMarco.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtMarco.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtMarco.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtMarco.Style.Color = System.Drawing.Color.Black
        Me.txtMarco.Style.Font.Bold = False
        Me.txtMarco.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtMarco.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtMarco.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtMarco.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtMarco.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtMarco.TextWrap = False
        Me.txtMarco.Value = "= Fields.Marco"
        '
        'txtAbrilCabecalho
        '
        Me.txtAbrilCabecalho.Name = "txtAbrilCabecalho"
        Me.txtAbrilCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtAbrilCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtAbrilCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtAbrilCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtAbrilCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtAbrilCabecalho.Style.Font.Bold = True
        Me.txtAbrilCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtAbrilCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtAbrilCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtAbrilCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtAbrilCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtAbrilCabecalho.TextWrap = True
        Me.txtAbrilCabecalho.Value = "Abr"
        '
        'txtAbril
        '
        Me.txtAbril.Format = "{0:N2}"
        Me.txtAbril.Name = "txtAbril"
        Me.txtAbril.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtAbril.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtAbril.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtAbril.Style.Color = System.Drawing.Color.Black
        Me.txtAbril.Style.Font.Bold = False
        Me.txtAbril.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtAbril.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtAbril.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtAbril.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtAbril.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtAbril.TextWrap = False
        Me.txtAbril.Value = "= Fields.Abril"
        '
        'txtMaioCabecalho
        '
        Me.txtMaioCabecalho.Name = "txtMaioCabecalho"
        Me.txtMaioCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtMaioCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtMaioCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtMaioCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtMaioCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtMaioCabecalho.Style.Font.Bold = True
        Me.txtMaioCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtMaioCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtMaioCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtMaioCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtMaioCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtMaioCabecalho.TextWrap = True
        Me.txtMaioCabecalho.Value = "Mai"
        '
        'txtMaio
        '
        Me.txtMaio.Format = "{0:N2}"
        Me.txtMaio.Name = "txtMaio"
        Me.txtMaio.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtMaio.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtMaio.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtMaio.Style.Color = System.Drawing.Color.Black
        Me.txtMaio.Style.Font.Bold = False
        Me.txtMaio.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtMaio.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtMaio.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtMaio.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtMaio.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtMaio.TextWrap = False
        Me.txtMaio.Value = "= Fields.Maio"
        '
        'txtJunhoCabecalho
        '
        Me.txtJunhoCabecalho.Name = "txtJunhoCabecalho"
        Me.txtJunhoCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtJunhoCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtJunhoCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtJunhoCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtJunhoCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtJunhoCabecalho.Style.Font.Bold = True
        Me.txtJunhoCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtJunhoCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJunhoCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJunhoCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtJunhoCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtJunhoCabecalho.TextWrap = True
        Me.txtJunhoCabecalho.Value = "Jun"
        '
        'txtJunho
        '
        Me.txtJunho.Format = "{0:N2}"
        Me.txtJunho.Name = "txtJunho"
        Me.txtJunho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtJunho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtJunho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtJunho.Style.Color = System.Drawing.Color.Black
        Me.txtJunho.Style.Font.Bold = False
        Me.txtJunho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtJunho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJunho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJunho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtJunho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtJunho.TextWrap = False
        Me.txtJunho.Value = "= Fields.Junho"
        '
        'txtJulhoCabecalho
        '
        Me.txtJulhoCabecalho.Name = "txtJulhoCabecalho"
        Me.txtJulhoCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtJulhoCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtJulhoCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtJulhoCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtJulhoCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtJulhoCabecalho.Style.Font.Bold = True
        Me.txtJulhoCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtJulhoCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJulhoCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJulhoCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtJulhoCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtJulhoCabecalho.TextWrap = True
        Me.txtJulhoCabecalho.Value = "Jul"
        '
        'txtJulho
        '
        Me.txtJulho.Format = "{0:N2}"
        Me.txtJulho.Name = "txtJulho"
        Me.txtJulho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtJulho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtJulho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtJulho.Style.Color = System.Drawing.Color.Black
        Me.txtJulho.Style.Font.Bold = False
        Me.txtJulho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtJulho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJulho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtJulho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtJulho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtJulho.TextWrap = False
        Me.txtJulho.Value = "= Fields.Julho"
        '
        'txtTotalCabecalho
        '
        Me.txtTotalCabecalho.Name = "txtTotalCabecalho"
        Me.txtTotalCabecalho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.0R), Telerik.Reporting.Drawing.Unit.Cm(0.6R))
        Me.txtTotalCabecalho.Style.BackgroundColor = System.Drawing.Color.Navy
        Me.txtTotalCabecalho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalCabecalho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalCabecalho.Style.Color = System.Drawing.Color.White
        Me.txtTotalCabecalho.Style.Font.Bold = True
        Me.txtTotalCabecalho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalCabecalho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalCabecalho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalCabecalho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTotalCabecalho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalCabecalho.TextWrap = True
        Me.txtTotalCabecalho.Value = "Total"
        '
        'txtTotal
        '
        Me.txtTotal.Format = "{0:N2}"
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotal.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotal.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotal.Style.Color = System.Drawing.Color.Black
        Me.txtTotal.Style.Font.Bold = False
        Me.txtTotal.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotal.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotal.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotal.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotal.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotal.TextWrap = False
        Me.txtTotal.Value = "= Fields.Total"
        '
        'txtTotalTexto
        '
        Me.txtTotalTexto.Name = "txtTotalTexto"
        Me.txtTotalTexto.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(4.6R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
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
        'txtTotalSetembro
        '
        Me.txtTotalSetembro.Format = "{0:N2}"
        Me.txtTotalSetembro.Name = "txtTotalSetembro"
        Me.txtTotalSetembro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalSetembro.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalSetembro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalSetembro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalSetembro.Style.Color = System.Drawing.Color.Black
        Me.txtTotalSetembro.Style.Font.Bold = True
        Me.txtTotalSetembro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalSetembro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalSetembro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalSetembro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalSetembro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalSetembro.TextWrap = False
        Me.txtTotalSetembro.Value = "= Sum(Fields.Setembro)"
        '
        'txtTotalOutubro
        '
        Me.txtTotalOutubro.Format = "{0:N2}"
        Me.txtTotalOutubro.Name = "txtTotalOutubro"
        Me.txtTotalOutubro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalOutubro.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalOutubro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalOutubro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalOutubro.Style.Color = System.Drawing.Color.Black
        Me.txtTotalOutubro.Style.Font.Bold = True
        Me.txtTotalOutubro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalOutubro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalOutubro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalOutubro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalOutubro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalOutubro.TextWrap = False
        Me.txtTotalOutubro.Value = "= Sum(Fields.Outubro)"
        '
        'txtTotalNovembro
        '
        Me.txtTotalNovembro.Format = "{0:N2}"
        Me.txtTotalNovembro.Name = "txtTotalNovembro"
        Me.txtTotalNovembro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalNovembro.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalNovembro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalNovembro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalNovembro.Style.Color = System.Drawing.Color.Black
        Me.txtTotalNovembro.Style.Font.Bold = True
        Me.txtTotalNovembro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalNovembro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalNovembro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalNovembro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalNovembro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalNovembro.TextWrap = False
        Me.txtTotalNovembro.Value = "= Sum(Fields.Novembro)"
        '
        'txtTotalDezembro
        '
        Me.txtTotalDezembro.Format = "{0:N2}"
        Me.txtTotalDezembro.Name = "txtTotalDezembro"
        Me.txtTotalDezembro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalDezembro.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalDezembro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalDezembro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalDezembro.Style.Color = System.Drawing.Color.Black
        Me.txtTotalDezembro.Style.Font.Bold = True
        Me.txtTotalDezembro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalDezembro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalDezembro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalDezembro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalDezembro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalDezembro.TextWrap = False
        Me.txtTotalDezembro.Value = "= Sum(Fields.Dezembro)"
        '
        'txtTotalJaneiro
        '
        Me.txtTotalJaneiro.Format = "{0:N2}"
        Me.txtTotalJaneiro.Name = "txtTotalJaneiro"
        Me.txtTotalJaneiro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalJaneiro.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalJaneiro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalJaneiro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalJaneiro.Style.Color = System.Drawing.Color.Black
        Me.txtTotalJaneiro.Style.Font.Bold = True
        Me.txtTotalJaneiro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalJaneiro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalJaneiro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalJaneiro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalJaneiro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalJaneiro.TextWrap = False
        Me.txtTotalJaneiro.Value = "= Sum(Fields.Janeiro)"
        '
        'txtTotalFevereiro
        '
        Me.txtTotalFevereiro.Format = "{0:N2}"
        Me.txtTotalFevereiro.Name = "txtTotalFevereiro"
        Me.txtTotalFevereiro.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalFevereiro.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalFevereiro.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalFevereiro.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalFevereiro.Style.Color = System.Drawing.Color.Black
        Me.txtTotalFevereiro.Style.Font.Bold = True
        Me.txtTotalFevereiro.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalFevereiro.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalFevereiro.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalFevereiro.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalFevereiro.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalFevereiro.TextWrap = False
        Me.txtTotalFevereiro.Value = "= Sum(Fields.Fevereiro)"
        '
        'txtTotalMarco
        '
        Me.txtTotalMarco.Format = "{0:N2}"
        Me.txtTotalMarco.Name = "txtTotalMarco"
        Me.txtTotalMarco.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalMarco.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalMarco.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalMarco.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalMarco.Style.Color = System.Drawing.Color.Black
        Me.txtTotalMarco.Style.Font.Bold = True
        Me.txtTotalMarco.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalMarco.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalMarco.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalMarco.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalMarco.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalMarco.TextWrap = False
        Me.txtTotalMarco.Value = "= Sum(Fields.Marco)"
        '
        'txtTotalAbril
        '
        Me.txtTotalAbril.Format = "{0:N2}"
        Me.txtTotalAbril.Name = "txtTotalAbril"
        Me.txtTotalAbril.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalAbril.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalAbril.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalAbril.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalAbril.Style.Color = System.Drawing.Color.Black
        Me.txtTotalAbril.Style.Font.Bold = True
        Me.txtTotalAbril.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalAbril.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalAbril.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalAbril.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalAbril.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalAbril.TextWrap = False
        Me.txtTotalAbril.Value = "= Sum(Fields.Abril)"
        '
        'txtTotalMaio
        '
        Me.txtTotalMaio.Format = "{0:N2}"
        Me.txtTotalMaio.Name = "txtTotalMaio"
        Me.txtTotalMaio.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalMaio.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalMaio.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalMaio.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalMaio.Style.Color = System.Drawing.Color.Black
        Me.txtTotalMaio.Style.Font.Bold = True
        Me.txtTotalMaio.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalMaio.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalMaio.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalMaio.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalMaio.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalMaio.TextWrap = False
        Me.txtTotalMaio.Value = "= Sum(Fields.Maio)"
        '
        'txtTotalJunho
        '
        Me.txtTotalJunho.Format = "{0:N2}"
        Me.txtTotalJunho.Name = "txtTotalJunho"
        Me.txtTotalJunho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalJunho.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalJunho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalJunho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalJunho.Style.Color = System.Drawing.Color.Black
        Me.txtTotalJunho.Style.Font.Bold = True
        Me.txtTotalJunho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalJunho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalJunho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalJunho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalJunho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalJunho.TextWrap = False
        Me.txtTotalJunho.Value = "= Sum(Fields.Junho)"
        '
        'txtTotalJulho
        '
        Me.txtTotalJulho.Format = "{0:N2}"
        Me.txtTotalJulho.Name = "txtTotalJulho"
        Me.txtTotalJulho.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.2R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalJulho.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalJulho.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalJulho.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalJulho.Style.Color = System.Drawing.Color.Black
        Me.txtTotalJulho.Style.Font.Bold = True
        Me.txtTotalJulho.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalJulho.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalJulho.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalJulho.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalJulho.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalJulho.TextWrap = False
        Me.txtTotalJulho.Value = "= Sum(Fields.Julho)"
        '
        'txtTotalTotal
        '
        Me.txtTotalTotal.Format = "{0:N2}"
        Me.txtTotalTotal.Name = "txtTotalTotal"
        Me.txtTotalTotal.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.txtTotalTotal.Style.BackgroundColor = System.Drawing.Color.LightGray
        Me.txtTotalTotal.Style.BorderColor.Default = System.Drawing.Color.Silver
        Me.txtTotalTotal.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTotalTotal.Style.Color = System.Drawing.Color.Black
        Me.txtTotalTotal.Style.Font.Bold = True
        Me.txtTotalTotal.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(7.0R)
        Me.txtTotalTotal.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalTotal.Style.Padding.Right = Telerik.Reporting.Drawing.Unit.Point(2.0R)
        Me.txtTotalTotal.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalTotal.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTotalTotal.TextWrap = False
        Me.txtTotalTotal.Value = "= Sum(Fields.Total)"
        '
        'SubDespesaPorTurmaAnual
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.detail})
        Me.Name = "SubDespesaPorTurmaAnual"
        Me.PageSettings.Landscape = True
        Me.PageSettings.Margins = New Telerik.Reporting.Drawing.MarginsU(Telerik.Reporting.Drawing.Unit.Mm(10.0R), Telerik.Reporting.Drawing.Unit.Mm(10.0R), Telerik.Reporting.Drawing.Unit.Mm(0.0R), Telerik.Reporting.Drawing.Unit.Mm(0.0R))
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Width = Telerik.Reporting.Drawing.Unit.Cm(27.7R)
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
    Private WithEvents txtSetembroCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtSetembro As Telerik.Reporting.TextBox
    Private WithEvents txtOutubroCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtOutubro As Telerik.Reporting.TextBox
    Private WithEvents txtNovembroCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtNovembro As Telerik.Reporting.TextBox
    Private WithEvents txtDezembroCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtDezembro As Telerik.Reporting.TextBox
    Private WithEvents txtJaneiroCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtJaneiro As Telerik.Reporting.TextBox
    Private WithEvents txtFevereiroCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtFevereiro As Telerik.Reporting.TextBox
    Private WithEvents txtMarcoCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtMarco As Telerik.Reporting.TextBox
    Private WithEvents txtAbrilCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtAbril As Telerik.Reporting.TextBox
    Private WithEvents txtMaioCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtMaio As Telerik.Reporting.TextBox
    Private WithEvents txtJunhoCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtJunho As Telerik.Reporting.TextBox
    Private WithEvents txtJulhoCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtJulho As Telerik.Reporting.TextBox
    Private WithEvents txtTotalCabecalho As Telerik.Reporting.TextBox
    Private WithEvents txtTotal As Telerik.Reporting.TextBox
    Private WithEvents txtTotalTexto As Telerik.Reporting.TextBox
    Private WithEvents txtTotalSetembro As Telerik.Reporting.TextBox
    Private WithEvents txtTotalOutubro As Telerik.Reporting.TextBox
    Private WithEvents txtTotalNovembro As Telerik.Reporting.TextBox
    Private WithEvents txtTotalDezembro As Telerik.Reporting.TextBox
    Private WithEvents txtTotalJaneiro As Telerik.Reporting.TextBox
    Private WithEvents txtTotalFevereiro As Telerik.Reporting.TextBox
    Private WithEvents txtTotalMarco As Telerik.Reporting.TextBox
    Private WithEvents txtTotalAbril As Telerik.Reporting.TextBox
    Private WithEvents txtTotalMaio As Telerik.Reporting.TextBox
    Private WithEvents txtTotalJunho As Telerik.Reporting.TextBox
    Private WithEvents txtTotalJulho As Telerik.Reporting.TextBox
    Private WithEvents txtTotalTotal As Telerik.Reporting.TextBox
End Class
