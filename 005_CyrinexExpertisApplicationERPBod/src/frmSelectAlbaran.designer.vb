<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectAlbaran
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents IDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents IDEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NAlbaranD As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents NAlbaranH As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NAlbaranD = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.NAlbaranH = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.IDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.IDEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.IDEjercicio)
        Me.FilterPanel.Controls.Add(Me.IDCliente)
        Me.FilterPanel.Controls.Add(Me.Label6)
        Me.FilterPanel.Controls.Add(Me.Label5)
        Me.FilterPanel.Controls.Add(Me.FechaH)
        Me.FilterPanel.Controls.Add(Me.FechaD)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.NAlbaranH)
        Me.FilterPanel.Controls.Add(Me.NAlbaranD)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.Panel1)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 217)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(544, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(544, 217)
        '
        'Grid
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAlbaran""" & _
            "><Caption>IDAlbaran</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</K" & _
            "ey><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""NAlbara" & _
            "n""><AllowSort>False</AllowSort><Caption>NºAlbaran</Caption><DataMember>NAlbaran" & _
            "</DataMember><Key>NAlbaran</Key><Position>1</Position></Column1><Column2 ID=""Des" & _
            "cCliente""><AllowSort>False</AllowSort><Caption>DescCliente</Caption><DataMember>" & _
            "DescCliente</DataMember><Key>DescCliente</Key><Position>2</Position><Width>169</" & _
            "Width></Column2><Column3 ID=""FechaAlbaran""><Caption>FechaAlbaran</Caption><Data" & _
            "Member>FechaAlbaran</DataMember><Key>FechaAlbaran</Key><Position>3</Position></C" & _
            "olumn3><Column4 ID=""IDEjercicio""><Caption>Ejercicio</Caption><DataMember>IDEjer" & _
            "cicio</DataMember><Key>IDEjercicio</Key><Position>4</Position></Column4></Column" & _
            "s><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><" & _
            "ColIndex>0</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout3
        Me.Grid.EntityName = "AlbaranVentaCabecera"
        Me.Grid.KeyField = "IDAlbaran"
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = "IDAlbaran"
        Me.Grid.SecondaryDataFields = "IDAlbaran"
        Me.Grid.Size = New System.Drawing.Size(544, 217)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmSelectAlbaran"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(544, 345)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        Me.Menubar.Size = New System.Drawing.Size(81, 26)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(222, 26)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancelar)
        Me.Panel1.Controls.Add(Me.btnAceptar)
        Me.Panel1.Location = New System.Drawing.Point(-64, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(664, 48)
        Me.Panel1.TabIndex = 1
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(344, 16)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(240, 16)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "NºAlbaran >="
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "NºAlbaran <="
        '
        'NAlbaranD
        '
        Me.NAlbaranD.Location = New System.Drawing.Point(96, 24)
        Me.NAlbaranD.Name = "NAlbaranD"
        Me.NAlbaranD.Size = New System.Drawing.Size(75, 21)
        Me.NAlbaranD.TabIndex = 4
        '
        'NAlbaranH
        '
        Me.NAlbaranH.Location = New System.Drawing.Point(96, 48)
        Me.NAlbaranH.Name = "NAlbaranH"
        Me.NAlbaranH.Size = New System.Drawing.Size(75, 21)
        Me.NAlbaranH.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(184, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Fecha >="
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(184, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Fecha <="
        '
        'FechaD
        '
        Me.FechaD.Location = New System.Drawing.Point(256, 24)
        Me.FechaD.Name = "FechaD"
        Me.FechaD.Size = New System.Drawing.Size(96, 21)
        Me.FechaD.TabIndex = 8
        '
        'FechaH
        '
        Me.FechaH.Location = New System.Drawing.Point(256, 48)
        Me.FechaH.Name = "FechaH"
        Me.FechaH.Size = New System.Drawing.Size(96, 21)
        Me.FechaH.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(368, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "IDCliente"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(368, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 17)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "IDEjercicio"
        '
        'IDCliente
        '
        Me.IDCliente.EntityName = "Cliente"
        Me.IDCliente.Location = New System.Drawing.Point(440, 24)
        Me.IDCliente.Name = "IDCliente"
        Me.IDCliente.SecondaryDataFields = "IDCliente"
        Me.IDCliente.Size = New System.Drawing.Size(75, 21)
        Me.IDCliente.TabIndex = 12
        '
        'IDEjercicio
        '
        Me.IDEjercicio.EntityName = "EjercicioContable"
        Me.IDEjercicio.Location = New System.Drawing.Point(440, 48)
        Me.IDEjercicio.Name = "IDEjercicio"
        Me.IDEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.IDEjercicio.Size = New System.Drawing.Size(75, 21)
        Me.IDEjercicio.TabIndex = 13
        Me.IDEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'frmSelectAlbaran
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 397)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.KeyField = "IDAlbaran"
        Me.Name = "frmSelectAlbaran"
        Me.NavigationFields = "IDAlbaran"
        Me.Text = "frmSelectAlbaran"
        Me.UseCheck = True
        Me.ViewName = "frmSelectAlbaran"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
