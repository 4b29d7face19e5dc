<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuExecucaoFinanceira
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
        Me.ResumoMontantesRubrica = New ProjectosFSE.Web.ResumoMontantesRubrica()
        Me.MenuMontantes1 = New ProjectosFSE.Web.MenuMontantes()
        Me.BarraImpressoes1 = New ProjectosFSE.Web.BarraImpressoes()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.SuspendLayout()
        '
        'ResumoMontantesRubrica
        '
        Me.ResumoMontantesRubrica.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ResumoMontantesRubrica.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ResumoMontantesRubrica.Location = New System.Drawing.Point(0, 0)
        Me.ResumoMontantesRubrica.Name = "ResumoMontantesRubrica"
        Me.ResumoMontantesRubrica.Size = New System.Drawing.Size(780, 368)
        Me.ResumoMontantesRubrica.TabIndex = 0
        '
        'MenuMontantes1
        '
        Me.MenuMontantes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuMontantes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuMontantes1.Location = New System.Drawing.Point(800, 0)
        Me.MenuMontantes1.Name = "MenuMontantes1"
        Me.MenuMontantes1.Size = New System.Drawing.Size(200, 368)
        Me.MenuMontantes1.TabIndex = 0
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoes1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.BarraImpressoes1.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 368)
        Me.BarraImpressoes1.Name = "BarraImpressoes"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoes1.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MenuMontantes1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ResumoMontantesRubrica, 0, 0)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1000, 368)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'MenuExecucaoFinanceira
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BarraImpressoes1)
        Me.Size = New System.Drawing.Size(1000, 391)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ResumoMontantesRubrica As ProjectosFSE.Web.ResumoMontantesRubrica
    Friend WithEvents MenuMontantes1 As ProjectosFSE.Web.MenuMontantes
    Friend WithEvents BarraImpressoes1 As ProjectosFSE.Web.BarraImpressoes
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel

End Class
