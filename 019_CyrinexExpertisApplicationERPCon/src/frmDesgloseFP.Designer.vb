<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesgloseFP
    Inherits Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesgloseFP))
        Dim GridFormaPago_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ImgList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlFormasPago = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridFormaPago = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmOpcionesFP = New Cyrinex.Expertis.Engine.UI.Frame
        Me.btnBorrarPago = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlButtons.SuspendLayout()
        Me.PnlFormasPago.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.GridFormaPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmOpcionesFP.SuspendLayout()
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
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 308)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(534, 70)
        Me.PnlButtons.TabIndex = 4
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList1
        Me.BtnCancelar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCancelar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnCancelar.Location = New System.Drawing.Point(452, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(75, 56)
        Me.BtnCancelar.TabIndex = 6
        Me.BtnCancelar.Tag = "123"
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.ToolTipText = "F12"
        Me.BtnCancelar.UseThemes = True
        Me.BtnCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'PnlFormasPago
        '
        Me.PnlFormasPago.Controls.Add(Me.Frame1)
        Me.PnlFormasPago.Controls.Add(Me.FrmOpcionesFP)
        Me.PnlFormasPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFormasPago.Location = New System.Drawing.Point(0, 0)
        Me.PnlFormasPago.Name = "PnlFormasPago"
        Me.PnlFormasPago.Size = New System.Drawing.Size(534, 308)
        Me.PnlFormasPago.TabIndex = 5
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.GridFormaPago)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.Location = New System.Drawing.Point(0, 86)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(534, 222)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Formas de Pago"
        '
        'GridFormaPago
        '
        Me.GridFormaPago.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridFormaPago.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridFormaPago.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridFormaPago.AlternatingColors = True
        GridFormaPago_DesignTimeLayout.LayoutString = resources.GetString("GridFormaPago_DesignTimeLayout.LayoutString")
        Me.GridFormaPago.DesignTimeLayout = GridFormaPago_DesignTimeLayout
        Me.GridFormaPago.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFormaPago.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridFormaPago.EntityName = ""
        Me.GridFormaPago.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridFormaPago.Location = New System.Drawing.Point(3, 17)
        Me.GridFormaPago.Name = "GridFormaPago"
        Me.GridFormaPago.PrimaryDataFields = ""
        Me.GridFormaPago.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridFormaPago.SecondaryDataFields = ""
        Me.GridFormaPago.Size = New System.Drawing.Size(528, 202)
        Me.GridFormaPago.TabIndex = 3
        Me.GridFormaPago.UpdateMode = Janus.Windows.GridEX.UpdateMode.Exclusive
        Me.GridFormaPago.ViewName = ""
        '
        'FrmOpcionesFP
        '
        Me.FrmOpcionesFP.Controls.Add(Me.btnBorrarPago)
        Me.FrmOpcionesFP.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmOpcionesFP.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpcionesFP.Name = "FrmOpcionesFP"
        Me.FrmOpcionesFP.Size = New System.Drawing.Size(534, 86)
        Me.FrmOpcionesFP.TabIndex = 0
        Me.FrmOpcionesFP.TabStop = False
        Me.FrmOpcionesFP.Text = "Opciones Formas de Pago"
        '
        'btnBorrarPago
        '
        Me.btnBorrarPago.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnBorrarPago.Image = CType(resources.GetObject("btnBorrarPago.Image"), System.Drawing.Image)
        Me.btnBorrarPago.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnBorrarPago.ImageSize = New System.Drawing.Size(25, 25)
        Me.btnBorrarPago.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.btnBorrarPago.Location = New System.Drawing.Point(12, 20)
        Me.btnBorrarPago.Name = "btnBorrarPago"
        Me.btnBorrarPago.Size = New System.Drawing.Size(147, 52)
        Me.btnBorrarPago.TabIndex = 1
        Me.btnBorrarPago.Tag = "114"
        Me.btnBorrarPago.Text = "Borrar"
        Me.btnBorrarPago.TextVerticalAlignment = Janus.Windows.EditControls.TextAlignment.Far
        Me.btnBorrarPago.ToolTipText = "F3"
        Me.btnBorrarPago.UseThemes = True
        Me.btnBorrarPago.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'frmDesgloseFP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 378)
        Me.Controls.Add(Me.PnlFormasPago)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDesgloseFP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Formas de Pago"
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlFormasPago.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.GridFormaPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmOpcionesFP.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImgList1 As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlFormasPago As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmOpcionesFP As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents btnBorrarPago As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridFormaPago As Cyrinex.Expertis.Engine.UI.Grid
End Class
