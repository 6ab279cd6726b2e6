Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class MntoAsientoPredeter
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents fwiDebe As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiDebe As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents fwiHaber As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiHaber As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents fwiDescuadre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiDescuadre As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents FraTipoAsiento As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents lblfwiTipoAsiento As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents fwiTipoAsiento As Cyrinex.Expertis.Engine.UI.TextBox

    Public WithEvents lblfwiDescTipoAsiento As Cyrinex.Expertis.Engine.UI.Label

    Public WithEvents fwiDescTipoAsiento As Cyrinex.Expertis.Engine.UI.TextBox

    Public WithEvents PnlTipoAsiento As Cyrinex.Expertis.Engine.UI.Panel

    Public WithEvents PnlTotales As Cyrinex.Expertis.Engine.UI.Panel

    Public WithEvents FraTotales As Cyrinex.Expertis.Engine.UI.Frame

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    Public WithEvents jngAsientoPredeterLinea As Cyrinex.Expertis.Engine.UI.Grid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoAsientoPredeter))
        Me.fwiDebe = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiDebe = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiHaber = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiHaber = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDescuadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiDescuadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlTipoAsiento = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraTipoAsiento = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiDescTipoAsiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiDescTipoAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipoAsiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiTipoAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraTotales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.jngAsientoPredeterLinea = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PnlTipoAsiento.suspendlayout()
        Me.FraTipoAsiento.SuspendLayout()
        Me.PnlTotales.suspendlayout()
        Me.FraTotales.SuspendLayout()
        CType(Me.jngAsientoPredeterLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.jngAsientoPredeterLinea)
        Me.MainPanel.Controls.Add(Me.PnlTotales)
        Me.MainPanel.Controls.Add(Me.PnlTipoAsiento)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'fwiDebe
        '
        Me.fwiDebe.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDebe.Enabled = False
        Me.fwiDebe.Location = New System.Drawing.Point(206, 16)
        Me.fwiDebe.Name = "fwiDebe"
        Me.fwiDebe.ReadOnly = True
        Me.fwiDebe.Size = New System.Drawing.Size(91, 21)
        Me.fwiDebe.TabIndex = 3
        '
        'lblfwiDebe
        '
        Me.lblfwiDebe.Location = New System.Drawing.Point(166, 16)
        Me.lblfwiDebe.Name = "lblfwiDebe"
        Me.lblfwiDebe.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiDebe.TabIndex = 7
        Me.lblfwiDebe.Text = "Debe"
        '
        'fwiHaber
        '
        Me.fwiHaber.DisabledBackColor = System.Drawing.Color.White
        Me.fwiHaber.Enabled = False
        Me.fwiHaber.Location = New System.Drawing.Point(372, 16)
        Me.fwiHaber.Name = "fwiHaber"
        Me.fwiHaber.ReadOnly = True
        Me.fwiHaber.Size = New System.Drawing.Size(90, 21)
        Me.fwiHaber.TabIndex = 2
        '
        'lblfwiHaber
        '
        Me.lblfwiHaber.Location = New System.Drawing.Point(331, 16)
        Me.lblfwiHaber.Name = "lblfwiHaber"
        Me.lblfwiHaber.Size = New System.Drawing.Size(41, 13)
        Me.lblfwiHaber.TabIndex = 8
        Me.lblfwiHaber.Text = "Haber"
        '
        'fwiDescuadre
        '
        Me.fwiDescuadre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescuadre.Enabled = False
        Me.fwiDescuadre.Location = New System.Drawing.Point(567, 16)
        Me.fwiDescuadre.Name = "fwiDescuadre"
        Me.fwiDescuadre.ReadOnly = True
        Me.fwiDescuadre.Size = New System.Drawing.Size(92, 21)
        Me.fwiDescuadre.TabIndex = 1
        '
        'lblfwiDescuadre
        '
        Me.lblfwiDescuadre.Location = New System.Drawing.Point(494, 16)
        Me.lblfwiDescuadre.Name = "lblfwiDescuadre"
        Me.lblfwiDescuadre.Size = New System.Drawing.Size(68, 13)
        Me.lblfwiDescuadre.TabIndex = 9
        Me.lblfwiDescuadre.Text = "Descuadre"
        '
        'PnlTipoAsiento
        '
        Me.PnlTipoAsiento.Controls.Add(Me.FraTipoAsiento)
        Me.PnlTipoAsiento.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTipoAsiento.Location = New System.Drawing.Point(0, 0)
        Me.PnlTipoAsiento.Name = "PnlTipoAsiento"
        Me.PnlTipoAsiento.Size = New System.Drawing.Size(688, 88)
        Me.PnlTipoAsiento.TabIndex = 11
        '
        'FraTipoAsiento
        '
        Me.FraTipoAsiento.Controls.Add(Me.fwiDescTipoAsiento)
        Me.FraTipoAsiento.Controls.Add(Me.lblfwiDescTipoAsiento)
        Me.FraTipoAsiento.Controls.Add(Me.fwiTipoAsiento)
        Me.FraTipoAsiento.Controls.Add(Me.lblfwiTipoAsiento)
        Me.FraTipoAsiento.Location = New System.Drawing.Point(6, 0)
        Me.FraTipoAsiento.Name = "FraTipoAsiento"
        Me.FraTipoAsiento.Size = New System.Drawing.Size(677, 80)
        Me.FraTipoAsiento.TabIndex = 0
        Me.FraTipoAsiento.TabStop = False
        '
        'fwiDescTipoAsiento
        '
        Me.TryDataBinding(Me.fwiDescTipoAsiento, New System.Windows.Forms.Binding("Text", Me, "DescTipoAsiento", True))
        Me.fwiDescTipoAsiento.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescTipoAsiento.Location = New System.Drawing.Point(133, 48)
        Me.fwiDescTipoAsiento.Name = "fwiDescTipoAsiento"
        Me.fwiDescTipoAsiento.Size = New System.Drawing.Size(283, 21)
        Me.fwiDescTipoAsiento.TabIndex = 8
        '
        'lblfwiDescTipoAsiento
        '
        Me.lblfwiDescTipoAsiento.Location = New System.Drawing.Point(13, 48)
        Me.lblfwiDescTipoAsiento.Name = "lblfwiDescTipoAsiento"
        Me.lblfwiDescTipoAsiento.Size = New System.Drawing.Size(113, 13)
        Me.lblfwiDescTipoAsiento.TabIndex = 7
        Me.lblfwiDescTipoAsiento.Text = "Desc. Tipo Asiento"
        '
        'fwiTipoAsiento
        '
        Me.TryDataBinding(Me.fwiTipoAsiento, New System.Windows.Forms.Binding("Text", Me, "IDTipoAsiento", True))
        Me.fwiTipoAsiento.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoAsiento.Enabled = False
        Me.fwiTipoAsiento.Location = New System.Drawing.Point(134, 16)
        Me.fwiTipoAsiento.Name = "fwiTipoAsiento"
        Me.fwiTipoAsiento.Size = New System.Drawing.Size(96, 21)
        Me.fwiTipoAsiento.TabIndex = 6
        '
        'lblfwiTipoAsiento
        '
        Me.lblfwiTipoAsiento.Location = New System.Drawing.Point(13, 16)
        Me.lblfwiTipoAsiento.Name = "lblfwiTipoAsiento"
        Me.lblfwiTipoAsiento.Size = New System.Drawing.Size(77, 13)
        Me.lblfwiTipoAsiento.TabIndex = 2
        Me.lblfwiTipoAsiento.Text = "Tipo Asiento"
        '
        'PnlTotales
        '
        Me.PnlTotales.Controls.Add(Me.FraTotales)
        Me.PnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlTotales.Location = New System.Drawing.Point(0, 380)
        Me.PnlTotales.Name = "PnlTotales"
        Me.PnlTotales.Size = New System.Drawing.Size(688, 56)
        Me.PnlTotales.TabIndex = 13
        '
        'FraTotales
        '
        Me.FraTotales.Controls.Add(Me.lblfwiDebe)
        Me.FraTotales.Controls.Add(Me.lblfwiHaber)
        Me.FraTotales.Controls.Add(Me.lblfwiDescuadre)
        Me.FraTotales.Controls.Add(Me.fwiDebe)
        Me.FraTotales.Controls.Add(Me.fwiHaber)
        Me.FraTotales.Controls.Add(Me.fwiDescuadre)
        Me.FraTotales.Location = New System.Drawing.Point(5, 3)
        Me.FraTotales.Name = "FraTotales"
        Me.FraTotales.Size = New System.Drawing.Size(679, 48)
        Me.FraTotales.TabIndex = 0
        Me.FraTotales.TabStop = False
        '
        'jngAsientoPredeterLinea
        '
        Me.jngAsientoPredeterLinea.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCContable", "PlanContable", "IDCContable", "")})
        JanusLayoutReference1.Instance = CType(resources.GetObject("jngAsientoPredeterLinea_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("jngAsientoPredeterLinea_DesignTimeLayout.LayoutString")
        Me.jngAsientoPredeterLinea.DesignTimeLayout = GridEXLayout1
        Me.jngAsientoPredeterLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngAsientoPredeterLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngAsientoPredeterLinea.EntityName = "AsientoPredeterLinea"
        Me.jngAsientoPredeterLinea.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngAsientoPredeterLinea.ImageList = Me.ImageList1
        Me.jngAsientoPredeterLinea.Location = New System.Drawing.Point(0, 88)
        Me.jngAsientoPredeterLinea.Name = "jngAsientoPredeterLinea"
        Me.jngAsientoPredeterLinea.PrimaryDataFields = "IDTipoAsiento"
        Me.jngAsientoPredeterLinea.SecondaryDataFields = "IDTipoAsiento"
        Me.jngAsientoPredeterLinea.Size = New System.Drawing.Size(688, 292)
        Me.jngAsientoPredeterLinea.TabIndex = 14
        Me.jngAsientoPredeterLinea.ViewName = "VFrmMntoAsientoPredeterLinea"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_view.ico")
        Me.ImageList1.Images.SetKeyName(2, "folder_delete.ico")
        '
        'MntoAsientoPredeter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "AsientoPredeter"
        Me.Name = "MntoAsientoPredeter"
        Me.NavigationFields = "IDTipoAsiento"
        Me.ViewName = "tbMaestroAsientoPredeter"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlTipoAsiento.ResumeLayout(False)
        Me.FraTipoAsiento.ResumeLayout(False)
        Me.FraTipoAsiento.PerformLayout()
        Me.PnlTotales.ResumeLayout(False)
        Me.FraTotales.ResumeLayout(False)
        Me.FraTotales.PerformLayout()
        CType(Me.jngAsientoPredeterLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
