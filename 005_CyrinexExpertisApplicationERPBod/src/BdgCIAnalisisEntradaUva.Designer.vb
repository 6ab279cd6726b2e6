Partial Class BdgCIAnalisisEntradaUva
  Inherits Cyrinex.Expertis.Engine.UI.CIMnto

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub
  Friend WithEvents AdvNEntradaD As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvNEntradaH As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvIdVariable As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvIdAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents txtValorDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents txtValorHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents txtTotalValorMedio As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents CldFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents CldFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents lblIDMunicipio As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents advIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents lblIDFinca As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents advIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents lblIDProveedorFra As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents advIDProveedorFra As Cyrinex.Expertis.Engine.UI.AdvSearch

  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Me.AdvNEntradaD = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
    Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvNEntradaH = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvIdVariable = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvIdAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.txtValorDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
    Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
    Me.txtValorHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
    Me.txtTotalValorMedio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
    Me.CldFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.CldFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
    Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblIDMunicipio = New Cyrinex.Expertis.Engine.UI.Label
    Me.advIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.lblIDFinca = New Cyrinex.Expertis.Engine.UI.Label
    Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.lblIDProveedorFra = New Cyrinex.Expertis.Engine.UI.Label
    Me.advIDProveedorFra = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.CIMntoGridPanel.suspendlayout()
    Me.FilterPanel.SuspendLayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.suspendlayout()
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
    Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(664, 265)
    Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
    Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.advIDProveedorFra)
    Me.FilterPanel.Controls.Add(Me.advIDFinca)
    Me.FilterPanel.Controls.Add(Me.advIDMunicipio)
    Me.FilterPanel.Controls.Add(Me.Label9)
    Me.FilterPanel.Controls.Add(Me.Label8)
    Me.FilterPanel.Controls.Add(Me.CldFechaH)
    Me.FilterPanel.Controls.Add(Me.CldFechaD)
    Me.FilterPanel.Controls.Add(Me.Label6)
    Me.FilterPanel.Controls.Add(Me.txtValorHasta)
    Me.FilterPanel.Controls.Add(Me.Label5)
    Me.FilterPanel.Controls.Add(Me.txtValorDesde)
    Me.FilterPanel.Controls.Add(Me.Label3)
    Me.FilterPanel.Controls.Add(Me.AdvIdVariable)
    Me.FilterPanel.Controls.Add(Me.Label4)
    Me.FilterPanel.Controls.Add(Me.AdvIdAnalisis)
    Me.FilterPanel.Controls.Add(Me.Label2)
    Me.FilterPanel.Controls.Add(Me.AdvNEntradaH)
    Me.FilterPanel.Controls.Add(Me.Label1)
    Me.FilterPanel.Controls.Add(Me.AdvNEntradaD)
    Me.FilterPanel.Controls.Add(Me.lblIDMunicipio)
    Me.FilterPanel.Controls.Add(Me.lblIDFinca)
    Me.FilterPanel.Controls.Add(Me.lblIDProveedorFra)
    Me.FilterPanel.Location = New System.Drawing.Point(0, 265)
    Me.FilterPanel.Name = "FilterPanel"
    Me.FilterPanel.Size = New System.Drawing.Size(664, 96)
    '
    'Grid
    '
    Me.Grid.DataSource = Nothing
    GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""IdEntrada""><Caption>IdEntrada</Caption><DataMember>IdEntrada</DataMember><Key>IdEntrada</Key><Position>0</Position><Visible>False</Visible></Column0>" & _
        "<Column1 ID=""NEntrada""><Caption>NEntrada</Caption><DataMember>NEntrada</DataMember><Key>NEntrada</Key><Position>1</Position></Column1>" & _
        "<Column2 ID=""IdAnalisis""><Caption>Analisis</Caption><DataMember>IdAnalisis</DataMember><Key>IdAnalisis</Key><Position>2</Position><Width>70</Width></Column2>" & _
        "<Column3 ID=""DescAnalisis""><Caption>DescAnalisis</Caption><DataMember>DescAnalisis</DataMember><Key>DescAnalisis</Key><Position>3</Position><Width>150</Width></Column3>" & _
        "<Column4 ID=""IdVariable""><Caption>Variable</Caption><DataMember>IdVariable</DataMember><Key>IdVariable</Key><Position>4</Position><Width>70</Width></Column4>" & _
        "<Column5 ID=""DescVariable""><Caption>DescVariable</Caption><DataMember>DescVariable</DataMember><Key>DescVariable</Key><Position>5</Position><Width>150</Width></Column5>" & _
        "<Column6 ID=""Valor""><Caption>Valor</Caption><DataMember>Valor</DataMember><Key>Valor</Key><Position>6</Position><Width>60</Width></Column6>" & _
        "<Column7 ID=""ValorNumerico""><Caption>ValorNumerico</Caption><DataMember>ValorNumerico</DataMember><Key>ValorNumerico</Key><Position>7</Position><Width>60</Width></Column7>" & _
        "<Column8 ID=""Maximo""><Caption>Maximo</Caption><DataMember>Maximo</DataMember><Key>Maximo</Key><Position>8</Position><Width>60</Width></Column8>" & _
        "<Column9 ID=""Minimo""><Caption>Minimo</Caption><DataMember>Minimo</DataMember><Key>Minimo</Key><Position>9</Position><Width>60</Width></Column9>" & _
        "<Column10 ID=""Neto""><Caption>Neto</Caption><DataMember>Neto</DataMember><Key>Neto</Key><Position>10</Position></Column10>" & _
        "<Column11 ID=""IDMunicipio""><Caption>Municipio</Caption><DataMember>IDMunicipio</DataMember><Key>IDMunicipio</Key><Position>11</Position></Column11>" & _
        "<Column12 ID=""DescMunicipio""><Caption>Desc. Municipio</Caption><DataMember>DescMunicipio</DataMember><Key>DescMunicipio</Key><Position>12</Position></Column12>" & _
        "<Column13 ID=""IDFinca""><Caption>Finca</Caption><DataMember>IDFinca</DataMember><Key>IDFinca</Key><Position>13</Position><Visible>False</Visible></Column13>" & _
        "<Column14 ID=""CFinca""><Caption>Finca</Caption><DataMember>CFinca</DataMember><Key>CFinca</Key><Position>14</Position></Column14>" & _
        "<Column15 ID=""DescFinca""><Caption>Desc. Finca</Caption><DataMember>DescFinca</DataMember><Key>DescFinca</Key><Position>15</Position></Column15>" & _
        "<Column16 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><Key>IDProveedor</Key><Position>16</Position></Column16>" & _
        "<Column17 ID=""DescProveedor""><Caption>Desc. Proveedor</Caption><DataMember>DescProveedor</DataMember><Key>DescProveedor</Key><Position>17</Position></Column17>" & _
        "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
    Me.Grid.DesignTimeLayout = GridEXLayout1
    Me.Grid.Name = "Grid"
    Me.Grid.Size = New System.Drawing.Size(664, 233)
    Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.Grid.ViewName = "frmBdgAnalisisEntradaUva"
    '
    'MainPanel
    '
    Me.MainPanel.Name = "MainPanel"
    Me.MainPanel.Size = New System.Drawing.Size(664, 361)
    '
    'Menubar
    '
    Me.Menubar.Location = New System.Drawing.Point(0, 26)
    Me.Menubar.Name = "Menubar"
    '
    'Toolbar
    '
    Me.Toolbar.Name = "Toolbar"
    Me.Toolbar.Size = New System.Drawing.Size(224, 26)
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(664, 361)
    '
    'AdvNEntradaD
    '
    Me.AdvNEntradaD.EntityName = "BdgEntrada"
    Me.AdvNEntradaD.Location = New System.Drawing.Point(280, 24)
    Me.AdvNEntradaD.Name = "AdvNEntradaD"
    Me.AdvNEntradaD.PrimaryDataFields = "NEntrada"
    Me.AdvNEntradaD.SecondaryDataFields = "NEntrada"
    Me.AdvNEntradaD.Size = New System.Drawing.Size(58, 21)
    Me.AdvNEntradaD.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(184, 24)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(88, 17)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Entrada Desde"
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(184, 48)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(85, 17)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "Entrada Hasta"
    '
    'AdvNEntradaH
    '
    Me.AdvNEntradaH.EntityName = "BdgEntrada"
    Me.AdvNEntradaH.Location = New System.Drawing.Point(280, 48)
    Me.AdvNEntradaH.Name = "AdvNEntradaH"
    Me.AdvNEntradaH.PrimaryDataFields = "NEntrada"
    Me.AdvNEntradaH.SecondaryDataFields = "NEntrada"
    Me.AdvNEntradaH.Size = New System.Drawing.Size(58, 21)
    Me.AdvNEntradaH.TabIndex = 4
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(184, 72)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(50, 17)
    Me.Label3.TabIndex = 7
    Me.Label3.Text = "Variable"
    '
    'AdvIdVariable
    '
    Me.AdvIdVariable.EntityName = "BdgVariable"
    Me.AdvIdVariable.Location = New System.Drawing.Point(280, 72)
    Me.AdvIdVariable.Name = "AdvIdVariable"
    Me.AdvIdVariable.PrimaryDataFields = "IdVariable"
    Me.AdvIdVariable.SecondaryDataFields = "IdVariable"
    Me.AdvIdVariable.Size = New System.Drawing.Size(58, 21)
    Me.AdvIdVariable.TabIndex = 5
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(352, 72)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(47, 17)
    Me.Label4.TabIndex = 5
    Me.Label4.Text = "Análisis"
    '
    'AdvIdAnalisis
    '
    Me.AdvIdAnalisis.EntityName = "BdgAnalisis"
    Me.AdvIdAnalisis.Location = New System.Drawing.Point(440, 72)
    Me.AdvIdAnalisis.Name = "AdvIdAnalisis"
    Me.AdvIdAnalisis.PrimaryDataFields = "IdAnalisis"
    Me.AdvIdAnalisis.SecondaryDataFields = "IdAnalisis"
    Me.AdvIdAnalisis.Size = New System.Drawing.Size(56, 21)
    Me.AdvIdAnalisis.TabIndex = 8
    '
    'txtValorDesde
    '
    Me.txtValorDesde.Location = New System.Drawing.Point(592, 24)
    Me.txtValorDesde.Name = "txtValorDesde"
    Me.txtValorDesde.Size = New System.Drawing.Size(65, 21)
    Me.txtValorDesde.TabIndex = 9
    '
    'Label5
    '
    Me.Label5.Location = New System.Drawing.Point(512, 24)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(73, 17)
    Me.Label5.TabIndex = 9
    Me.Label5.Text = "Valor Desde"
    '
    'Label6
    '
    Me.Label6.Location = New System.Drawing.Point(512, 48)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(70, 17)
    Me.Label6.TabIndex = 11
    Me.Label6.Text = "Valor Hasta"
    '
    'txtValorHasta
    '
    Me.txtValorHasta.Location = New System.Drawing.Point(592, 48)
    Me.txtValorHasta.Name = "txtValorHasta"
    Me.txtValorHasta.Size = New System.Drawing.Size(65, 21)
    Me.txtValorHasta.TabIndex = 10
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.txtTotalValorMedio)
    Me.Panel1.Controls.Add(Me.Label7)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel1.Location = New System.Drawing.Point(0, 233)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(664, 32)
    Me.Panel1.TabIndex = 1
    '
    'txtTotalValorMedio
    '
    Me.txtTotalValorMedio.Location = New System.Drawing.Point(544, 8)
    Me.txtTotalValorMedio.Name = "txtTotalValorMedio"
    Me.txtTotalValorMedio.Size = New System.Drawing.Size(112, 21)
    Me.txtTotalValorMedio.TabIndex = 16
    '
    'Label7
    '
    Me.Label7.Location = New System.Drawing.Point(436, 8)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(98, 17)
    Me.Label7.TabIndex = 15
    Me.Label7.Text = "Valor Ponderado"
    '
    'CldFechaD
    '
    Me.CldFechaD.Location = New System.Drawing.Point(440, 24)
    Me.CldFechaD.Name = "CldFechaD"
    Me.CldFechaD.Size = New System.Drawing.Size(56, 21)
    Me.CldFechaD.TabIndex = 6
    '
    'CldFechaH
    '
    Me.CldFechaH.Location = New System.Drawing.Point(440, 48)
    Me.CldFechaH.Name = "CldFechaH"
    Me.CldFechaH.Size = New System.Drawing.Size(56, 21)
    Me.CldFechaH.TabIndex = 7
    '
    'Label8
    '
    Me.Label8.Location = New System.Drawing.Point(352, 24)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(76, 17)
    Me.Label8.TabIndex = 14
    Me.Label8.Text = "Fecha Desde"
    '
    'Label9
    '
    Me.Label9.Location = New System.Drawing.Point(352, 48)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(74, 17)
    Me.Label9.TabIndex = 15
    Me.Label9.Text = "Fecha Hasta"
    '
    'lblIDMunicipio
    '
    Me.lblIDMunicipio.Location = New System.Drawing.Point(8, 24)
    Me.lblIDMunicipio.Name = "lblIDMunicipio"
    Me.lblIDMunicipio.Size = New System.Drawing.Size(57, 17)
    Me.lblIDMunicipio.TabIndex = 16
    Me.lblIDMunicipio.Text = "Municipio"
    '
    'advIDMunicipio
    '
    Me.TryDataBinding(Me.advIDMunicipio, New System.Windows.Forms.Binding("Text", Me, "IDMunicipio"))
    Me.advIDMunicipio.EntityName = "BdgMunicipio"
    Me.advIDMunicipio.Location = New System.Drawing.Point(80, 24)
    Me.advIDMunicipio.Name = "advIDMunicipio"
    Me.advIDMunicipio.PrimaryDataFields = "IDMunicipio"
    Me.advIDMunicipio.SecondaryDataFields = "IDMunicipio"
    Me.advIDMunicipio.Size = New System.Drawing.Size(88, 21)
    Me.advIDMunicipio.TabIndex = 0
    '
    'lblIDFinca
    '
    Me.lblIDFinca.Location = New System.Drawing.Point(8, 48)
    Me.lblIDFinca.Name = "lblIDFinca"
    Me.lblIDFinca.Size = New System.Drawing.Size(34, 17)
    Me.lblIDFinca.TabIndex = 18
    Me.lblIDFinca.Text = "Finca"
    '
    'advIDFinca
    '
    Me.advIDFinca.DisplayField = "CFinca"
    Me.advIDFinca.EntityName = "BdgFinca"
    Me.advIDFinca.Location = New System.Drawing.Point(80, 48)
    Me.advIDFinca.Name = "advIDFinca"
    Me.advIDFinca.PrimaryDataFields = "IDFinca"
    Me.advIDFinca.SecondaryDataFields = "IDFinca"
    Me.advIDFinca.Size = New System.Drawing.Size(88, 21)
    Me.advIDFinca.TabIndex = 1
    '
    'lblIDProveedorFra
    '
    Me.lblIDProveedorFra.Location = New System.Drawing.Point(8, 72)
    Me.lblIDProveedorFra.Name = "lblIDProveedorFra"
    Me.lblIDProveedorFra.Size = New System.Drawing.Size(62, 17)
    Me.lblIDProveedorFra.TabIndex = 20
    Me.lblIDProveedorFra.Text = "Proveedor"
    '
    'advIDProveedorFra
    '
    Me.TryDataBinding(Me.advIDProveedorFra, New System.Windows.Forms.Binding("Text", Me, "IDProveedorFra"))
    Me.advIDProveedorFra.EntityName = "Proveedor"
    Me.advIDProveedorFra.Location = New System.Drawing.Point(80, 72)
    Me.advIDProveedorFra.Name = "advIDProveedorFra"
    Me.advIDProveedorFra.PrimaryDataFields = "IDProveedorFra"
    Me.advIDProveedorFra.SecondaryDataFields = "IDProveedor"
    Me.advIDProveedorFra.Size = New System.Drawing.Size(88, 21)
    Me.advIDProveedorFra.TabIndex = 2
    '
    'BdgCIAnalisisEntradaUva
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(672, 445)
    Me.Name = "BdgCIAnalisisEntradaUva"
    Me.ViewName = "frmBdgAnalisisEntradaUva"
    Me.CIMntoGridPanel.ResumeLayout(False)
    Me.FilterPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel1.ResumeLayout(False)

  End Sub
End Class
