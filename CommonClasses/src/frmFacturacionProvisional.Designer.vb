<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFacturacionProvisional
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngDatos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngDatos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1.SuspendLayout()
        CType(Me.jngDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbOK)
        Me.Panel1.Controls.Add(Me.cmbCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 341)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(768, 48)
        Me.Panel1.TabIndex = 1
        '
        'cmbOK
        '
        Me.cmbOK.Location = New System.Drawing.Point(284, 10)
        Me.cmbOK.Name = "cmbOK"
        Me.cmbOK.Size = New System.Drawing.Size(90, 28)
        Me.cmbOK.TabIndex = 0
        Me.cmbOK.Text = "Aceptar"
        '
        'cmbCancel
        '
        Me.cmbCancel.Location = New System.Drawing.Point(394, 10)
        Me.cmbCancel.Name = "cmbCancel"
        Me.cmbCancel.Size = New System.Drawing.Size(90, 28)
        Me.cmbCancel.TabIndex = 1
        Me.cmbCancel.Text = "Cancelar"
        '
        'jngDatos
        '
        jngDatos_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""NFactura""><Caption>Nº Factura</Caption><DataMember>NFactura</DataMember><EditType>NoEdit</EditType><Key>NFactura</Key><Position>0</Position><Width>90</Width></Column0>" & _
            "<Column1 ID=""FechaFactura""><Caption>Fecha Factura</Caption><DataMember>FechaFactura</DataMember><EditType>CalendarCombo</EditType><Key>FechaFactura</Key><Position>1</Position><Width>90</Width></Column1>" & _
            "<Column2 ID=""IDCliente""><Caption>Cliente</Caption><DataMember>IDCliente</DataMember><EditType>NoEdit</EditType><Key>IDCliente</Key><Position>2</Position><Width>80</Width></Column2>" & _
            "<Column3 ID=""DescCliente""><Caption>Descripción</Caption><DataMember>DescCliente</DataMember><EditType>NoEdit</EditType><Key>DescCliente</Key><Position>3</Position><Width>180</Width></Column3>" & _
            "<Column4 ID=""IDMoneda""><Caption>Moneda</Caption><DataMember>IDMoneda</DataMember><EditType>NoEdit</EditType><Key>IDMoneda</Key><Position>4</Position><Width>55</Width></Column4>" & _
            "<Column5 ID=""IDFormaPago""><Caption>F. Pago</Caption><DataMember>IDFormaPago</DataMember><EditType>NoEdit</EditType><Key>IDFormaPago</Key><Position>5</Position><Width>55</Width></Column5>" & _
            "<Column6 ID=""IDCondicionPago""><Caption>C. Pago</Caption><DataMember>IDCondicionPago</DataMember><EditType>NoEdit</EditType><Key>IDCondicionPago</Key><Position>6</Position><Width>55</Width></Column6>" & _
            "<Column7 ID=""BaseImponible""><Caption>Base Imponible</Caption><DataMember>BaseImponible</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>BaseImponible</Key><Position>7</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>95</Width></Column7>" & _
            "<Column8 ID=""ImpIva""><Caption>IVA</Caption><DataMember>ImpIva</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>ImpIva</Key><Position>8</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>75</Width></Column8>" & _
            "<Column9 ID=""ImpTotal""><Caption>Importe Total</Caption><DataMember>ImpTotal</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>ImpTotal</Key><Position>9</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>95</Width></Column9>" & _
            "<Column10 ID=""FechaParaDeclaracion""><Caption>Fecha Para Declaración</Caption><DataMember>FechaParaDeclaracion</DataMember><EditType>NoEdit</EditType><Key>FechaParaDeclaracion</Key><Position>10</Position><Width>100</Width></Column10>" & _
            "<Column11 ID=""IDEjercicio""><Caption>Ejercicio</Caption><DataMember>IDEjercicio</DataMember><EditType>NoEdit</EditType><Key>IDEjercicio</Key><Position>11</Position><Width>60</Width></Column11>" & _
            "<Column12 ID=""IDContador""><Caption>IDContador</Caption><DataMember>IDContador</DataMember><EditType>NoEdit</EditType><Key>IDContador</Key><Position>12</Position><Visible>False</Visible></Column12>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngDatos.DesignTimeLayout = jngDatos_DesignTimeLayout
        Me.jngDatos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngDatos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngDatos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngDatos.FrozenColumns = 2
        Me.jngDatos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngDatos.Location = New System.Drawing.Point(0, 0)
        Me.jngDatos.Name = "jngDatos"
        Me.jngDatos.Size = New System.Drawing.Size(768, 341)
        Me.jngDatos.TabIndex = 0
        '
        'frmFacturacionProvisional
        '
        Me.CancelButton = Me.cmbCancel
        Me.ClientSize = New System.Drawing.Size(768, 389)
        Me.Controls.Add(Me.jngDatos)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmFacturacionProvisional"
        Me.Text = "Datos Provisionales de Facturación"
        Me.Panel1.ResumeLayout(False)
        CType(Me.jngDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbOK As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngDatos As Cyrinex.Expertis.Engine.UI.Grid
End Class
