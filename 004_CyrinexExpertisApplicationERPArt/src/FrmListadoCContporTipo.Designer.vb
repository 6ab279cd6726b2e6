Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListadoCContporTipo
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FrmListadoCContables As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridCContables As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlGrid As System.Windows.Forms.Panel
    Friend WithEvents PnlTipo As System.Windows.Forms.Panel
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtTipo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ULblDescTipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrmListadoCContables = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridCContables = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlGrid = New System.Windows.Forms.Panel
        Me.PnlTipo = New System.Windows.Forms.Panel
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTipo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ULblDescTipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FrmListadoCContables.SuspendLayout()
        CType(Me.GridCContables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.PnlGrid.SuspendLayout()
        Me.PnlTipo.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmListadoCContables
        '
        Me.FrmListadoCContables.Controls.Add(Me.PnlGrid)
        Me.FrmListadoCContables.Controls.Add(Me.PnlTipo)
        Me.FrmListadoCContables.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmListadoCContables.Location = New System.Drawing.Point(0, 0)
        Me.FrmListadoCContables.Name = "FrmListadoCContables"
        Me.FrmListadoCContables.Size = New System.Drawing.Size(690, 336)
        Me.FrmListadoCContables.TabIndex = 0
        Me.FrmListadoCContables.TabStop = False
        Me.FrmListadoCContables.Text = "Cuentas Contables"
        '
        'GridCContables
        '
        Me.GridCContables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCContables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCContables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDFamilia" & _
            """><Caption>Familia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Ke" & _
            "y><Position>0</Position><Width>77</Width></Column0><Column1 ID=""DescFamilia""><C" & _
            "aption>Descripción</Caption><DataMember>DescFamilia</DataMember><Key>DescFamilia<" & _
            "/Key><Position>1</Position><Width>195</Width></Column1><Column2 ID=""NumCorrelati" & _
            "vo""><Caption>Correlativo</Caption><DataMember>NumCorrelativo</DataMember><Header" & _
            "Alignment>Center</HeaderAlignment><Key>NumCorrelativo</Key><Position>2</Position>" & _
            "<TextAlignment>Center</TextAlignment><Width>78</Width></Column2><Column3 ID=""CCV" & _
            "enta""><Caption>C.C. Venta</Caption><DataMember>CCVenta</DataMember><Key>CCVenta<" & _
            "/Key><Position>3</Position><Width>125</Width></Column3><Column4 ID=""CCExport""><C" & _
            "aption>C.C. Export</Caption><DataMember>CCExport</DataMember><Key>CCExport</Key><" & _
            "Position>4</Position><Width>125</Width></Column4><Column5 ID=""CCCompra""><Captio" & _
            "n>C.C. Compra</Caption><DataMember>CCCompra</DataMember><Key>CCCompra</Key><Posit" & _
            "ion>5</Position><Width>125</Width></Column5><Column6 ID=""CCImport""><Caption>C.C" & _
            ". Import</Caption><DataMember>CCImport</DataMember><Key>CCImport</Key><Position>6" & _
            "</Position><Width>125</Width></Column6><Column7 ID=""CCVentaRegalo""><Caption>C.C" & _
            ". VentaRegalo</Caption><DataMember>CCVentaRegalo</DataMember><Key>CCVentaRegalo</" & _
            "Key><Position>7</Position><Width>125</Width></Column7><Column8 ID=""CCGastoRegalo" & _
            """><Caption>C.C. GastoRegalo</Caption><DataMember>CCGastoRegalo</DataMember><Key>" & _
            "CCGastoRegalo</Key><Position>8</Position><Width>125</Width></Column8><Column9 ID=" & _
            """CCStocks""><Caption>C.C. Stocks</Caption><DataMember>CCStocks</DataMember><Key>" & _
            "CCStocks</Key><Position>9</Position><Width>125</Width></Column9><Column10 ID=""CC" & _
            "VentaGRUPO""><Caption>C.C. Venta Grupo</Caption><DataMember>CCVentaGRUPO</DataMem" & _
            "ber><Key>CCVentaGRUPO</Key><Position>10</Position><Width>125</Width></Column10><C" & _
            "olumn11 ID=""CCExportGRUPO""><Caption>C.C. Export Grupo</Caption><DataMember>CCExp" & _
            "ortGRUPO</DataMember><Key>CCExportGRUPO</Key><Position>11</Position><Width>125</W" & _
            "idth></Column11><Column12 ID=""CCImportGRUPO""><Caption>C.C. Import Grupo</Caption" & _
            "><DataMember>CCImportGRUPO</DataMember><Key>CCImportGRUPO</Key><Position>12</Posi" & _
            "tion><Width>125</Width></Column12><Column13 ID=""CCCompraGRUPO""><Caption>C.C. Com" & _
            "pra Grupo</Caption><DataMember>CCCompraGRUPO</DataMember><Key>CCCompraGRUPO</Key>" & _
            "<Position>13</Position><Width>125</Width></Column13><Column14 ID=""IDTipo""><Capt" & _
            "ion>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>14<" & _
            "/Position><Visible>False</Visible></Column14><Column15 ID=""Dto1""><Caption>Dto1<" & _
            "/Caption><DataMember>Dto1</DataMember><Key>Dto1</Key><Position>15</Position><Tex" & _
            "tAlignment>Far</TextAlignment><Visible>False</Visible></Column15><Column16 ID=""D" & _
            "to2""><Caption>Dto2</Caption><DataMember>Dto2</DataMember><Key>Dto2</Key><Positio" & _
            "n>16</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column" & _
            "16><Column17 ID=""Dto3""><Caption>Dto3</Caption><DataMember>Dto3</DataMember><Key>" & _
            "Dto3</Key><Position>17</Position><TextAlignment>Far</TextAlignment><Visible>False" & _
            "</Visible></Column17><Column18 ID=""IDProveedor""><Caption>IDProveedor</Caption><" & _
            "DataMember>IDProveedor</DataMember><Key>IDProveedor</Key><Position>18</Position><" & _
            "Visible>False</Visible></Column18><Column19 ID=""FechaCreacionAudi""><Caption>Fec" & _
            "haCreacionAudi</Caption><DataMember>FechaCreacionAudi</DataMember><DefaultGroupFo" & _
            "rmatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>Fec" & _
            "haCreacionAudi</Key><Position>19</Position><Visible>False</Visible></Column19><C" & _
            "olumn20 ID=""FechaModificacionAudi""><Caption>FechaModificacionAudi</Caption><Dat" & _
            "aMember>FechaModificacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGro" & _
            "upFormatString><EditType>CalendarCombo</EditType><Key>FechaModificacionAudi</Key>" & _
            "<Position>20</Position><Visible>False</Visible></Column20><Column21 ID=""Usuario" & _
            "Audi""><Caption>UsuarioAudi</Caption><DataMember>UsuarioAudi</DataMember><Key>Usua" & _
            "rioAudi</Key><Position>21</Position><Visible>False</Visible></Column21></Columns>" & _
            "<GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridCContables.DesignTimeLayout = GridEXLayout1
        Me.GridCContables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCContables.EntityName = "Familia"
        Me.GridCContables.Location = New System.Drawing.Point(0, 0)
        Me.GridCContables.Name = "GridCContables"
        Me.GridCContables.PrimaryDataFields = "IDTipo"
        Me.GridCContables.SecondaryDataFields = "IDTipo"
        Me.GridCContables.Size = New System.Drawing.Size(684, 277)
        Me.GridCContables.TabIndex = 0
        Me.GridCContables.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlButtons.Location = New System.Drawing.Point(0, 336)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(690, 55)
        Me.PnlButtons.TabIndex = 1
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(352, 16)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(98, 29)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(240, 16)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(98, 29)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'PnlGrid
        '
        Me.PnlGrid.Controls.Add(Me.GridCContables)
        Me.PnlGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGrid.Location = New System.Drawing.Point(3, 56)
        Me.PnlGrid.Name = "PnlGrid"
        Me.PnlGrid.Size = New System.Drawing.Size(684, 277)
        Me.PnlGrid.TabIndex = 1
        '
        'PnlTipo
        '
        Me.PnlTipo.Controls.Add(Me.ULblDescTipo)
        Me.PnlTipo.Controls.Add(Me.TxtTipo)
        Me.PnlTipo.Controls.Add(Me.LblTipo)
        Me.PnlTipo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTipo.Location = New System.Drawing.Point(3, 17)
        Me.PnlTipo.Name = "PnlTipo"
        Me.PnlTipo.Size = New System.Drawing.Size(684, 39)
        Me.PnlTipo.TabIndex = 2
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(8, 8)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(28, 17)
        Me.LblTipo.TabIndex = 0
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTipo
        '
        Me.TxtTipo.Enabled = False
        Me.TxtTipo.Location = New System.Drawing.Point(48, 8)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.Size = New System.Drawing.Size(96, 21)
        Me.TxtTipo.TabIndex = 1
        '
        'ULblDescTipo
        '
        Me.ULblDescTipo.Location = New System.Drawing.Point(152, 8)
        Me.ULblDescTipo.Name = "ULblDescTipo"
        Me.ULblDescTipo.Size = New System.Drawing.Size(520, 23)
        Me.ULblDescTipo.TabIndex = 2
        Me.ULblDescTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmListadoCContporTipo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(690, 391)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.FrmListadoCContables)
        Me.EntityName = "Familia"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmListadoCContporTipo"
        Me.NavigationFields = "IDTipo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado de Cuentas Contables por Tipo de Artículo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.FrmListadoCContables.ResumeLayout(False)
        CType(Me.GridCContables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlGrid.ResumeLayout(False)
        Me.PnlTipo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
