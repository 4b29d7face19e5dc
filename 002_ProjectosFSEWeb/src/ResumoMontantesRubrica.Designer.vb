<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResumoMontantesRubrica
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGMontantesPorRubrica = New Gizmox.WebGUI.Forms.DataGridView()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.lblTextoTotal = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalAno1 = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalAno2 = New Gizmox.WebGUI.Forms.Label()
        Me.lblResultadoTotal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAprovadoTotal = New Gizmox.WebGUI.Forms.Label()
        Me.UniqueIdExtender1 = New Gizmox.WebGUI.Forms.Extenders.UniqueIdExtender()
        Me.lblAno3 = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno4 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.DGMontantesPorRubrica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGMontantesPorRubrica
        '
        Me.DGMontantesPorRubrica.AllowUserToAddRows = False
        Me.DGMontantesPorRubrica.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMontantesPorRubrica.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGMontantesPorRubrica.BackgroundColor = System.Drawing.Color.White
        Me.DGMontantesPorRubrica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGMontantesPorRubrica.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGMontantesPorRubrica.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMontantesPorRubrica.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGMontantesPorRubrica.ColumnHeadersHeight = 26
        Me.DGMontantesPorRubrica.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGMontantesPorRubrica.ItemsPerPage = 30
        Me.DGMontantesPorRubrica.Location = New System.Drawing.Point(0, 26)
        Me.DGMontantesPorRubrica.Name = "DGMontantesPorRubrica"
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMontantesPorRubrica.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGMontantesPorRubrica.RowHeadersVisible = False
        Me.DGMontantesPorRubrica.RowHeadersWidth = 50
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGMontantesPorRubrica.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGMontantesPorRubrica.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMontantesPorRubrica.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGMontantesPorRubrica.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGMontantesPorRubrica.Size = New System.Drawing.Size(810, 309)
        Me.DGMontantesPorRubrica.TabIndex = 0
        Me.UniqueIdExtender1.SetUniqueId(Me.DGMontantesPorRubrica, Nothing)
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.[Default]
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(787, 0)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar Aprovado")
        Me.UniqueIdExtender1.SetUniqueId(Me.CmdGravar, Nothing)
        '
        'lblTextoTotal
        '
        Me.lblTextoTotal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTextoTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextoTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTextoTotal.Location = New System.Drawing.Point(7, 7)
        Me.lblTextoTotal.Name = "lblTextoTotal"
        Me.lblTextoTotal.Size = New System.Drawing.Size(65, 20)
        Me.lblTextoTotal.TabIndex = 1
        Me.lblTextoTotal.Text = "TOTAL"
        Me.lblTextoTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UniqueIdExtender1.SetUniqueId(Me.lblTextoTotal, Nothing)
        '
        'lblTotalAno1
        '
        Me.lblTotalAno1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalAno1.BackColor = System.Drawing.Color.White
        Me.lblTotalAno1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblTotalAno1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.lblTotalAno1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAno1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalAno1.Location = New System.Drawing.Point(543, 7)
        Me.lblTotalAno1.Name = "lblTotalAno1"
        Me.lblTotalAno1.Size = New System.Drawing.Size(86, 20)
        Me.lblTotalAno1.TabIndex = 1
        Me.lblTotalAno1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UniqueIdExtender1.SetUniqueId(Me.lblTotalAno1, Nothing)
        '
        'lblTotalAno2
        '
        Me.lblTotalAno2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalAno2.BackColor = System.Drawing.Color.White
        Me.lblTotalAno2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblTotalAno2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.lblTotalAno2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAno2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalAno2.Location = New System.Drawing.Point(627, 7)
        Me.lblTotalAno2.Name = "lblTotalAno2"
        Me.lblTotalAno2.Size = New System.Drawing.Size(86, 20)
        Me.lblTotalAno2.TabIndex = 1
        Me.lblTotalAno2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UniqueIdExtender1.SetUniqueId(Me.lblTotalAno2, Nothing)
        '
        'lblResultadoTotal
        '
        Me.lblResultadoTotal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblResultadoTotal.BackColor = System.Drawing.Color.White
        Me.lblResultadoTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblResultadoTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.lblResultadoTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultadoTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblResultadoTotal.Location = New System.Drawing.Point(711, 7)
        Me.lblResultadoTotal.Name = "lblResultadoTotal"
        Me.lblResultadoTotal.Size = New System.Drawing.Size(91, 20)
        Me.lblResultadoTotal.TabIndex = 1
        Me.lblResultadoTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UniqueIdExtender1.SetUniqueId(Me.lblResultadoTotal, Nothing)
        '
        'lblAprovadoTotal
        '
        Me.lblAprovadoTotal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAprovadoTotal.BackColor = System.Drawing.Color.White
        Me.lblAprovadoTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblAprovadoTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.lblAprovadoTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAprovadoTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAprovadoTotal.Location = New System.Drawing.Point(443, 7)
        Me.lblAprovadoTotal.Name = "lblAprovadoTotal"
        Me.lblAprovadoTotal.Size = New System.Drawing.Size(102, 20)
        Me.lblAprovadoTotal.TabIndex = 1
        Me.lblAprovadoTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UniqueIdExtender1.SetUniqueId(Me.lblAprovadoTotal, Nothing)
        '
        'lblAno3
        '
        Me.lblAno3.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno3.BackColor = System.Drawing.Color.White
        Me.lblAno3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblAno3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.lblAno3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno3.Location = New System.Drawing.Point(341, 7)
        Me.lblAno3.Name = "lblAno3"
        Me.lblAno3.Size = New System.Drawing.Size(102, 20)
        Me.lblAno3.TabIndex = 1
        Me.lblAno3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UniqueIdExtender1.SetUniqueId(Me.lblAno3, Nothing)
        Me.lblAno3.Visible = False
        '
        'lblAno4
        '
        Me.lblAno4.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno4.BackColor = System.Drawing.Color.White
        Me.lblAno4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblAno4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.lblAno4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno4.Location = New System.Drawing.Point(239, 7)
        Me.lblAno4.Name = "lblAno4"
        Me.lblAno4.Size = New System.Drawing.Size(102, 20)
        Me.lblAno4.TabIndex = 1
        Me.lblAno4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UniqueIdExtender1.SetUniqueId(Me.lblAno4, Nothing)
        Me.lblAno4.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblAno4)
        Me.Panel1.Controls.Add(Me.lblTextoTotal)
        Me.Panel1.Controls.Add(Me.lblAno3)
        Me.Panel1.Controls.Add(Me.lblTotalAno1)
        Me.Panel1.Controls.Add(Me.lblAprovadoTotal)
        Me.Panel1.Controls.Add(Me.lblTotalAno2)
        Me.Panel1.Controls.Add(Me.lblResultadoTotal)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 335)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(810, 35)
        Me.Panel1.TabIndex = 2
        Me.UniqueIdExtender1.SetUniqueId(Me.Panel1, Nothing)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CmdGravar)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(810, 26)
        Me.Panel2.TabIndex = 3
        Me.UniqueIdExtender1.SetUniqueId(Me.Panel2, Nothing)
        '
        'ResumoMontantesRubrica
        '
        Me.Controls.Add(Me.DGMontantesPorRubrica)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(810, 357)
        Me.UniqueIdExtender1.SetUniqueId(Me, Nothing)
        CType(Me.DGMontantesPorRubrica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGMontantesPorRubrica As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblTextoTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalAno1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalAno2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblResultadoTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAprovadoTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents UniqueIdExtender1 As Gizmox.WebGUI.Forms.Extenders.UniqueIdExtender
    Friend WithEvents lblAno3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel

End Class
