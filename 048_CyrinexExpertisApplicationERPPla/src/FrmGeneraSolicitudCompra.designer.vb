<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGeneraSolicitudCompra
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
    Friend WithEvents CmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents UlblDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.UlblDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblDescCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.SuspendLayout()
        '
        'CmdCancelar
        '
        Me.CmdCancelar.Location = New System.Drawing.Point(352, 80)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(90, 28)
        Me.CmdCancelar.TabIndex = 3
        Me.CmdCancelar.Text = "Cancelar"
        '
        'CmdAceptar
        '
        Me.CmdAceptar.Location = New System.Drawing.Point(248, 80)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(90, 28)
        Me.CmdAceptar.TabIndex = 2
        Me.CmdAceptar.Text = "Aceptar"
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(8, 8)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(53, 17)
        Me.LblOperario.TabIndex = 4
        Me.LblOperario.Text = "Operario"
        Me.LblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.Location = New System.Drawing.Point(8, 40)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(63, 17)
        Me.LblCentroGestion.TabIndex = 5
        Me.LblCentroGestion.Text = "C. Gestión"
        Me.LblCentroGestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCentroGestion
        '
        Me.AdvCentroGestion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCentroGestion", Me.ULblDescCentroGestion)})
        Me.AdvCentroGestion.DisplayField = "IDCentroGestion"
        Me.AdvCentroGestion.EntityName = "CentroGestion"
        Me.AdvCentroGestion.Location = New System.Drawing.Point(88, 40)
        Me.AdvCentroGestion.Name = "AdvCentroGestion"
        Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestion.Size = New System.Drawing.Size(112, 21)
        Me.AdvCentroGestion.TabIndex = 1
        Me.AdvCentroGestion.ViewName = "TbMaestroCentroGestion"
        '
        'AdvOperario
        '
        Me.AdvOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.UlblDescOperario)})
        Me.AdvOperario.DisplayField = "IDOperario"
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(88, 8)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(112, 21)
        Me.AdvOperario.TabIndex = 0
        Me.AdvOperario.ViewName = "TbMaestroOperario"
        '
        'UlblDescOperario
        '
        Me.UlblDescOperario.Location = New System.Drawing.Point(208, 8)
        Me.UlblDescOperario.Name = "UlblDescOperario"
        Me.UlblDescOperario.Size = New System.Drawing.Size(240, 23)
        Me.UlblDescOperario.TabIndex = 8
        Me.UlblDescOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescCentroGestion
        '
        Me.ULblDescCentroGestion.Location = New System.Drawing.Point(208, 40)
        Me.ULblDescCentroGestion.Name = "ULblDescCentroGestion"
        Me.ULblDescCentroGestion.Size = New System.Drawing.Size(240, 23)
        Me.ULblDescCentroGestion.TabIndex = 9
        Me.ULblDescCentroGestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmGeneraSolicitudCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(458, 119)
        Me.Controls.Add(Me.ULblDescCentroGestion)
        Me.Controls.Add(Me.UlblDescOperario)
        Me.Controls.Add(Me.AdvOperario)
        Me.Controls.Add(Me.AdvCentroGestion)
        Me.Controls.Add(Me.LblCentroGestion)
        Me.Controls.Add(Me.LblOperario)
        Me.Controls.Add(Me.CmdCancelar)
        Me.Controls.Add(Me.CmdAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGeneraSolicitudCompra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = """Rellene los datos siguientes ..."""
        Me.ResumeLayout(False)

    End Sub

End Class
