Imports Cyrinex.Expertis.Engine.UI

Partial Class frmFacturacionProvisional
    Inherits FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbOK As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngDatos As Cyrinex.Expertis.Engine.UI.Grid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Layout_jngDatos As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngDatos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1.suspendlayout()
        CType(Me.jngDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancel)
        Me.Panel1.Controls.Add(Me.cmbOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 341)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(768, 48)
        Me.Panel1.TabIndex = 4
        '
        'cmbCancel
        '
        Me.cmbCancel.Location = New System.Drawing.Point(390, 7)
        Me.cmbCancel.Name = "cmbCancel"
        Me.cmbCancel.Size = New System.Drawing.Size(119, 34)
        Me.cmbCancel.TabIndex = 4
        Me.cmbCancel.Text = "Cancelar"
        '
        'cmbOK
        '
        Me.cmbOK.Location = New System.Drawing.Point(259, 7)
        Me.cmbOK.Name = "cmbOK"
        Me.cmbOK.Size = New System.Drawing.Size(119, 34)
        Me.cmbOK.TabIndex = 3
        Me.cmbOK.Text = "Aceptar"
        '
        'jngDatos
        '
        Me.jngDatos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngDatos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Layout_jngDatos.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""NFactura""><Caption>Nº Factura</Caption><DataMember>NFactura</DataMember><EditType>NoEdit</EditType><Key>NFactura</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>81</Width></Column0>" & _
        "<Column1 ID=""FechaFactura""><Caption>Fecha Factura</Caption><DataMember>FechaFactura</DataMember><EditType>CalendarCombo</EditType><Key>FechaFactura</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>86</Width></Column1>" & _
        "<Column2 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><EditType>NoEdit</EditType><Key>IDProveedor</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>71</Width></Column2>" & _
        "<Column3 ID=""NDocumento""><Caption>Nº Documento</Caption><DataMember>NDocumento</DataMember><EditType>NoEdit</EditType><Key>NDocumento</Key><Position>3</Position><TextAlignment>Near</TextAlignment><Width>86</Width></Column3>" & _
        "<Column4 ID=""SuFactura""><Caption>Su Nº Factura</Caption><DataMember>SuFactura</DataMember><Key>SuFactura</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Width>89</Width></Column4>" & _
        "<Column5 ID=""SuFechaFactura""><Caption>SuFecha Factura</Caption><DataMember>SuFechaFactura</DataMember><EditType>CalendarCombo</EditType><Key>SuFechaFactura</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Width>93</Width></Column5>" & _
        "<Column6 ID=""IDMoneda""><Caption>Moneda</Caption><DataMember>IDMoneda</DataMember><EditType>NoEdit</EditType><Key>IDMoneda</Key><Position>6</Position><TextAlignment>Near</TextAlignment><Width>53</Width></Column6>" & _
        "<Column7 ID=""IDFormaPago""><Caption>F. Pago</Caption><DataMember>IDFormaPago</DataMember><EditType>NoEdit</EditType><Key>IDFormaPago</Key><Position>7</Position><TextAlignment>Near</TextAlignment><Width>52</Width></Column7>" & _
        "<Column8 ID=""IDCondicionPago""><Caption>C. Pago</Caption><DataMember>IDCondicionPago</DataMember><EditType>NoEdit</EditType><Key>IDCondicionPago</Key><Position>8</Position><TextAlignment>Near</TextAlignment><Width>52</Width></Column8>" & _
        "<Column9 ID=""IDDiaPago""><Caption>Día Pago</Caption><DataMember>IDDiaPago</DataMember><EditType>NoEdit</EditType><Key>IDDiaPago</Key><Position>9</Position><TextAlignment>Near</TextAlignment><Width>60</Width></Column9>" & _
        "<Column10 ID=""BaseImponible""><Caption>Base Imponible</Caption><DataMember>BaseImponible</DataMember><EditType>NoEdit</EditType><HeaderAlignment>Far</HeaderAlignment><Key>BaseImponible</Key><Position>10</Position><TextAlignment>Far</TextAlignment><Width>101</Width></Column10>" & _
        "<Column11 ID=""ImpIva""><Caption>IVA</Caption><DataMember>ImpIva</DataMember><EditType>NoEdit</EditType><HeaderAlignment>Far</HeaderAlignment><Key>ImpIva</Key><Position>11</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column11>" & _
        "<Column12 ID=""ImpTotal""><Caption>Importe Total</Caption><DataMember>ImpTotal</DataMember><EditType>NoEdit</EditType><HeaderAlignment>Far</HeaderAlignment><Key>ImpTotal</Key><Position>12</Position><TextAlignment>Far</TextAlignment><Width>87</Width></Column12>" & _
        "<Column13 ID=""IDEjercicio""><Caption>IDEjercicio</Caption><DataMember>IDEjercicio</DataMember><EditType>NoEdit</EditType><Key>IDEjercicio</Key><Position>13</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column13>" & _
        "<Column14 ID=""FechaParaDeclaracion""><Caption>Fecha Para Declaración</Caption><DataMember>FechaParaDeclaracion</DataMember><EditType>NoEdit</EditType><Key>FechaParaDeclaracion</Key><Position>14</Position></Column14>" & _
        "<Column15 ID=""IDContador""><Caption>IDContador</Caption><DataMember>IDContador</DataMember><Key>IDContador</Key><Position>15</Position><Visible>False</Visible></Column15>" & _
        "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngDatos.DesignTimeLayout = Layout_jngDatos
        Me.jngDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngDatos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngDatos.EntityName = Nothing
        Me.jngDatos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngDatos.FrozenColumns = 3
        Me.jngDatos.Location = New System.Drawing.Point(0, 0)
        Me.jngDatos.Name = "jngDatos"
        Me.jngDatos.PrimaryDataFields = Nothing
        Me.jngDatos.SecondaryDataFields = Nothing
        Me.jngDatos.Size = New System.Drawing.Size(768, 341)
        Me.jngDatos.TabIndex = 5
        Me.jngDatos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngDatos.ViewName = Nothing
        '
        'frmFacturacionProvisional
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 389)
        Me.Controls.Add(Me.jngDatos)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmFacturacionProvisional"
        Me.Text = "Datos Provisionales de Facturación"
        Me.Panel1.ResumeLayout(False)
        CType(Me.jngDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
