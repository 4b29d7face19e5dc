<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuProjectos
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the UserControl Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ListaProjectos1 = New ProjectosFSE.Web.ListaProjectos()
        Me.MenuMedidas1 = New ProjectosFSE.Web.MenuMedidas()
        Me.ListaCursos1 = New ProjectosFSE.Web.ListaCursos()
        Me.BarraImpressoes1 = New ProjectosFSE.Web.BarraImpressoes()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.SuspendLayout()
        '
        'ListaProjectos1
        '
        Me.ListaProjectos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ListaProjectos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ListaProjectos1.Location = New System.Drawing.Point(307, 0)
        Me.ListaProjectos1.Name = "ListaProjectos1"
        Me.ListaProjectos1.Size = New System.Drawing.Size(693, 231)
        Me.ListaProjectos1.TabIndex = 2
        '
        'MenuMedidas1
        '
        Me.MenuMedidas1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuMedidas1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuMedidas1.Location = New System.Drawing.Point(0, 0)
        Me.MenuMedidas1.Name = "MenuMedidas1"
        Me.MenuMedidas1.Size = New System.Drawing.Size(297, 231)
        Me.MenuMedidas1.TabIndex = 3
        '
        'ListaCursos1
        '
        Me.ListaCursos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TableLayoutPanel1.SetColumnSpan(Me.ListaCursos1, 3)
        Me.ListaCursos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.ListaCursos1.Location = New System.Drawing.Point(0, 241)
        Me.ListaCursos1.Name = "ListaCursos1"
        Me.ListaCursos1.Size = New System.Drawing.Size(1000, 541)
        Me.ListaCursos1.TabIndex = 5
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoes1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.BarraImpressoes1.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 793)
        Me.BarraImpressoes1.Name = "BarraImpressoes"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoes1.TabIndex = 6
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ListaProjectos1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MenuMedidas1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ListaCursos1, 0, 2)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1000, 793)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'MenuProjectos
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BarraImpressoes1)
        Me.Size = New System.Drawing.Size(1000, 816)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaProjectos1 As ProjectosFSE.Web.ListaProjectos
    Friend WithEvents MenuMedidas1 As ProjectosFSE.Web.MenuMedidas
    Friend WithEvents ListaCursos1 As ProjectosFSE.Web.ListaCursos
    Friend WithEvents BarraImpressoes1 As ProjectosFSE.Web.BarraImpressoes
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
End Class
