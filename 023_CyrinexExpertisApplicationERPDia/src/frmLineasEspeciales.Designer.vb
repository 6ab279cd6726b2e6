Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmLineasEspeciales
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngLineasEspeciales As Cyrinex.Expertis.Engine.UI.Grid

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim jngLineasEspeciales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.jngLineasEspeciales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.jngLineasEspeciales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jngLineasEspeciales
        '
        Me.jngLineasEspeciales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngLineasEspeciales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngLineasEspeciales_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDInfor" & _
        "me""><Caption>IDInforme</Caption><DataMember>IDInforme</DataMember><Key>IDInform" & _
        "e</Key><Position>0</Position><Selectable>False</Selectable><Visible>False</Visib" & _
        "le></Column0><Column1 ID=""Secuencia""><Caption>Secuencia</Caption><DataMember>S" & _
        "ecuencia</DataMember><EditType>NoEdit</EditType><Key>Secuencia</Key><Position>1" & _
        "</Position><Selectable>False</Selectable><Width>40</Width></Column1><Column2 ID=" & _
        """DH""><Caption>D.H.</Caption><DataMember>DH</DataMember><EditType>NoEdit</EditT" & _
        "ype><Key>DH</Key><Position>2</Position><Selectable>False</Selectable><Width>40</" & _
        "Width></Column2><Column3 ID=""Texto""><Caption>Texto</Caption><DataMember>Texto<" & _
        "/DataMember><EditType>NoEdit</EditType><Key>Texto</Key><Position>3</Position><Se" & _
        "lectable>False</Selectable><Width>220</Width></Column3><Column4 ID=""Expresion""" & _
        "><Caption>Importe</Caption><DataMember>Expresion</DataMember><DefaultGroupFormat" & _
        "Mode>UseIFormattable</DefaultGroupFormatMode><HeaderAlignment>Far</HeaderAlignmen" & _
        "t><Key>Expresion</Key><Position>4</Position><TextAlignment>Far</TextAlignment><D" & _
        "efaultValue>0</DefaultValue></Column4></Columns><GroupCondition ID="""" /><SortKe" & _
        "ys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>1</ColIndex></SortKey0" & _
        "><SortKey1 ID=""SortKey1""><ColIndex>2</ColIndex></SortKey1></SortKeys></RootTabl" & _
        "e></GridEXLayoutData>"
        Me.jngLineasEspeciales.DesignTimeLayout = jngLineasEspeciales_DesignTimeLayout
        Me.jngLineasEspeciales.EntityName = ""
        Me.jngLineasEspeciales.Location = New System.Drawing.Point(6, 9)
        Me.jngLineasEspeciales.Name = "jngLineasEspeciales"
        Me.jngLineasEspeciales.PrimaryDataFields = ""
        Me.jngLineasEspeciales.SecondaryDataFields = ""
        Me.jngLineasEspeciales.Size = New System.Drawing.Size(445, 214)
        Me.jngLineasEspeciales.TabIndex = 0
        Me.jngLineasEspeciales.UpdateMode = Janus.Windows.GridEX.UpdateMode.Default
        Me.jngLineasEspeciales.ViewName = ""
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(281, 232)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(80, 24)
        Me.cmbAceptar.TabIndex = 1
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(371, 232)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(80, 24)
        Me.cmbCancelar.TabIndex = 2
        Me.cmbCancelar.Text = "Cancelar"
        '
        'frmLineasEspeciales
        '
        Me.AcceptButton = Me.cmbAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(458, 263)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.jngLineasEspeciales)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLineasEspeciales"
        Me.NavigationFields = ""
        Me.Text = "Introducir importes"
        CType(Me.jngLineasEspeciales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
