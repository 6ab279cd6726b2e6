<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValesPendientes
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
    Friend WithEvents FrmValesPend As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents GrdValesPend As Cyrinex.Expertis.Engine.UI.Grid

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmValesPendientes))
        Me.FrmValesPend = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdValesPend = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmValesPend.SuspendLayout()
        CType(Me.GrdValesPend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmValesPend
        '
        Me.FrmValesPend.Controls.Add(Me.GrdValesPend)
        Me.FrmValesPend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmValesPend.Location = New System.Drawing.Point(0, 0)
        Me.FrmValesPend.Name = "FrmValesPend"
        Me.FrmValesPend.Size = New System.Drawing.Size(506, 256)
        Me.FrmValesPend.TabIndex = 0
        Me.FrmValesPend.TabStop = False
        Me.FrmValesPend.Text = "Datos Vales"
        '
        'GrdValesPend
        '
        Me.GrdValesPend.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValesPend.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValesPend.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdValesPend.AlternatingColors = True
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream", CType(resources.GetObject("resource"), System.Windows.Forms.ImageListStreamer))})
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""BtnObse" & _
            "rvaciones""><AllowDrag>False</AllowDrag><AllowGroup>False</AllowGroup><AllowSize>" & _
            "False</AllowSize><AllowSort>False</AllowSort><Bound>False</Bound><HeaderImageInd" & _
            "ex>0</HeaderImageIndex><ImageIndex>0</ImageIndex><Key>BtnObservaciones</Key><Pos" & _
            "ition>0</Position><Width>21</Width></Column0><Column1 ID=""IDAlbaran""><Caption>I" & _
            "DAlbaran</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</Key><Positio" & _
            "n>1</Position><Visible>False</Visible></Column1><Column2 ID=""NAlbaran""><Caption" & _
            ">Ticket</Caption><DataMember>NAlbaran</DataMember><Key>NAlbaran</Key><Position>2" & _
            "</Position><Width>87</Width></Column2><Column3 ID=""IDVale""><Caption>Vale</Capti" & _
            "on><DataMember>IDVale</DataMember><Key>IDVale</Key><Position>3</Position><Width>8" & _
            "2</Width></Column3><Column4 ID=""FechaCaducidad""><Caption>Fecha Caducidad</Capti" & _
            "on><DataMember>FechaCaducidad</DataMember><Key>FechaCaducidad</Key><Position>4</P" & _
            "osition><Width>109</Width></Column4><Column5 ID=""Importe""><Caption>Importe</Cap" & _
            "tion><DataMember>Importe</DataMember><Key>Importe</Key><Position>5</Position><Wid" & _
            "th>170</Width></Column5><Column6 ID=""Saldado""><Caption>Saldado</Caption><DataMe" & _
            "mber>Saldado</DataMember><Key>Saldado</Key><Position>6</Position><Visible>False</" & _
            "Visible></Column6><Column7 ID=""Observaciones""><Caption>Observaciones</Caption><" & _
            "DataMember>Observaciones</DataMember><Key>Observaciones</Key><Position>7</Positio" & _
            "n><Visible>False</Visible></Column7></Columns><GroupCondition ID="""" /></RootTab" & _
            "le><ImageList.ColorDepth>Depth8Bit</ImageList.ColorDepth><ImageList.ImageSize>16" & _
            ", 16</ImageList.ImageSize><ImageList.ImageStream Reference=""GridEXLayoutData.Ima" & _
            "geList.ImageStream"" /><ImageList.TransparentColor>Transparent</ImageList.Transp" & _
            "arentColor></GridEXLayoutData>"
        Me.GrdValesPend.DesignTimeLayout = GridEXLayout1
        Me.GrdValesPend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdValesPend.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdValesPend.EntityName = "TPVVale"
        Me.GrdValesPend.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdValesPend.ImageSource = Janus.Windows.GridEX.ImageSource.ImageList
        Me.GrdValesPend.KeyField = "IDVale"
        Me.GrdValesPend.Location = New System.Drawing.Point(3, 17)
        Me.GrdValesPend.Name = "GrdValesPend"
        Me.GrdValesPend.PrimaryDataFields = Nothing
        Me.GrdValesPend.SecondaryDataFields = Nothing
        Me.GrdValesPend.Size = New System.Drawing.Size(500, 236)
        Me.GrdValesPend.TabIndex = 0
        Me.GrdValesPend.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdValesPend.ViewName = "vFrmTPVValesPendientes"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCerrar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 256)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(506, 56)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnCerrar
        '
        Me.BtnCerrar.ImageIndex = 0
        Me.BtnCerrar.ImageList = Me.ImgList
        Me.BtnCerrar.Location = New System.Drawing.Point(205, 8)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(96, 40)
        Me.BtnCerrar.TabIndex = 0
        Me.BtnCerrar.Text = "&Cerrar (F12)"
        '
        'ImgList
        '
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmValesPendientes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(506, 312)
        Me.Controls.Add(Me.FrmValesPend)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmValesPendientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vales Pendientes"
        Me.FrmValesPend.ResumeLayout(False)
        CType(Me.GrdValesPend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
