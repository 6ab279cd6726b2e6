<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevolucion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdArticulos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevolucion))
        Me.FrmTicket = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvTicketDesconectado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTicketDesconectado = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTicket = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTicket = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmArticulos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmTicket.SuspendLayout()
        Me.FrmArticulos.SuspendLayout()
        CType(Me.GrdArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmTicket
        '
        Me.FrmTicket.Controls.Add(Me.AdvTicketDesconectado)
        Me.FrmTicket.Controls.Add(Me.lblTicketDesconectado)
        Me.FrmTicket.Controls.Add(Me.AdvTicket)
        Me.FrmTicket.Controls.Add(Me.LblTicket)
        Me.FrmTicket.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTicket.Location = New System.Drawing.Point(0, 0)
        Me.FrmTicket.Name = "FrmTicket"
        Me.FrmTicket.Size = New System.Drawing.Size(745, 48)
        Me.FrmTicket.TabIndex = 0
        Me.FrmTicket.TabStop = False
        Me.FrmTicket.Text = "Seleccione Ticket..."
        '
        'AdvTicketDesconectado
        '
        Me.AdvTicketDesconectado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTicketDesconectado.EntityName = "AlbaranVentaCabecera"
        Me.AdvTicketDesconectado.Location = New System.Drawing.Point(527, 18)
        Me.AdvTicketDesconectado.Name = "AdvTicketDesconectado"
        Me.AdvTicketDesconectado.SecondaryDataFields = "NTicketDesconectado"
        Me.AdvTicketDesconectado.Size = New System.Drawing.Size(201, 23)
        Me.AdvTicketDesconectado.TabIndex = 1
        '
        'lblTicketDesconectado
        '
        Me.lblTicketDesconectado.Location = New System.Drawing.Point(398, 23)
        Me.lblTicketDesconectado.Name = "lblTicketDesconectado"
        Me.lblTicketDesconectado.Size = New System.Drawing.Size(125, 13)
        Me.lblTicketDesconectado.TabIndex = 2
        Me.lblTicketDesconectado.Text = "Ticket Desconectado"
        Me.lblTicketDesconectado.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AdvTicket
        '
        Me.AdvTicket.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTicket.DisplayField = "NAlbaran"
        Me.AdvTicket.EntityName = "AlbaranVentaCabecera"
        Me.AdvTicket.Location = New System.Drawing.Point(94, 18)
        Me.AdvTicket.Name = "AdvTicket"
        Me.AdvTicket.SecondaryDataFields = "IDAlbaran"
        Me.AdvTicket.Size = New System.Drawing.Size(201, 23)
        Me.AdvTicket.TabIndex = 0
        '
        'LblTicket
        '
        Me.LblTicket.Location = New System.Drawing.Point(47, 23)
        Me.LblTicket.Name = "LblTicket"
        Me.LblTicket.Size = New System.Drawing.Size(41, 13)
        Me.LblTicket.TabIndex = 0
        Me.LblTicket.Text = "Ticket"
        '
        'FrmArticulos
        '
        Me.FrmArticulos.Controls.Add(Me.GrdArticulos)
        Me.FrmArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmArticulos.Location = New System.Drawing.Point(0, 48)
        Me.FrmArticulos.Name = "FrmArticulos"
        Me.FrmArticulos.Size = New System.Drawing.Size(745, 231)
        Me.FrmArticulos.TabIndex = 2
        Me.FrmArticulos.TabStop = False
        Me.FrmArticulos.Text = "Artículos"
        '
        'GrdArticulos
        '
        Me.GrdArticulos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdArticulos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdArticulos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdArticulos.AlternatingColors = True
        GrdArticulos_DesignTimeLayout.LayoutString = resources.GetString("GrdArticulos_DesignTimeLayout.LayoutString")
        Me.GrdArticulos.DesignTimeLayout = GrdArticulos_DesignTimeLayout
        Me.GrdArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GrdArticulos.EntityName = Nothing
        Me.GrdArticulos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdArticulos.Location = New System.Drawing.Point(3, 17)
        Me.GrdArticulos.Name = "GrdArticulos"
        Me.GrdArticulos.PrimaryDataFields = Nothing
        Me.GrdArticulos.SecondaryDataFields = Nothing
        Me.GrdArticulos.Size = New System.Drawing.Size(739, 211)
        Me.GrdArticulos.TabIndex = 3
        Me.GrdArticulos.ViewName = Nothing
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCerrar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 279)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(745, 40)
        Me.PnlButtons.TabIndex = 4
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(323, 5)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(99, 30)
        Me.BtnCerrar.TabIndex = 7
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'frmDevolucion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 319)
        Me.Controls.Add(Me.FrmArticulos)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.FrmTicket)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDevolucion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Devolución"
        Me.FrmTicket.ResumeLayout(False)
        Me.FrmTicket.PerformLayout()
        Me.FrmArticulos.ResumeLayout(False)
        CType(Me.GrdArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents FrmTicket As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents AdvTicket As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblTicket As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvTicketDesconectado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblTicketDesconectado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FrmArticulos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GrdArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
End Class
