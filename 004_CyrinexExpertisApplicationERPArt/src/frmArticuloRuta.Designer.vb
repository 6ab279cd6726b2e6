Partial Public Class frmArticuloRuta

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents jngArticuloRuta As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents fwiDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiIdArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Layout_jngArticuloRuta As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.jngArticuloRuta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.fwiDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiIdArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.jngArticuloRuta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'jngArticuloRuta
        '
        Layout_jngArticuloRuta.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDArtic" & _
            "ulo""><Caption>Art?culo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticu" & _
            "lo</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Visible>False<" & _
            "/Visible><Width>83</Width></Column0><Column1 ID=""IDRuta""><Caption>Ruta</Caption" & _
            "><DataMember>IDRuta</DataMember><Key>IDRuta</Key><Position>1</Position><TextAlig" & _
            "nment>Near</TextAlignment><Width>67</Width></Column1><Column2 ID=""DescRuta""><Ca" & _
            "ption>Desc. Ruta</Caption><DataMember>DescRuta</DataMember><Key>DescRuta</Key><P" & _
            "osition>2</Position><TextAlignment>Near</TextAlignment><Width>200</Width></Colum" & _
            "n2><Column3 ID=""Principal""><Caption>Principal</Caption><ColumnType>CheckBox</C" & _
            "olumnType><DataMember>Principal</DataMember><EditType>CheckBox</EditType><Key>Pr" & _
            "incipal</Key><Position>3</Position><TextAlignment>Center</TextAlignment><Width>6" & _
            "0</Width><DefaultValue>False</DefaultValue></Column3><Column4 ID=""FechaVigencia" & _
            """><Caption>Fecha Vigencia</Caption><DataMember>FechaVigencia</DataMember><EditT" & _
            "arget>Text</EditTarget><EditType>CalendarCombo</EditType><FormatString>dd/MM/yy<" & _
            "/FormatString><Key>FechaVigencia</Key><Position>4</Position><TextAlignment>Near<" & _
            "/TextAlignment><Width>87</Width></Column4></Columns><GroupCondition ID="""" /><S" & _
            "ortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>2</ColIndex></Sor" & _
            "tKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.jngArticuloRuta.DesignTimeLayout = Layout_jngArticuloRuta
        Me.jngArticuloRuta.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngArticuloRuta.EntityName = ""
        Me.jngArticuloRuta.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngArticuloRuta.Location = New System.Drawing.Point(2, 48)
        Me.jngArticuloRuta.Name = "jngArticuloRuta"
        Me.jngArticuloRuta.PrimaryDataFields = Nothing
        Me.jngArticuloRuta.SecondaryDataFields = Nothing
        Me.jngArticuloRuta.Size = New System.Drawing.Size(456, 224)
        Me.jngArticuloRuta.TabIndex = 0
        Me.jngArticuloRuta.Tag = "IdRec=4377:4491:4492:4489:4490:;"
        Me.jngArticuloRuta.ViewName = ""
        '
        'fwiDescArticulo
        '
        Me.fwiDescArticulo.Enabled = False
        Me.fwiDescArticulo.Location = New System.Drawing.Point(158, 16)
        Me.fwiDescArticulo.Name = "fwiDescArticulo"
        Me.fwiDescArticulo.Size = New System.Drawing.Size(291, 21)
        Me.fwiDescArticulo.TabIndex = 2
        '
        'fwiIdArticulo
        '
        Me.fwiIdArticulo.Enabled = False
        Me.fwiIdArticulo.Location = New System.Drawing.Point(65, 16)
        Me.fwiIdArticulo.Name = "fwiIdArticulo"
        Me.fwiIdArticulo.Size = New System.Drawing.Size(80, 21)
        Me.fwiIdArticulo.TabIndex = 3
        '
        'lblfwiIdArticulo
        '
        Me.lblfwiIdArticulo.Location = New System.Drawing.Point(11, 16)
        Me.lblfwiIdArticulo.Name = "lblfwiIdArticulo"
        Me.lblfwiIdArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblfwiIdArticulo.TabIndex = 3
        Me.lblfwiIdArticulo.Tag = "IdRec=4430;"
        Me.lblfwiIdArticulo.Text = "Artículo"
        '
        'WLFrame1
        '
        Me.WLFrame1.Location = New System.Drawing.Point(2, 3)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(457, 43)
        Me.WLFrame1.TabIndex = 1
        Me.WLFrame1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 277)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(464, 56)
        Me.Panel1.TabIndex = 5
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(250, 12)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(84, 32)
        Me.cmbCancelar.TabIndex = 7
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Location = New System.Drawing.Point(154, 12)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(84, 32)
        Me.CmbAceptar.TabIndex = 6
        Me.CmbAceptar.Text = "Aceptar"
        '
        'frmArticuloRuta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(464, 333)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.jngArticuloRuta)
        Me.Controls.Add(Me.fwiDescArticulo)
        Me.Controls.Add(Me.lblfwiIdArticulo)
        Me.Controls.Add(Me.fwiIdArticulo)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArticuloRuta"
        Me.NavigationFields = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mantenimiento de Rutas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        CType(Me.jngArticuloRuta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
