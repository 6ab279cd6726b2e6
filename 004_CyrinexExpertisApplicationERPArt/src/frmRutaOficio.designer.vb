Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRutaOficio
#Region "Código generado por el Diseñador de Windows Forms "
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents opFrame As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents opLabel As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jsRutaOficio As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblIdOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmOK As Cyrinex.Expertis.Engine.UI.Button
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRutaOficio))
        Me.opFrame = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblIdOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.opLabel = New Cyrinex.Expertis.Engine.UI.Label
        Me.jsRutaOficio = New Cyrinex.Expertis.Engine.UI.Grid
        Me.CmbCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.opFrame.SuspendLayout()
        CType(Me.jsRutaOficio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'opFrame
        '
        Me.opFrame.Controls.Add(Me.lblIdOperacion)
        Me.opFrame.Controls.Add(Me.LblOperacion)
        Me.opFrame.Controls.Add(Me.opLabel)
        Me.opFrame.Location = New System.Drawing.Point(3, -2)
        Me.opFrame.Name = "opFrame"
        Me.opFrame.Size = New System.Drawing.Size(485, 46)
        Me.opFrame.TabIndex = 1
        Me.opFrame.TabStop = False
        '
        'lblIdOperacion
        '
        Me.lblIdOperacion.Location = New System.Drawing.Point(86, 13)
        Me.lblIdOperacion.Name = "lblIdOperacion"
        Me.lblIdOperacion.Size = New System.Drawing.Size(98, 21)
        Me.lblIdOperacion.TabIndex = 2
        Me.lblIdOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOperacion
        '
        Me.LblOperacion.Location = New System.Drawing.Point(200, 13)
        Me.LblOperacion.Name = "LblOperacion"
        Me.LblOperacion.Size = New System.Drawing.Size(280, 21)
        Me.LblOperacion.TabIndex = 0
        Me.LblOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'opLabel
        '
        Me.opLabel.Location = New System.Drawing.Point(8, 13)
        Me.opLabel.Name = "opLabel"
        Me.opLabel.Size = New System.Drawing.Size(72, 21)
        Me.opLabel.TabIndex = 1
        Me.opLabel.Tag = "IdRec=4561;"
        Me.opLabel.Text = "Operación:"
        Me.opLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'jsRutaOficio
        '
        Me.jsRutaOficio.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOficio", "Oficio", "IDOficio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOficio", "DescOficio")}))})
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage", CType(resources.GetObject("resource"), System.Drawing.Bitmap))})
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDRutaOp""" +
                    "><Caption>IDRutaOp</Caption><DataMember>IDRutaOp</DataMember><Key>IDRutaOp</Key>" +
                    "<Position>0</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible>" +
                    "<Width>20</Width></Column0><Column1 ID=""IDOficio""><ButtonImage Reference=""" +
                    "GridEXLayoutData.RootTable.Columns.Column1.ButtonImage"" /><ButtonStyle>Imag" +
                    "e</ButtonStyle><Caption>Oficio</Caption><DataMember>IDOficio</DataMember><Key>I" +
                    "DOficio</Key><MaxLength>10</MaxLength><Position>1</Position><TextAlignment>Near" +
                    "</TextAlignment><Width>77</Width></Column1><Column2 ID=""DescOficio""><Caption>D" +
                    "esc. Oficio</Caption><DataMember>DescOficio</DataMember><EditType>NoEdit</EditT" +
                    "ype><Key>DescOficio</Key><Position>2</Position><TextAlignment>Near</TextAlignme" +
                    "nt><Width>232</Width></Column2><Column3 ID=""Porcentaje""><Caption>Porcentaje</C" +
                    "aption><DataMember>Porcentaje</DataMember><EditTarget>Text</EditTarget><FormatS" +
                    "tring>#,0.0#######</FormatString><Key>Porcentaje</Key><Position>3</Position><Te" +
                    "xtAlignment>Far</TextAlignment><Width>80</Width><DefaultValue>0</DefaultValue><" +
                    "/Column3></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jsRutaOficio.DesignTimeLayout = Grid_DesignTimeLayout
        Me.jsRutaOficio.EntityName = "RutaOficio"
        Me.jsRutaOficio.Location = New System.Drawing.Point(3, 47)
        Me.jsRutaOficio.Name = "jsRutaOficio"
        Me.jsRutaOficio.PrimaryDataFields = ""
        Me.jsRutaOficio.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OneToMany
        Me.jsRutaOficio.RequeryManually = True
        Me.jsRutaOficio.SecondaryDataFields = "IDRutaOp"
        Me.jsRutaOficio.Size = New System.Drawing.Size(485, 188)
        Me.jsRutaOficio.TabIndex = 0
        Me.jsRutaOficio.Tag = "IdRec=4527;8444;8445;5286;4561;"
        Me.jsRutaOficio.ViewName = "vFrmMntoRutaOficio"
        '
        'CmbCancel
        '
        Me.CmbCancel.Location = New System.Drawing.Point(252, 240)
        Me.CmbCancel.Name = "CmbCancel"
        Me.CmbCancel.Size = New System.Drawing.Size(88, 32)
        Me.CmbCancel.TabIndex = 15
        Me.CmbCancel.Text = "&Cancelar"
        '
        'CmOK
        '
        Me.CmOK.Location = New System.Drawing.Point(156, 240)
        Me.CmOK.Name = "CmOK"
        Me.CmOK.Size = New System.Drawing.Size(88, 32)
        Me.CmOK.TabIndex = 14
        Me.CmOK.Text = "&Aceptar"
        '
        'frmRutaOficio
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(490, 277)
        Me.Controls.Add(Me.CmbCancel)
        Me.Controls.Add(Me.CmOK)
        Me.Controls.Add(Me.opFrame)
        Me.Controls.Add(Me.jsRutaOficio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRutaOficio"
        Me.NavigationFields = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Oficios necesarios para la operación"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.opFrame.ResumeLayout(False)
        CType(Me.jsRutaOficio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
