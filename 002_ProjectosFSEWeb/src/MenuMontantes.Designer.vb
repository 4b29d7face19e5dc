<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuMontantes
    Inherits Gizmox.WebGUI.Forms.UserControl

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
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.txtReceber = New Gizmox.WebGUI.Forms.TextBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.MontantesRecebidos1 = New MontantesRecebidos()
        Me.MontantesMEFF1 = New MontantesMEFF()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(4, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "A receber"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtReceber
        '
        Me.txtReceber.AllowDrag = False
        Me.txtReceber.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtReceber.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtReceber.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtReceber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtReceber.Location = New System.Drawing.Point(80, 3)
        Me.txtReceber.Name = "txtReceber"
        Me.txtReceber.ReadOnly = True
        Me.txtReceber.Size = New System.Drawing.Size(90, 22)
        Me.txtReceber.TabIndex = 0
        Me.txtReceber.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = Gizmox.WebGUI.Forms.TableLayoutPanelCellBorderStyle.[None]
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.MontantesRecebidos1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MontantesMEFF1, 0, 0)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.GrowStyle = Gizmox.WebGUI.Forms.TableLayoutPanelGrowStyle.AddRows
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(174, 357)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtReceber)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 326)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(174, 31)
        Me.Panel1.TabIndex = 0
        '
        'MontantesRecebidos1
        '
        Me.MontantesRecebidos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MontantesRecebidos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MontantesRecebidos1.Location = New System.Drawing.Point(0, 163)
        Me.MontantesRecebidos1.Name = "MontantesRecebidos1"
        Me.MontantesRecebidos1.Size = New System.Drawing.Size(174, 163)
        Me.MontantesRecebidos1.TabIndex = 0
        '
        'MontantesMEFF1
        '
        Me.MontantesMEFF1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MontantesMEFF1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MontantesMEFF1.Location = New System.Drawing.Point(0, 0)
        Me.MontantesMEFF1.Name = "MontantesMEFF1"
        Me.MontantesMEFF1.Size = New System.Drawing.Size(174, 163)
        Me.MontantesMEFF1.TabIndex = 0
        '
        'MenuMontantes
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(174, 357)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtReceber As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents MontantesMEFF1 As ProjectosFSE.Web.MontantesMEFF
    Friend WithEvents MontantesRecebidos1 As MontantesRecebidos

End Class
