<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProveedorDeServicio
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdOK As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FwiIdPS As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIdPS As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIdPS As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.FwiIdPS = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdPS = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIdPS = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(152, 72)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 27)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(32, 72)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(111, 27)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "Aceptar"
        '
        'FwiIdPS
        '
        Me.FwiIdPS.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.lblcFwiIdPS)})
        Me.FwiIdPS.EntityName = "Proveedor"
        Me.FwiIdPS.Location = New System.Drawing.Point(6, 33)
        Me.FwiIdPS.Name = "FwiIdPS"
        Me.FwiIdPS.SecondaryDataFields = "IDProveedor"
        Me.FwiIdPS.Size = New System.Drawing.Size(106, 21)
        Me.FwiIdPS.TabIndex = 0
        '
        'lblFwiIdPS
        '
        Me.lblFwiIdPS.Location = New System.Drawing.Point(6, 7)
        Me.lblFwiIdPS.Name = "lblFwiIdPS"
        Me.lblFwiIdPS.Size = New System.Drawing.Size(211, 17)
        Me.lblFwiIdPS.TabIndex = 3
        Me.lblFwiIdPS.Text = "Seleccione el proveedor de servicios"
        '
        'lblcFwiIdPS
        '
        Me.lblcFwiIdPS.Location = New System.Drawing.Point(114, 38)
        Me.lblcFwiIdPS.Name = "lblcFwiIdPS"
        Me.lblcFwiIdPS.Size = New System.Drawing.Size(176, 16)
        Me.lblcFwiIdPS.TabIndex = 4
        '
        'frmProveedorDeServicio
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(296, 109)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblFwiIdPS)
        Me.Controls.Add(Me.lblcFwiIdPS)
        Me.Controls.Add(Me.FwiIdPS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProveedorDeServicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proveedor de Servicios"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)

    End Sub
End Class
