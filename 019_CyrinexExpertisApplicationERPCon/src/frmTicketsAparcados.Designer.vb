<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTicketsAparcados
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTicketsAparcados))
        Dim GrdAlbAparcados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ImgList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlTicketsAparcados = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GrdAlbAparcados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons.SuspendLayout()
        Me.PnlTicketsAparcados.SuspendLayout()
        CType(Me.GrdAlbAparcados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgList1
        '
        Me.ImgList1.ImageStream = CType(resources.GetObject("ImgList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList1.Images.SetKeyName(0, "check2.ico")
        Me.ImgList1.Images.SetKeyName(1, "delete2.ico")
        Me.ImgList1.Images.SetKeyName(2, "businessmen.ico")
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCerrar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 329)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(670, 70)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList1
        Me.BtnAceptar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnAceptar.Location = New System.Drawing.Point(460, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 56)
        Me.BtnAceptar.TabIndex = 12
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.ToolTipText = "F11"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'BtnCerrar
        '
        Me.BtnCerrar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnCerrar.ImageIndex = 1
        Me.BtnCerrar.ImageList = Me.ImgList1
        Me.BtnCerrar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCerrar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnCerrar.Location = New System.Drawing.Point(562, 7)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(96, 56)
        Me.BtnCerrar.TabIndex = 2
        Me.BtnCerrar.TabStop = False
        Me.BtnCerrar.Text = "Cerrar"
        Me.BtnCerrar.ToolTipText = "F12"
        Me.BtnCerrar.UseThemes = True
        Me.BtnCerrar.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'PnlTicketsAparcados
        '
        Me.PnlTicketsAparcados.Controls.Add(Me.GrdAlbAparcados)
        Me.PnlTicketsAparcados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTicketsAparcados.Location = New System.Drawing.Point(0, 0)
        Me.PnlTicketsAparcados.Name = "PnlTicketsAparcados"
        Me.PnlTicketsAparcados.Size = New System.Drawing.Size(670, 329)
        Me.PnlTicketsAparcados.TabIndex = 4
        '
        'GrdAlbAparcados
        '
        Me.GrdAlbAparcados.AccessibleDescription = ""
        Me.GrdAlbAparcados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdAlbAparcados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdAlbAparcados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdAlbAparcados.AlternatingColors = True
        GrdAlbAparcados_DesignTimeLayout.LayoutString = resources.GetString("GrdAlbAparcados_DesignTimeLayout.LayoutString")
        Me.GrdAlbAparcados.DesignTimeLayout = GrdAlbAparcados_DesignTimeLayout
        Me.GrdAlbAparcados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdAlbAparcados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdAlbAparcados.EntityName = "AlbaranVentaCabecera"
        Me.GrdAlbAparcados.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdAlbAparcados.KeyField = "IDAlbaran"
        Me.GrdAlbAparcados.Location = New System.Drawing.Point(0, 0)
        Me.GrdAlbAparcados.Name = "GrdAlbAparcados"
        Me.GrdAlbAparcados.PrimaryDataFields = Nothing
        Me.GrdAlbAparcados.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OneToMany
        Me.GrdAlbAparcados.SecondaryDataFields = Nothing
        Me.GrdAlbAparcados.Size = New System.Drawing.Size(670, 329)
        Me.GrdAlbAparcados.TabIndex = 0
        Me.GrdAlbAparcados.Tag = ""
        Me.GrdAlbAparcados.UpdateMode = Janus.Windows.GridEX.UpdateMode.None
        Me.GrdAlbAparcados.ViewName = "vFrmTPVAlbAparcados"
        '
        'frmTicketsAparcados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 399)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlTicketsAparcados)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTicketsAparcados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tickets Aparcados"
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlTicketsAparcados.ResumeLayout(False)
        CType(Me.GrdAlbAparcados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImgList1 As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlTicketsAparcados As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GrdAlbAparcados As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
End Class
