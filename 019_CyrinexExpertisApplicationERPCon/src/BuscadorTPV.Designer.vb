<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuscadorTPV
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BuscadorTPV))
        Dim GrdResult_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlSearch = New System.Windows.Forms.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgLstButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnBuscar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnSalir = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblFind = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtBuscar = New Janus.Windows.GridEX.EditControls.EditBox
        Me.GrdResult = New Janus.Windows.GridEX.GridEX
        Me.PnlSearch.SuspendLayout()
        CType(Me.GrdResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlSearch
        '
        Me.PnlSearch.Controls.Add(Me.BtnAceptar)
        Me.PnlSearch.Controls.Add(Me.BtnBuscar)
        Me.PnlSearch.Controls.Add(Me.BtnSalir)
        Me.PnlSearch.Controls.Add(Me.LblFind)
        Me.PnlSearch.Controls.Add(Me.TxtBuscar)
        Me.PnlSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlSearch.Location = New System.Drawing.Point(0, 0)
        Me.PnlSearch.Name = "PnlSearch"
        Me.PnlSearch.Size = New System.Drawing.Size(702, 88)
        Me.PnlSearch.TabIndex = 18
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnAceptar.ImageIndex = 1
        Me.BtnAceptar.ImageList = Me.ImgLstButtons
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnAceptar.Location = New System.Drawing.Point(553, 25)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(68, 56)
        Me.BtnAceptar.TabIndex = 52
        Me.BtnAceptar.TabStop = False
        Me.BtnAceptar.Tag = "122"
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.ToolTipText = "F11"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'ImgLstButtons
        '
        Me.ImgLstButtons.ImageStream = CType(resources.GetObject("ImgLstButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstButtons.Images.SetKeyName(0, "document_out.ico")
        Me.ImgLstButtons.Images.SetKeyName(1, "check2.ico")
        Me.ImgLstButtons.Images.SetKeyName(2, "find.ico")
        '
        'BtnBuscar
        '
        Me.BtnBuscar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnBuscar.ImageKey = "find.ico"
        Me.BtnBuscar.ImageList = Me.ImgLstButtons
        Me.BtnBuscar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnBuscar.Location = New System.Drawing.Point(479, 25)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(68, 56)
        Me.BtnBuscar.TabIndex = 51
        Me.BtnBuscar.TabStop = False
        Me.BtnBuscar.Tag = "116"
        Me.BtnBuscar.Text = "Buscar"
        Me.BtnBuscar.ToolTipText = "F5"
        Me.BtnBuscar.UseThemes = True
        Me.BtnBuscar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnSalir
        '
        Me.BtnSalir.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnSalir.ImageIndex = 0
        Me.BtnSalir.ImageList = Me.ImgLstButtons
        Me.BtnSalir.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnSalir.Location = New System.Drawing.Point(627, 25)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(68, 56)
        Me.BtnSalir.TabIndex = 50
        Me.BtnSalir.TabStop = False
        Me.BtnSalir.Tag = "123"
        Me.BtnSalir.Text = "Salir"
        Me.BtnSalir.ToolTipText = "F12"
        Me.BtnSalir.UseThemes = True
        Me.BtnSalir.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'LblFind
        '
        Me.LblFind.AutoSize = False
        Me.LblFind.Location = New System.Drawing.Point(12, 25)
        Me.LblFind.Name = "LblFind"
        Me.LblFind.Size = New System.Drawing.Size(461, 18)
        Me.LblFind.TabIndex = 49
        Me.LblFind.Text = "Buscador de"
        Me.LblFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtBuscar
        '
        Me.TxtBuscar.AccessibleDescription = "F1"
        Me.TxtBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBuscar.Location = New System.Drawing.Point(12, 46)
        Me.TxtBuscar.Name = "TxtBuscar"
        Me.TxtBuscar.Size = New System.Drawing.Size(461, 35)
        Me.TxtBuscar.TabIndex = 0
        Me.TxtBuscar.Tag = "112"
        '
        'GrdResult
        '
        Me.GrdResult.AccessibleDescription = "F2"
        Me.GrdResult.AllowCardSizing = False
        Me.GrdResult.AllowColumnDrag = False
        Me.GrdResult.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdResult.AlternatingColors = True
        GrdResult_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /><RowHeight>30</RowHeight></RootTa" & _
            "ble></GridEXLayoutData>"
        Me.GrdResult.DesignTimeLayout = GrdResult_Layout_0
        Me.GrdResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdResult.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextControl
        Me.GrdResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.GrdResult.GroupByBoxVisible = False
        Me.GrdResult.Location = New System.Drawing.Point(0, 88)
        Me.GrdResult.Name = "GrdResult"
        Me.GrdResult.Size = New System.Drawing.Size(702, 323)
        Me.GrdResult.TabIndex = 19
        Me.GrdResult.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
        Me.GrdResult.TabStop = False
        Me.GrdResult.Tag = "113"
        '
        'BuscadorTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(702, 411)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrdResult)
        Me.Controls.Add(Me.PnlSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "BuscadorTPV"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PnlSearch.ResumeLayout(False)
        Me.PnlSearch.PerformLayout()
        CType(Me.GrdResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlSearch As System.Windows.Forms.Panel
    Friend WithEvents TxtBuscar As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents GrdResult As Janus.Windows.GridEX.GridEX
    Friend WithEvents LblFind As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgLstButtons As System.Windows.Forms.ImageList
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnBuscar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnSalir As Cyrinex.Expertis.Engine.UI.Button
End Class
