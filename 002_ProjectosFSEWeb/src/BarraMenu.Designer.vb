<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarraMenu
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblProjectos = New Gizmox.WebGUI.Forms.Label()
        Me.LblAccoes = New Gizmox.WebGUI.Forms.Label()
        Me.LblFormandos = New Gizmox.WebGUI.Forms.Label()
        Me.LblFormadores = New Gizmox.WebGUI.Forms.Label()
        Me.LblExecucaoFinanceira = New Gizmox.WebGUI.Forms.Label()
        Me.LblMEFF = New Gizmox.WebGUI.Forms.Label()
        Me.LblDocumentos = New Gizmox.WebGUI.Forms.Label()
        Me.LblDiversos = New Gizmox.WebGUI.Forms.Label()
        Me.LblSair = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.SuspendLayout()
        '
        'LblProjectos
        '
        Me.LblProjectos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblProjectos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LblProjectos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProjectos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.LblProjectos.Location = New System.Drawing.Point(3, 0)
        Me.LblProjectos.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.LblProjectos.Name = "LblProjectos"
        Me.LblProjectos.Size = New System.Drawing.Size(102, 30)
        Me.LblProjectos.TabIndex = 0
        Me.LblProjectos.Text = "Projetos"
        Me.LblProjectos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAccoes
        '
        Me.LblAccoes.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblAccoes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LblAccoes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.LblAccoes.Location = New System.Drawing.Point(105, 0)
        Me.LblAccoes.Name = "LblAccoes"
        Me.LblAccoes.Size = New System.Drawing.Size(105, 30)
        Me.LblAccoes.TabIndex = 0
        Me.LblAccoes.Text = "Ações"
        Me.LblAccoes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblFormandos
        '
        Me.LblFormandos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblFormandos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LblFormandos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFormandos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.LblFormandos.Location = New System.Drawing.Point(210, 0)
        Me.LblFormandos.Name = "LblFormandos"
        Me.LblFormandos.Size = New System.Drawing.Size(105, 30)
        Me.LblFormandos.TabIndex = 0
        Me.LblFormandos.Text = "Formandos"
        Me.LblFormandos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblFormadores
        '
        Me.LblFormadores.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblFormadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LblFormadores.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFormadores.ForeColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.LblFormadores.Location = New System.Drawing.Point(315, 0)
        Me.LblFormadores.Name = "LblFormadores"
        Me.LblFormadores.Size = New System.Drawing.Size(105, 30)
        Me.LblFormadores.TabIndex = 0
        Me.LblFormadores.Text = "Formadores"
        Me.LblFormadores.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblExecucaoFinanceira
        '
        Me.LblExecucaoFinanceira.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblExecucaoFinanceira.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LblExecucaoFinanceira.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblExecucaoFinanceira.ForeColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.LblExecucaoFinanceira.Location = New System.Drawing.Point(420, 0)
        Me.LblExecucaoFinanceira.Name = "LblExecucaoFinanceira"
        Me.LblExecucaoFinanceira.Size = New System.Drawing.Size(105, 30)
        Me.LblExecucaoFinanceira.TabIndex = 0
        Me.LblExecucaoFinanceira.Text = "Execução Financeira"
        Me.LblExecucaoFinanceira.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblMEFF
        '
        Me.LblMEFF.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblMEFF.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LblMEFF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMEFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.LblMEFF.Location = New System.Drawing.Point(525, 0)
        Me.LblMEFF.Name = "LblMEFF"
        Me.LblMEFF.Size = New System.Drawing.Size(105, 30)
        Me.LblMEFF.TabIndex = 0
        Me.LblMEFF.Text = "MEFF"
        Me.LblMEFF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblDocumentos
        '
        Me.LblDocumentos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblDocumentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LblDocumentos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDocumentos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.LblDocumentos.Location = New System.Drawing.Point(630, 0)
        Me.LblDocumentos.Name = "LblDocumentos"
        Me.LblDocumentos.Size = New System.Drawing.Size(105, 30)
        Me.LblDocumentos.TabIndex = 0
        Me.LblDocumentos.Text = "Documentos"
        Me.LblDocumentos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblDiversos
        '
        Me.LblDiversos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblDiversos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LblDiversos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiversos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.LblDiversos.Location = New System.Drawing.Point(735, 0)
        Me.LblDiversos.Name = "LblDiversos"
        Me.LblDiversos.Size = New System.Drawing.Size(105, 30)
        Me.LblDiversos.TabIndex = 1
        Me.LblDiversos.Text = "Diversos"
        Me.LblDiversos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSair
        '
        Me.LblSair.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblSair.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.LblSair.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSair.ForeColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(154, Byte), Integer))
        Me.LblSair.Location = New System.Drawing.Point(840, 0)
        Me.LblSair.Name = "LblSair"
        Me.LblSair.Size = New System.Drawing.Size(102, 30)
        Me.LblSair.TabIndex = 1
        Me.LblSair.Text = "Sair"
        Me.LblSair.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "  Inicial  "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 9
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.LblSair, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblAccoes, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblFormandos, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblFormadores, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblExecucaoFinanceira, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblMEFF, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblDocumentos, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblDiversos, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblProjectos, 0, 0)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(942, 30)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'BarraMenu
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Location = New System.Drawing.Point(33, 248)
        Me.Size = New System.Drawing.Size(942, 30)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblAccoes As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblFormadores As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblDocumentos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblDiversos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblProjectos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblFormandos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblExecucaoFinanceira As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblMEFF As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblSair As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel

End Class
