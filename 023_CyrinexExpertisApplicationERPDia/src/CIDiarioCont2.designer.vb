Option Strict Off
Option Explicit On

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class CIDiarioCont
#Region " Código generado por el Diseñador de Windows Forms "

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components) Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Public WithEvents PanelTotales As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblfwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiTotalDebe As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiTotalDebe As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiTotalHaber As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiTotalHaber As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents PanelObra As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FwiIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiIDObra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents PanelDoc As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents fwiNDocumento As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiNDocumento As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Contador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiNContador As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiNDocumentoHasta As Cyrinex.Expertis.Engine.UI.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDiarioCont))
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.PanelTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblfwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalDebe = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalDebe = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalHaber = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalHaber = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PanelObra = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FwiIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.PanelDoc = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiNDocumentoHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiNDocumento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiNDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiNContador = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Contador = New Cyrinex.Expertis.Engine.UI.Label
        Me.PanelCuentaAsiento.suspendlayout()
        Me.PanelPic.suspendlayout()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbsEjercicio.SuspendLayout()
        Me.PanelTipoAutoMoneda.suspendlayout()
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDescApunte.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PanelTotales.suspendlayout()
        Me.PanelObra.suspendlayout()
        Me.PanelDoc.suspendlayout()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'PanelPic
        '
        Me.PanelPic.Location = New System.Drawing.Point(0, 212)
        '
        'ToggleDiario
        '
        Me.ToggleDiario.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'fwiTipoGeneracion
        '
        GridEXLayout1.LayoutString = resources.GetString("fwiTipoGeneracion_DesignTimeLayout.LayoutString")
        Me.fwiTipoGeneracion.DesignTimeLayout = GridEXLayout1
        '
        'fwiIDTipoApunte
        '
        GridEXLayout7.LayoutString = resources.GetString("fwiIDTipoApunte_DesignTimeLayout.LayoutString")
        Me.fwiIDTipoApunte.DesignTimeLayout = GridEXLayout7
        '
        'fwiMoneda
        '
        GridEXLayout8.LayoutString = resources.GetString("fwiMoneda_DesignTimeLayout.LayoutString")
        Me.fwiMoneda.DesignTimeLayout = GridEXLayout8
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.Images.SetKeyName(0, "folder.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_view.ico")
        Me.ImageList1.Images.SetKeyName(2, "folder_delete.ico")
        Me.ImageList1.Images.SetKeyName(3, "xContratosComer.ico")
        Me.ImageList1.Images.SetKeyName(4, "document.ico")
        Me.ImageList1.Images.SetKeyName(5, "document_check.ico")
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Panel1)
        Me.FilterPanel.Controls.Add(Me.PanelDoc)
        Me.FilterPanel.Controls.Add(Me.PanelObra)
        Me.FilterPanel.Controls.Add(Me.PanelTotales)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 250)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelCuentaAsiento, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelDescApunte, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelTipoAutoMoneda, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelTotales, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelObra, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelDoc, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.Panel1, 0)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 250)
        '
        'Grid
        '
        JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout2.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout2.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout2
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(688, 212)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(356, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'PanelTotales
        '
        Me.PanelTotales.Controls.Add(Me.lblfwiTotalDescuadre)
        Me.PanelTotales.Controls.Add(Me.fwiTotalDescuadre)
        Me.PanelTotales.Controls.Add(Me.lblfwiTotalDebe)
        Me.PanelTotales.Controls.Add(Me.fwiTotalDebe)
        Me.PanelTotales.Controls.Add(Me.lblfwiTotalHaber)
        Me.PanelTotales.Controls.Add(Me.fwiTotalHaber)
        Me.PanelTotales.Location = New System.Drawing.Point(368, 15)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(317, 50)
        Me.PanelTotales.TabIndex = 71
        '
        'lblfwiTotalDescuadre
        '
        Me.lblfwiTotalDescuadre.Location = New System.Drawing.Point(216, 2)
        Me.lblfwiTotalDescuadre.Name = "lblfwiTotalDescuadre"
        Me.lblfwiTotalDescuadre.Size = New System.Drawing.Size(68, 13)
        Me.lblfwiTotalDescuadre.TabIndex = 72
        Me.lblfwiTotalDescuadre.Text = "Descuadre"
        '
        'fwiTotalDescuadre
        '
        Me.fwiTotalDescuadre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalDescuadre.Enabled = False
        Me.fwiTotalDescuadre.Location = New System.Drawing.Point(216, 25)
        Me.fwiTotalDescuadre.Name = "fwiTotalDescuadre"
        Me.fwiTotalDescuadre.ReadOnly = True
        Me.fwiTotalDescuadre.Size = New System.Drawing.Size(98, 21)
        Me.fwiTotalDescuadre.TabIndex = 71
        '
        'lblfwiTotalDebe
        '
        Me.lblfwiTotalDebe.Location = New System.Drawing.Point(8, 2)
        Me.lblfwiTotalDebe.Name = "lblfwiTotalDebe"
        Me.lblfwiTotalDebe.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiTotalDebe.TabIndex = 69
        Me.lblfwiTotalDebe.Text = "Debe"
        '
        'fwiTotalDebe
        '
        Me.fwiTotalDebe.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalDebe.Enabled = False
        Me.fwiTotalDebe.Location = New System.Drawing.Point(8, 25)
        Me.fwiTotalDebe.Name = "fwiTotalDebe"
        Me.fwiTotalDebe.ReadOnly = True
        Me.fwiTotalDebe.Size = New System.Drawing.Size(98, 21)
        Me.fwiTotalDebe.TabIndex = 68
        '
        'lblfwiTotalHaber
        '
        Me.lblfwiTotalHaber.Location = New System.Drawing.Point(112, 2)
        Me.lblfwiTotalHaber.Name = "lblfwiTotalHaber"
        Me.lblfwiTotalHaber.Size = New System.Drawing.Size(41, 13)
        Me.lblfwiTotalHaber.TabIndex = 70
        Me.lblfwiTotalHaber.Text = "Haber"
        '
        'fwiTotalHaber
        '
        Me.fwiTotalHaber.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalHaber.Enabled = False
        Me.fwiTotalHaber.Location = New System.Drawing.Point(112, 25)
        Me.fwiTotalHaber.Name = "fwiTotalHaber"
        Me.fwiTotalHaber.ReadOnly = True
        Me.fwiTotalHaber.Size = New System.Drawing.Size(98, 21)
        Me.fwiTotalHaber.TabIndex = 67
        '
        'PanelObra
        '
        Me.PanelObra.Controls.Add(Me.FwiIDObra)
        Me.PanelObra.Controls.Add(Me.lblFwiIDObra)
        Me.PanelObra.Location = New System.Drawing.Point(469, 76)
        Me.PanelObra.Name = "PanelObra"
        Me.PanelObra.Size = New System.Drawing.Size(145, 25)
        Me.PanelObra.TabIndex = 72
        '
        'FwiIDObra
        '
        Me.FwiIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObra.DisplayField = "NObra"
        Me.FwiIDObra.EntityName = "ObraCabecera"
        Me.FwiIDObra.Location = New System.Drawing.Point(42, 2)
        Me.FwiIDObra.Name = "FwiIDObra"
        Me.FwiIDObra.PrimaryDataFields = "IDObra"
        Me.FwiIDObra.SecondaryDataFields = "IDObra"
        Me.FwiIDObra.Size = New System.Drawing.Size(73, 23)
        Me.FwiIDObra.TabIndex = 52
        Me.FwiIDObra.ViewName = "tbObraCabecera"
        '
        'lblFwiIDObra
        '
        Me.lblFwiIDObra.Location = New System.Drawing.Point(2, 2)
        Me.lblFwiIDObra.Name = "lblFwiIDObra"
        Me.lblFwiIDObra.Size = New System.Drawing.Size(35, 13)
        Me.lblFwiIDObra.TabIndex = 50
        Me.lblFwiIDObra.Text = "Obra"
        '
        'PanelDoc
        '
        Me.PanelDoc.Controls.Add(Me.fwiNDocumentoHasta)
        Me.PanelDoc.Controls.Add(Me.fwiNDocumento)
        Me.PanelDoc.Controls.Add(Me.lblfwiNDocumento)
        Me.PanelDoc.Location = New System.Drawing.Point(469, 105)
        Me.PanelDoc.Name = "PanelDoc"
        Me.PanelDoc.Size = New System.Drawing.Size(145, 26)
        Me.PanelDoc.TabIndex = 73
        '
        'fwiNDocumentoHasta
        '
        Me.fwiNDocumentoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNDocumentoHasta.Location = New System.Drawing.Point(92, 2)
        Me.fwiNDocumentoHasta.Name = "fwiNDocumentoHasta"
        Me.fwiNDocumentoHasta.Size = New System.Drawing.Size(47, 21)
        Me.fwiNDocumentoHasta.TabIndex = 57
        '
        'fwiNDocumento
        '
        Me.fwiNDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNDocumento.Location = New System.Drawing.Point(42, 2)
        Me.fwiNDocumento.Name = "fwiNDocumento"
        Me.fwiNDocumento.Size = New System.Drawing.Size(47, 21)
        Me.fwiNDocumento.TabIndex = 56
        '
        'lblfwiNDocumento
        '
        Me.lblfwiNDocumento.Location = New System.Drawing.Point(2, 2)
        Me.lblfwiNDocumento.Name = "lblfwiNDocumento"
        Me.lblfwiNDocumento.Size = New System.Drawing.Size(33, 13)
        Me.lblfwiNDocumento.TabIndex = 55
        Me.lblfwiNDocumento.Text = "Doc."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.fwiNContador)
        Me.Panel1.Controls.Add(Me.Contador)
        Me.Panel1.Location = New System.Drawing.Point(611, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(72, 55)
        Me.Panel1.TabIndex = 75
        '
        'fwiNContador
        '
        Me.fwiNContador.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNContador.Location = New System.Drawing.Point(2, 30)
        Me.fwiNContador.Name = "fwiNContador"
        Me.fwiNContador.Size = New System.Drawing.Size(64, 21)
        Me.fwiNContador.TabIndex = 1
        '
        'Contador
        '
        Me.Contador.Location = New System.Drawing.Point(2, 8)
        Me.Contador.Name = "Contador"
        Me.Contador.Size = New System.Drawing.Size(60, 13)
        Me.Contador.TabIndex = 0
        Me.Contador.Text = "Contador"
        '
        'CIDiarioCont
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "CIDiarioCont"
        Me.PanelCuentaAsiento.ResumeLayout(False)
        Me.PanelCuentaAsiento.PerformLayout()
        Me.PanelPic.ResumeLayout(False)
        Me.PanelPic.PerformLayout()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbsEjercicio.ResumeLayout(False)
        Me.PanelTipoAutoMoneda.ResumeLayout(False)
        Me.PanelTipoAutoMoneda.PerformLayout()
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDescApunte.ResumeLayout(False)
        Me.PanelDescApunte.PerformLayout()
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelObra.ResumeLayout(False)
        Me.PanelObra.PerformLayout()
        Me.PanelDoc.ResumeLayout(False)
        Me.PanelDoc.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
End Namespace
