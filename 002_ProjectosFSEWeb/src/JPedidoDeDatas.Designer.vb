<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JPedidoDeDatas
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.dtp = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.ckbSincNIBs = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(278, 95)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(25, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'Label2
        '
        Me.Label2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 25)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Importar até"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtp
        '
        Me.dtp.CustomFormat = "dd-MM-yyyy"
        Me.dtp.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtp.Location = New System.Drawing.Point(0, 95)
        Me.dtp.Name = "dtp"
        Me.dtp.Size = New System.Drawing.Size(120, 24)
        Me.dtp.TabIndex = 4
        '
        'Label3
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label3, 5)
        Me.Label3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(303, 70)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "O tempo de duração da sincronização depende da quantidade de dados a ser importado" & _
            "s!"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CmdGravar, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.dtp, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ckbSincNIBs, 2, 2)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(303, 120)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'ckbSincNIBs
        '
        Me.ckbSincNIBs.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ckbSincNIBs.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbSincNIBs.Location = New System.Drawing.Point(130, 95)
        Me.ckbSincNIBs.Name = "ckbSincNIBs"
        Me.ckbSincNIBs.Size = New System.Drawing.Size(138, 25)
        Me.ckbSincNIBs.TabIndex = 0
        Me.ckbSincNIBs.Text = "Importar IBAN"
        '
        'JPedidoDeDatas
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUpMove"
        Me.DockPadding.All = 10
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(323, 140)
        Me.Text = "Sincronização"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dtp As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents ckbSincNIBs As Gizmox.WebGUI.Forms.CheckBox
End Class
