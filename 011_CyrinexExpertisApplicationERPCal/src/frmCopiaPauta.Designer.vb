Partial Class frmCopiaPauta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CmdCopiar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GridPauta As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents AdvOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblOperacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblRuta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CmdCopiar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridPauta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.AdvOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblOperacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblRuta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        CType(Me.GridPauta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCabecera.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'CmdCopiar
        '
        Me.CmdCopiar.Location = New System.Drawing.Point(268, 8)
        Me.CmdCopiar.Name = "CmdCopiar"
        Me.CmdCopiar.Size = New System.Drawing.Size(131, 39)
        Me.CmdCopiar.TabIndex = 3
        Me.CmdCopiar.Text = "&Copiar Pautas"
        '
        'GridPauta
        '
        Me.GridPauta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridPauta.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridPauta.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDPauta"">" & _
            "<Caption>Pauta</Caption><DataMember>IDPauta</DataMember><Key>IDPauta</Key><Positi" & _
            "on>0</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Colum" & _
            "n0><Column1 ID=""IDArticulo""><Caption>Art?culo</Caption><DataMember>IDArticulo<" & _
            "/DataMember><Key>IDArticulo</Key><Position>1</Position><TextAlignment>Near</Text" & _
            "Alignment><Visible>False</Visible></Column1><Column2 ID=""IDRutaOp""><Caption>ID" & _
            "RutaOp</Caption><DataMember>IDRutaOp</DataMember><Key>IDRutaOp</Key><Position>2<" & _
            "/Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column2><C" & _
            "olumn3 ID=""Secuencia""><Caption>Secuencia</Caption><DataMember>Secuencia</DataM" & _
            "ember><Key>Secuencia</Key><Position>3</Position><TextAlignment>Near</TextAlignme" & _
            "nt><Visible>False</Visible></Column3><Column4 ID=""IDRuta""><Caption>IDRuta</Capt" & _
            "ion><DataMember>IDRuta</DataMember><Key>IDRuta</Key><Position>4</Position><TextA" & _
            "lignment>Near</TextAlignment><Visible>False</Visible></Column4><Column5 ID=""Tip" & _
            "oPauta""><Caption>Tipo Pauta</Caption><DataMember>TipoPauta</DataMember><Key>Tipo" & _
            "Pauta</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Visible>Fal" & _
            "se</Visible></Column5><Column6 ID=""IDCaracteristica""><Caption>Característica</C" & _
            "aption><DataMember>IDCaracteristica</DataMember><Key>IDCaracteristica</Key><Posi" & _
            "tion>6</Position><TextAlignment>Near</TextAlignment></Column6><Column7 ID=""Espec" & _
            "ificacion""><Caption>Especificación</Caption><DataMember>Especificacion</DataMemb" & _
            "er><Key>Especificacion</Key><Position>7</Position><TextAlignment>Near</TextAlign" & _
            "ment><Width>133</Width></Column7><Column8 ID=""Tolerancia""><Bound>False</Bound>" & _
            "<Caption>Tolerancia</Caption><Key>Tolerancia</Key><Position>8</Position><TextAli" & _
            "gnment>Near</TextAlignment><Width>33</Width></Column8><Column9 ID=""Tolerancia1""" & _
            "><Caption>Tolerancia</Caption><DataMember>Tolerancia1</DataMember><Key>Tolerancia" & _
            "1</Key><Position>9</Position><TextAlignment>Near</TextAlignment><Visible>False</" & _
            "Visible><Width>33</Width></Column9><Column10 ID=""Tolerancia2""><Caption>Toleran" & _
            "cia</Caption><DataMember>Tolerancia2</DataMember><Key>Tolerancia2</Key><Position" & _
            ">10</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible><Width>3" & _
            "3</Width></Column10><Column11 ID=""IDMedioControl""><Caption>Medio Control</Capt" & _
            "ion><DataMember>IDMedioControl</DataMember><Key>IDMedioControl</Key><Position>11" & _
            "</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column11><Colum" & _
            "n12 ID=""ReferenciaMedio""><Caption>Ref. Medio</Caption><DataMember>ReferenciaMed" & _
            "io</DataMember><Key>ReferenciaMedio</Key><Position>12</Position><TextAlignment>N" & _
            "ear</TextAlignment><Width>80</Width></Column12><Column13 ID=""IDResponsable""><Ca" & _
            "ption>Responsable</Caption><DataMember>IDResponsable</DataMember><Key>IDResponsa" & _
            "ble</Key><Position>13</Position><TextAlignment>Near</TextAlignment><Width>60</Wi" & _
            "dth></Column13><Column14 ID=""IDMuestra""><Bound>False</Bound><Caption>Muestra</" & _
            "Caption><Key>IDMuestra</Key><Position>14</Position><TextAlignment>Near</TextAlig" & _
            "nment><Width>60</Width></Column14><Column15 ID=""IDMuestra1""><Caption>Muestra</C" & _
            "aption><DataMember>IDMuestra1</DataMember><Key>IDMuestra1</Key><Position>15</Posi" & _
            "tion><TextAlignment>Near</TextAlignment><Visible>False</Visible><Width>60</Width" & _
            "></Column15><Column16 ID=""IDMuestra2""><Caption>Muestra</Caption><DataMember>IDM" & _
            "uestra2</DataMember><Key>IDMuestra2</Key><Position>16</Position><TextAlignment>N" & _
            "ear</TextAlignment><Visible>False</Visible><Width>60</Width></Column16><Column17" & _
            " ID=""Frecuencia""><Bound>False</Bound><Caption>Frec.</Caption><Key>Frecuencia</" & _
            "Key><Position>17</Position><TextAlignment>Near</TextAlignment><Width>50</Width><" & _
            "/Column17><Column18 ID=""Frecuencia1""><Caption>Frec.</Caption><DataMember>Frecue" & _
            "ncia1</DataMember><Key>Frecuencia1</Key><Position>18</Position><TextAlignment>Ne" & _
            "ar</TextAlignment><Visible>False</Visible><Width>50</Width></Column18><Column19 " & _
            "ID=""Frecuencia2""><Caption>Frec.</Caption><DataMember>Frecuencia2</DataMember><K" & _
            "ey>Frecuencia2</Key><Position>19</Position><TextAlignment>Near</TextAlignment><V" & _
            "isible>False</Visible><Width>50</Width></Column19><Column20 ID=""PlanControl""><C" & _
            "aption>Plan Control</Caption><ColumnType>CheckBox</ColumnType><DataMember>PlanCo" & _
            "ntrol</DataMember><EditType>CheckBox</EditType><Key>PlanControl</Key><Position>2" & _
            "0</Position><TextAlignment>Near</TextAlignment><Width>50</Width></Column20></Col" & _
            "umns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridPauta.DesignTimeLayout = GridEXLayout1
        Me.GridPauta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPauta.EntityName = "PautaCalidad"
        Me.GridPauta.Location = New System.Drawing.Point(0, 69)
        Me.GridPauta.Name = "GridPauta"
        Me.GridPauta.PrimaryDataFields = Nothing
        Me.GridPauta.SecondaryDataFields = "IDPauta"
        Me.GridPauta.Size = New System.Drawing.Size(666, 224)
        Me.GridPauta.TabIndex = 4
        Me.GridPauta.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridPauta.ViewName = "vFrmPautaCalidad"
        '
        'AdvOperacion
        '
        Me.AdvOperacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperacion", Me.ULblOperacion)})
        Me.AdvOperacion.DisplayField = "IDOperacion"
        Me.AdvOperacion.EntityName = "Ruta"
        Me.AdvOperacion.Location = New System.Drawing.Point(368, 40)
        Me.AdvOperacion.Name = "AdvOperacion"
        Me.AdvOperacion.SecondaryDataFields = "IDRutaOp"
        Me.AdvOperacion.Size = New System.Drawing.Size(57, 21)
        Me.AdvOperacion.TabIndex = 2
        Me.AdvOperacion.ViewName = "tbRuta"
        '
        'ULblOperacion
        '
        Me.ULblOperacion.Location = New System.Drawing.Point(432, 40)
        Me.ULblOperacion.Name = "ULblOperacion"
        Me.ULblOperacion.Size = New System.Drawing.Size(224, 21)
        Me.ULblOperacion.TabIndex = 6
        '
        'LblOperacion
        '
        Me.LblOperacion.Location = New System.Drawing.Point(296, 40)
        Me.LblOperacion.Name = "LblOperacion"
        Me.LblOperacion.Size = New System.Drawing.Size(62, 17)
        Me.LblOperacion.TabIndex = 5
        Me.LblOperacion.Text = "Operación"
        Me.LblOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvRuta
        '
        Me.AdvRuta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescRuta", Me.ULblRuta)})
        Me.AdvRuta.Location = New System.Drawing.Point(64, 42)
        Me.AdvRuta.Name = "AdvRuta"
        Me.AdvRuta.Size = New System.Drawing.Size(75, 21)
        Me.AdvRuta.TabIndex = 1
        '
        'ULblRuta
        '
        Me.ULblRuta.Location = New System.Drawing.Point(144, 40)
        Me.ULblRuta.Name = "ULblRuta"
        Me.ULblRuta.Size = New System.Drawing.Size(144, 21)
        Me.ULblRuta.TabIndex = 8
        '
        'LblRuta
        '
        Me.LblRuta.Location = New System.Drawing.Point(8, 42)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(30, 17)
        Me.LblRuta.TabIndex = 7
        Me.LblRuta.Text = "Ruta"
        Me.LblRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblArticulo)})
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(64, 16)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(133, 21)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'ULblArticulo
        '
        Me.ULblArticulo.Location = New System.Drawing.Point(200, 16)
        Me.ULblArticulo.Name = "ULblArticulo"
        Me.ULblArticulo.Size = New System.Drawing.Size(456, 21)
        Me.ULblArticulo.TabIndex = 10
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 16)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(47, 17)
        Me.LblArticulo.TabIndex = 9
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmCabecera
        '
        Me.FrmCabecera.Controls.Add(Me.AdvOperacion)
        Me.FrmCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FrmCabecera.Name = "FrmCabecera"
        Me.FrmCabecera.Size = New System.Drawing.Size(666, 69)
        Me.FrmCabecera.TabIndex = 5
        Me.FrmCabecera.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmdCopiar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 293)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(666, 56)
        Me.Panel1.TabIndex = 11
        '
        'frmCopiaPauta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(666, 349)
        Me.Controls.Add(Me.GridPauta)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LblOperacion)
        Me.Controls.Add(Me.ULblOperacion)
        Me.Controls.Add(Me.LblRuta)
        Me.Controls.Add(Me.ULblRuta)
        Me.Controls.Add(Me.AdvRuta)
        Me.Controls.Add(Me.LblArticulo)
        Me.Controls.Add(Me.ULblArticulo)
        Me.Controls.Add(Me.AdvArticulo)
        Me.Controls.Add(Me.FrmCabecera)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopiaPauta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        CType(Me.GridPauta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCabecera.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
