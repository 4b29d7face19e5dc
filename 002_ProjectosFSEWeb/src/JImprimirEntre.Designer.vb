<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class JImprimirEntre
    Inherits MilaLia.Core.Web.FormBase

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JImprimirEntre))
        Me.txtInicio = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFim = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.btPdf = New Gizmox.WebGUI.Forms.Button()
        Me.ckbImprimir = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txtInicio
        '
        Me.txtInicio.AllowDrag = False
        Me.txtInicio.Enabled = False
        resources.ApplyResources(Me.txtInicio, "txtInicio")
        Me.txtInicio.Name = "txtInicio"
        '
        'txtFim
        '
        Me.txtFim.AllowDrag = False
        Me.txtFim.Enabled = False
        resources.ApplyResources(Me.txtFim, "txtFim")
        Me.txtFim.Name = "txtFim"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btPdf
        '
        Me.btPdf.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btPdf.CustomTemplate = "btPdf"
        resources.ApplyResources(Me.btPdf, "btPdf")
        Me.btPdf.Name = "btPdf"
        '
        'ckbImprimir
        '
        resources.ApplyResources(Me.ckbImprimir, "ckbImprimir")
        Me.ckbImprimir.Name = "ckbImprimir"
        '
        'JImprimirEntre
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ckbImprimir)
        Me.Controls.Add(Me.btPdf)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFim)
        Me.Controls.Add(Me.txtInicio)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        resources.ApplyResources(Me, "$this")
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtInicio As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFim As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label

    Friend WithEvents btPdf As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbImprimir As Gizmox.WebGUI.Forms.CheckBox
End Class
