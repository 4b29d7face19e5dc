<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class JOpsFSE14
    Inherits MilaLia.Core.Web.FormBase

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ckbColunasExtra = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btPdf = New Gizmox.WebGUI.Forms.Button()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'ckbColunasExtra
        '
        Me.ckbColunasExtra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbColunasExtra.Location = New System.Drawing.Point(9, 9)
        Me.ckbColunasExtra.Name = "ckbColunasExtra"
        Me.ckbColunasExtra.Size = New System.Drawing.Size(287, 46)
        Me.ckbColunasExtra.TabIndex = 0
        Me.ckbColunasExtra.Text = "Incluir colunas extra (Total documento e % imputação)"
        '
        'btPdf
        '
        Me.btPdf.CustomTemplate = "btPdf"
        Me.btPdf.Location = New System.Drawing.Point(248, 60)
        Me.btPdf.Name = "btPdf"
        Me.btPdf.Size = New System.Drawing.Size(24, 24)
        Me.btPdf.TabIndex = 1
        Me.btPdf.Text = "Button1"
        '
        'btExcel
        '
        Me.btExcel.CustomTemplate = "btExcel"
        Me.btExcel.Location = New System.Drawing.Point(272, 60)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(24, 24)
        Me.btExcel.TabIndex = 1
        Me.btExcel.Text = "Button2"
        '
        'JOpsFSE14
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.btPdf)
        Me.Controls.Add(Me.ckbColunasExtra)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(305, 94)
        Me.Text = "Opções de impressão"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ckbColunasExtra As Gizmox.WebGUI.Forms.CheckBox

    Friend WithEvents btPdf As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
End Class
