Partial Class JobInfo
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
    Friend WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grxSchedule As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grxParameters As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UdlObjeto As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UdlMetodo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents grxHistory As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents txtJobHistoryMessage As Cyrinex.Expertis.Engine.UI.TextBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim ResourceManager As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(JobInfo))
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtJobHistoryMessage = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.grxHistory = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.grxSchedule = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage
        Me.grxParameters = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.UdlObjeto = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.UdlMetodo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.Panel4.suspendlayout()
        CType(Me.grxHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.grxSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.grxParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Tab1.Controls.Add(Me.UiTabPage1)
        Me.Tab1.Controls.Add(Me.UiTabPage2)
        Me.Tab1.Controls.Add(Me.UiTabPage3)
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 0)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(624, 341)
        Me.Tab1.TabIndex = 1
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3})
        Me.Tab1.UseThemes = True
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.Splitter1)
        Me.UiTabPage1.Controls.Add(Me.Panel1)
        Me.UiTabPage1.Controls.Add(Me.Panel4)
        Me.UiTabPage1.Key = "tpgJobHistory"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 22)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(622, 318)
        Me.UiTabPage1.TabIndex = 0
        Me.UiTabPage1.Tag = ""
        Me.UiTabPage1.Text = "Historial"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 238)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(622, 8)
        Me.Splitter1.TabIndex = 5
        Me.Splitter1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtJobHistoryMessage)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 246)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(622, 72)
        Me.Panel1.TabIndex = 4
        '
        'txtJobHistoryMessage
        '
        Me.txtJobHistoryMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtJobHistoryMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtJobHistoryMessage.Location = New System.Drawing.Point(0, 0)
        Me.txtJobHistoryMessage.Multiline = True
        Me.txtJobHistoryMessage.Name = "txtJobHistoryMessage"
        Me.txtJobHistoryMessage.Size = New System.Drawing.Size(622, 72)
        Me.txtJobHistoryMessage.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.grxHistory)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(622, 318)
        Me.Panel4.TabIndex = 3
        '
        'grxHistory
        '
        Me.grxHistory.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxHistory.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxHistory.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxHistory.ColumnAutoResize = True
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream", CType(ResourceManager.GetObject("resource"), System.Windows.Forms.ImageListStreamer))})
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""icon""><Bound>False</Bound><ColumnType>Image</ColumnType><DataMember>icon</DataMember><EditType>NoEdit</EditType><ImageIndex>2</ImageIndex><Key>icon</Key><Position>0</Position><Width>21</Width></Column0><Column1 ID=""EndState""><Caption>Estado</Caption><ColumnType>Image</ColumnType><DataMember>EndState</DataMember><Key>EndState</Key><Position>1</Position><Visible>False</Visible><Width>45</Width></Column1><Column2 ID=""IDJob""><Caption>IDJob</Caption><DataMember>IDJob</DataMember><Key>IDJob</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""FechaIni""><Caption>Fecha Inicio ejecución</Caption><DataMember>FechaIni</DataMember><EditType>NoEdit</EditType><Key>FechaIni</Key><Position>3</Position><Width>195</Width></Column3><Column4 ID=""FechaFin""><Caption>Fecha Fin ejecución</Caption><ColumnType>ImageAndText</ColumnType><DataMember>FechaFin</DataMember><EditType>NoEdit</EditType><Key>FechaFin</Key><Position>4</Position><Width>197</Width></Column4><Column5 ID=""Duracion""><Caption>Duración</Caption><DataMember>Duracion</DataMember><EditType>NoEdit</EditType><Key>Duracion</Key><Position>5</Position><Width>189</Width></Column5><Column6 ID=""Descripcion""><Caption>Descripcion</Caption><DataMember>Descripcion</DataMember><Key>Descripcion</Key><Position>6</Position><Visible>False</Visible></Column6></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>4</ColIndex><SortOrder>Descending</SortOrder></SortKey0></SortKeys></RootTable><ImageList.ColorDepth>Depth8Bit</ImageList.ColorDepth><ImageList.ImageSize>16, 16</ImageList.ImageSize><ImageList.ImageStream Reference=""GridEXLayoutData.ImageList.ImageStream"" /><ImageList.TransparentColor>Transparent</ImageList.TransparentColor></GridEXLayoutData>"
        Me.grxHistory.DesignTimeLayout = GridEXLayout1
        Me.grxHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxHistory.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxHistory.EntityName = Nothing
        Me.grxHistory.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grxHistory.ImageSource = Janus.Windows.GridEX.ImageSource.ImageList
        Me.grxHistory.Location = New System.Drawing.Point(0, 0)
        Me.grxHistory.Name = "grxHistory"
        Me.grxHistory.PrimaryDataFields = Nothing
        Me.grxHistory.SecondaryDataFields = Nothing
        Me.grxHistory.Size = New System.Drawing.Size(622, 318)
        Me.grxHistory.TabIndex = 1
        Me.grxHistory.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxHistory.ViewName = Nothing
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.grxSchedule)
        Me.UiTabPage2.Key = "tpgJobSchedule"
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 22)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(622, 318)
        Me.UiTabPage2.TabIndex = 1
        Me.UiTabPage2.Text = "Programación/es"
        Me.UiTabPage2.Visible = False
        '
        'grxSchedule
        '
        Me.grxSchedule.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxSchedule.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxSchedule.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxSchedule.ColumnAutoResize = True
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""TipoProgramacion""><Caption>Tipo Programación</Caption><DataMember>TipoProgramacion</DataMember><Key>TipoProgramacion</Key><Position>0</Position><Width>147</Width></Column0><Column1 ID=""Ocurre""><Caption>Ocurre</Caption><DataMember>Ocurre</DataMember><Key>Ocurre</Key><Position>1</Position><Width>152</Width></Column1><Column2 ID=""Daily""><Caption>Daily</Caption><DataMember>Daily</DataMember><Key>Daily</Key><Position>2</Position><Visible>False</Visible><Width>115</Width></Column2><Column3 ID=""WeeklyEvery""><Caption>WeeklyEvery</Caption><DataMember>WeeklyEvery</DataMember><Key>WeeklyEvery</Key><Position>3</Position><Visible>False</Visible><Width>116</Width></Column3><Column4 ID=""WeeklyDay""><Caption>WeeklyDay</Caption><DataMember>WeeklyDay</DataMember><Key>WeeklyDay</Key><Position>4</Position><Visible>False</Visible><Width>116</Width></Column4><Column5 ID=""Prioridad""><Caption>Prioridad</Caption><DataMember>Prioridad</DataMember><Key>Prioridad</Key><Position>5</Position><Width>143</Width></Column5><Column6 ID=""ExecDate""><Caption>Fecha Ejecución</Caption><DataMember>ExecDate</DataMember><Key>ExecDate</Key><Position>6</Position><Width>160</Width></Column6></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.grxSchedule.DesignTimeLayout = GridEXLayout3
        Me.grxSchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxSchedule.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxSchedule.EntityName = Nothing
        Me.grxSchedule.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grxSchedule.Location = New System.Drawing.Point(0, 0)
        Me.grxSchedule.Name = "grxSchedule"
        Me.grxSchedule.PrimaryDataFields = Nothing
        Me.grxSchedule.SecondaryDataFields = Nothing
        Me.grxSchedule.Size = New System.Drawing.Size(622, 318)
        Me.grxSchedule.TabIndex = 1
        Me.grxSchedule.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxSchedule.ViewName = Nothing
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.grxParameters)
        Me.UiTabPage3.Controls.Add(Me.Label2)
        Me.UiTabPage3.Controls.Add(Me.UdlObjeto)
        Me.UiTabPage3.Controls.Add(Me.Label1)
        Me.UiTabPage3.Controls.Add(Me.UdlMetodo)
        Me.UiTabPage3.Key = "tpgJobPArameter"
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 22)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(622, 318)
        Me.UiTabPage3.TabIndex = 2
        Me.UiTabPage3.Text = "Método y Parámetros"
        Me.UiTabPage3.Visible = False
        '
        'grxParameters
        '
        Me.grxParameters.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxParameters.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxParameters.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grxParameters.ColumnAutoResize = True
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""ParamName""><Caption>Parametro</Caption><DataMember>ParamName</DataMember><Key>ParamName</Key><Position>0</Position><Width>186</Width></Column0><Column1 ID=""ParamValue""><Caption>Valor</Caption><DataMember>ParamValue</DataMember><Key>ParamValue</Key><Position>1</Position><Width>416</Width></Column1><Column2 ID=""ParamType""><Caption>ParamType</Caption><DataMember>ParamType</DataMember><Key>ParamType</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""ParamTypeName""><Caption>ParamTypeName</Caption><DataMember>ParamTypeName</DataMember><Key>ParamTypeName</Key><Position>3</Position><Visible>False</Visible></Column3><Column4 ID=""ParamValue2""><Caption>ParamValue2</Caption><DataMember>ParamValue2</DataMember><Key>ParamValue2</Key><Position>4</Position><Visible>False</Visible></Column4></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.grxParameters.DesignTimeLayout = GridEXLayout2
        Me.grxParameters.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grxParameters.EntityName = Nothing
        Me.grxParameters.Location = New System.Drawing.Point(0, 78)
        Me.grxParameters.Name = "grxParameters"
        Me.grxParameters.PrimaryDataFields = Nothing
        Me.grxParameters.SecondaryDataFields = Nothing
        Me.grxParameters.Size = New System.Drawing.Size(622, 240)
        Me.grxParameters.TabIndex = 12
        Me.grxParameters.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxParameters.ViewName = Nothing
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Objeto :"
        '
        'UdlObjeto
        '
        Me.UdlObjeto.Location = New System.Drawing.Point(72, 8)
        Me.UdlObjeto.Name = "UdlObjeto"
        Me.UdlObjeto.Size = New System.Drawing.Size(520, 24)
        Me.UdlObjeto.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Método :"
        '
        'UdlMetodo
        '
        Me.UdlMetodo.Location = New System.Drawing.Point(72, 48)
        Me.UdlMetodo.Name = "UdlMetodo"
        Me.UdlMetodo.Size = New System.Drawing.Size(520, 24)
        Me.UdlMetodo.TabIndex = 8
        '
        'JobInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(624, 341)
        Me.Controls.Add(Me.Tab1)
        Me.Name = "JobInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informacion de la tarea"
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.grxHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.grxSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        CType(Me.grxParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
