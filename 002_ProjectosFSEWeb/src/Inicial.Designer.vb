<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Inicial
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
  Me.Cabecalho = New ProjectosFSE.Web.Cabecalho()
  Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
  Me.PnlMain = New Gizmox.WebGUI.Forms.Panel()
  Me.SuspendLayout
  '
  'Cabecalho
  '
  Me.Cabecalho.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
  Me.Cabecalho.BackColor = System.Drawing.Color.FromArgb(CType(CType(191,Byte),Integer), CType(CType(53,Byte),Integer), CType(CType(3,Byte),Integer))
  Me.Cabecalho.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
  Me.Cabecalho.Location = New System.Drawing.Point(0, 0)
  Me.Cabecalho.Name = "Cabecalho"
  Me.Cabecalho.Size = New System.Drawing.Size(1000, 130)
  Me.Cabecalho.TabIndex = 0
  '
  'Panel3
  '
  Me.Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
  Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
  Me.Panel3.Location = New System.Drawing.Point(0, 547)
  Me.Panel3.Name = "Panel3"
  Me.Panel3.Size = New System.Drawing.Size(1000, 3)
  Me.Panel3.TabIndex = 4
  '
  'PnlMain
  '
  Me.PnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(239,Byte),Integer), CType(CType(242,Byte),Integer), CType(CType(249,Byte),Integer))
  Me.PnlMain.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
  Me.PnlMain.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
  Me.PnlMain.DockPadding.All = 10
  Me.PnlMain.Location = New System.Drawing.Point(0, 130)
  Me.PnlMain.Name = "PnlMain"
  Me.PnlMain.Padding = New Gizmox.WebGUI.Forms.Padding(10)
  Me.PnlMain.Size = New System.Drawing.Size(1000, 417)
  Me.PnlMain.TabIndex = 6
  '
  'Inicial
  '
  Me.BackColor = System.Drawing.Color.LightGray
  Me.Controls.Add(Me.PnlMain)
  Me.Controls.Add(Me.Cabecalho)
  Me.Controls.Add(Me.Panel3)
  Me.Size = New System.Drawing.Size(1000, 550)
  Me.Text = "Inovar FSE"
  Me.ResumeLayout(false)

End Sub
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PnlMain As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Cabecalho As ProjectosFSE.Web.Cabecalho
End Class
