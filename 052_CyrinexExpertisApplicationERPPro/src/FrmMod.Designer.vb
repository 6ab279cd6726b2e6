<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMod
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents jsGridMod As Cyrinex.Expertis.Engine.UI.Grid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.jsGridMod = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.jsGridMod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jsGridMod
        '
        Me.jsGridMod.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsGridMod.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsGridMod.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout7.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdLineaPr" & _
            "ograma""><Caption>IdLineaPrograma</Caption><DataMember>IdLineaPrograma</DataMembe" & _
            "r><Key>IdLineaPrograma</Key><Position>8</Position><TextAlignment>Far</TextAlignme" & _
            "nt><Visible>False</Visible></Column0><Column1 ID=""FechaEntregaAntigua""><Captio" & _
            "n>F.Entrega Antigua</Caption><DataMember>FechaEntregaAntigua</DataMember><Key>Fec" & _
            "haEntregaAntigua</Key><Position>3</Position><TextAlignment>Near</TextAlignment><" & _
            "Width>87</Width></Column1><Column2 ID=""FechaEntregaNueva""><Caption>F.Entrega Nu" & _
            "eva</Caption><DataMember>FechaEntregaNueva</DataMember><Key>FechaEntregaNueva</Ke" & _
            "y><Position>4</Position><TextAlignment>Near</TextAlignment><Width>87</Width></Co" & _
            "lumn2><Column3 ID=""CantidadAntigua""><Caption>Cantidad Antigua</Caption><DataMem" & _
            "ber>CantidadAntigua</DataMember><Key>CantidadAntigua</Key><Position>0</Position>" & _
            "<TextAlignment>Far</TextAlignment><Width>87</Width></Column3><Column4 ID=""Cantid" & _
            "adNueva""><Caption>Cantidad Nueva</Caption><DataMember>CantidadNueva</DataMember>" & _
            "<Key>CantidadNueva</Key><Position>1</Position><TextAlignment>Far</TextAlignment>" & _
            "<Width>87</Width></Column4><Column5 ID=""ModificacionCantidades""><Caption>Modif." & _
            " Cantidades</Caption><DataMember>ModificacionCantidades</DataMember><Key>Modifica" & _
            "cionCantidades</Key><Position>2</Position><TextAlignment>Far</TextAlignment><Widt" & _
            "h>87</Width></Column5><Column6 ID=""AlteracionFecha""><Caption>Alter. Fecha</Capt" & _
            "ion><DataMember>AlteracionFecha</DataMember><Key>AlteracionFecha</Key><Position>5" & _
            "</Position><TextAlignment>Far</TextAlignment><Width>67</Width></Column6><Column7" & _
            " ID=""FechaCreacionAudi""><Caption>FechaCreacionAudi</Caption><DataMember>FechaCr" & _
            "eacionAudi</DataMember><Key>FechaCreacionAudi</Key><Position>9</Position><TextAli" & _
            "gnment>Near</TextAlignment><Visible>False</Visible></Column7><Column8 ID=""FechaM" & _
            "odificacionAudi""><Caption>F. Modificación</Caption><DataMember>FechaModificacion" & _
            "Audi</DataMember><Key>FechaModificacionAudi</Key><Position>6</Position><TextAlign" & _
            "ment>Near</TextAlignment><Width>80</Width></Column8><Column9 ID=""UsuarioAudi""><" & _
            "Caption>Usuario</Caption><DataMember>UsuarioAudi</DataMember><Key>UsuarioAudi</Ke" & _
            "y><Position>7</Position><TextAlignment>Near</TextAlignment><Width>47</Width></Col" & _
            "umn9></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jsGridMod.DesignTimeLayout = GridEXLayout7
        Me.jsGridMod.EntityName = ""
        Me.jsGridMod.Location = New System.Drawing.Point(0, 0)
        Me.jsGridMod.Name = "jsGridMod"
        Me.jsGridMod.PrimaryDataFields = Nothing
        Me.jsGridMod.SecondaryDataFields = Nothing
        Me.jsGridMod.Size = New System.Drawing.Size(656, 352)
        Me.jsGridMod.TabIndex = 0
        Me.jsGridMod.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jsGridMod.ViewName = ""
        '
        'FrmMod
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(656, 352)
        Me.Controls.Add(Me.jsGridMod)
        Me.EntityName = "HistPrograma"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmMod"
        Me.Text = "Modificaciones de Programas"
        Me.ViewName = "vFrmHistPrograma"
        CType(Me.jsGridMod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
