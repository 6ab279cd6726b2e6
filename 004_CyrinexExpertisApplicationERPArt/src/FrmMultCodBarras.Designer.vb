<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMultCodBarras
    Inherits Expertis.Engine.UI.FormBase
#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdCodBarras_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMultCodBarras))
        Me.FrmHeader = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GrdCodBarras = New Cyrinex.Expertis.Engine.UI.Grid
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtCodBarras = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnAddCodBarras = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmHeader.SuspendLayout()
        Me.PnlButtons.suspendlayout()
        CType(Me.GrdCodBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrmHeader
        '
        Me.FrmHeader.Controls.Add(Me.BtnAddCodBarras)
        Me.FrmHeader.Controls.Add(Me.TxtCodBarras)
        Me.FrmHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmHeader.Location = New System.Drawing.Point(0, 0)
        Me.FrmHeader.Name = "FrmHeader"
        Me.FrmHeader.Size = New System.Drawing.Size(360, 48)
        Me.FrmHeader.TabIndex = 0
        Me.FrmHeader.TabStop = False
        Me.FrmHeader.Text = "Introduzca un Código de Barras"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 376)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(360, 46)
        Me.PnlButtons.TabIndex = 4
        '
        'GrdCodBarras
        '
        Me.GrdCodBarras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdCodBarras.AlternatingColors = True
        Me.GrdCodBarras.ColumnAutoResize = True
        GrdCodBarras_DesignTimeLayout.LayoutString = resources.GetString("GrdCodBarras_DesignTimeLayout.LayoutString")
        Me.GrdCodBarras.DesignTimeLayout = GrdCodBarras_DesignTimeLayout
        Me.GrdCodBarras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdCodBarras.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdCodBarras.EntityName = Nothing
        Me.GrdCodBarras.KeyField = "ID"
        Me.GrdCodBarras.Location = New System.Drawing.Point(0, 48)
        Me.GrdCodBarras.Name = "GrdCodBarras"
        Me.GrdCodBarras.PrimaryDataFields = Nothing
        Me.GrdCodBarras.SecondaryDataFields = Nothing
        Me.GrdCodBarras.Size = New System.Drawing.Size(360, 328)
        Me.GrdCodBarras.TabIndex = 3
        Me.GrdCodBarras.ViewName = Nothing
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(84, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(87, 33)
        Me.BtnAceptar.TabIndex = 5
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(189, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(87, 33)
        Me.BtnCancelar.TabIndex = 6
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'TxtCodBarras
        '
        Me.TxtCodBarras.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodBarras.Location = New System.Drawing.Point(6, 20)
        Me.TxtCodBarras.Name = "TxtCodBarras"
        Me.TxtCodBarras.Size = New System.Drawing.Size(267, 21)
        Me.TxtCodBarras.TabIndex = 1
        '
        'BtnAddCodBarras
        '
        Me.BtnAddCodBarras.Location = New System.Drawing.Point(279, 18)
        Me.BtnAddCodBarras.Name = "BtnAddCodBarras"
        Me.BtnAddCodBarras.Size = New System.Drawing.Size(75, 23)
        Me.BtnAddCodBarras.TabIndex = 2
        Me.BtnAddCodBarras.Text = "Aña&dir"
        '
        'FrmMultCodBarras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 422)
        Me.Controls.Add(Me.GrdCodBarras)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.FrmHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMultCodBarras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Códigos Barras"
        Me.FrmHeader.ResumeLayout(False)
        Me.FrmHeader.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        CType(Me.GrdCodBarras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmHeader As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GrdCodBarras As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAddCodBarras As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtCodBarras As Cyrinex.Expertis.Engine.UI.TextBox

#End Region
End Class
