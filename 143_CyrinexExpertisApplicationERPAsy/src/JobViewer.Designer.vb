Partial Public Class JobViewer
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents grxJob As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxSchedule As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtJobHistoryMessage As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents grxHistory As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UdlObjeto As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UdlMetodo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents grxParameters As Cyrinex.Expertis.Engine.UI.Grid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(JobViewer))
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.grxHistory = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtJobHistoryMessage = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.grxSchedule = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage
        Me.grxParameters = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.UdlObjeto = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.UdlMetodo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.grxJob = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.grxHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.grxSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.grxParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.grxJob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Tab1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 245)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(832, 176)
        Me.Panel1.TabIndex = 0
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
        Me.Tab1.Size = New System.Drawing.Size(832, 176)
        Me.Tab1.TabIndex = 0
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3})
        Me.Tab1.UseThemes = True
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.Panel4)
        Me.UiTabPage1.Controls.Add(Me.Splitter2)
        Me.UiTabPage1.Controls.Add(Me.Panel3)
        Me.UiTabPage1.Key = "tpgJobHistory"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 22)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(830, 153)
        Me.UiTabPage1.TabIndex = 0
        Me.UiTabPage1.Tag = ""
        Me.UiTabPage1.Text = "Historial"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.grxHistory)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(830, 115)
        Me.Panel4.TabIndex = 3
        '
        'grxHistory
        '
        Me.grxHistory.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxHistory.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxHistory.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxHistory.ColumnAutoResize = True
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream", CType(CType(resources.GetObject("resource"), System.Windows.Forms.ImageListStreamer), Object))})
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""icon""><Boun" & _
            "d>False</Bound><ColumnType>Image</ColumnType><DataMember>icon</DataMember><EditT" & _
            "ype>NoEdit</EditType><ImageIndex>2</ImageIndex><Key>icon</Key><Position>0</Posit" & _
            "ion><Width>18</Width></Column0><Column1 ID=""EndState""><Caption>Estado</Caption>" & _
            "<ColumnType>Image</ColumnType><DataMember>EndState</DataMember><Key>EndState</Ke" & _
            "y><Position>1</Position><Visible>False</Visible><Width>45</Width></Column1><Colu" & _
            "mn2 ID=""IDJob""><Caption>IDJob</Caption><DataMember>IDJob</DataMember><Key>IDJob" & _
            "</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""Fech" & _
            "aIni""><Caption>Fecha Inicio ejecución</Caption><DataMember>FechaIni</DataMember>" & _
            "<EditType>NoEdit</EditType><Key>FechaIni</Key><Position>3</Position><Width>242</" & _
            "Width></Column3><Column4 ID=""FechaFin""><Caption>Fecha Fin ejecución</Caption><C" & _
            "olumnType>ImageAndText</ColumnType><DataMember>FechaFin</DataMember><EditType>No" & _
            "Edit</EditType><Key>FechaFin</Key><Position>4</Position><Width>232</Width></Colum" & _
            "n4><Column5 ID=""Duracion""><Caption>Duración</Caption><DataMember>Duracion</Data" & _
            "Member><EditType>NoEdit</EditType><Key>Duracion</Key><Position>5</Position><Width" & _
            ">318</Width></Column5><Column6 ID=""Descripcion""><Caption>Descripcion</Caption><" & _
            "DataMember>Descripcion</DataMember><Key>Descripcion</Key><Position>6</Position><V" & _
            "isible>False</Visible></Column6></Columns><GroupCondition ID="""" /><SortKeys Coll" & _
            "ection=""true""><SortKey0 ID=""SortKey0""><ColIndex>4</ColIndex><SortOrder>Descendin" & _
            "g</SortOrder></SortKey0></SortKeys></RootTable><ImageList.ColorDepth>Depth8Bit</" & _
            "ImageList.ColorDepth><ImageList.ImageSize>16, 16</ImageList.ImageSize><ImageList" & _
            ".ImageStream Reference=""GridEXLayoutData.ImageList.ImageStream"" /><ImageList.Tr" & _
            "ansparentColor>Transparent</ImageList.TransparentColor></GridEXLayoutData>"
        Me.grxHistory.DesignTimeLayout = GridEXLayout1
        Me.grxHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxHistory.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxHistory.EntityName = Nothing
        Me.grxHistory.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grxHistory.ImageSource = Janus.Windows.GridEX.ImageSource.ImageIndex
        Me.grxHistory.Location = New System.Drawing.Point(0, 0)
        Me.grxHistory.Name = "grxHistory"
        Me.grxHistory.PrimaryDataFields = Nothing
        Me.grxHistory.SecondaryDataFields = Nothing
        Me.grxHistory.Size = New System.Drawing.Size(830, 115)
        Me.grxHistory.TabIndex = 1
        Me.grxHistory.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxHistory.ViewName = Nothing
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 115)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(830, 6)
        Me.Splitter2.TabIndex = 2
        Me.Splitter2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtJobHistoryMessage)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 121)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(830, 32)
        Me.Panel3.TabIndex = 1
        '
        'txtJobHistoryMessage
        '
        Me.txtJobHistoryMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtJobHistoryMessage.ForeColor = System.Drawing.Color.Red
        Me.txtJobHistoryMessage.Location = New System.Drawing.Point(0, 0)
        Me.txtJobHistoryMessage.Multiline = True
        Me.txtJobHistoryMessage.Name = "txtJobHistoryMessage"
        Me.txtJobHistoryMessage.Size = New System.Drawing.Size(830, 32)
        Me.txtJobHistoryMessage.TabIndex = 0
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.grxSchedule)
        Me.UiTabPage2.Key = "tpgJobSchedule"
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 22)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(830, 153)
        Me.UiTabPage2.TabIndex = 1
        Me.UiTabPage2.Text = "Programación/es"
        '
        'grxSchedule
        '
        Me.grxSchedule.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxSchedule.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxSchedule.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxSchedule.ColumnAutoResize = True
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""TipoProgram" & _
            "acion""><Caption>Tipo Programación</Caption><DataMember>TipoProgramacion</DataMem" & _
            "ber><Key>TipoProgramacion</Key><Position>0</Position><Width>197</Width></Column0" & _
            "><Column1 ID=""Ocurre""><Caption>Ocurre</Caption><DataMember>Ocurre</DataMember><" & _
            "Key>Ocurre</Key><Position>1</Position><Width>204</Width></Column1><Column2 ID=""D" & _
            "aily""><Caption>Daily</Caption><DataMember>Daily</DataMember><Key>Daily</Key><Pos" & _
            "ition>2</Position><Visible>False</Visible><Width>115</Width></Column2><Column3 I" & _
            "D=""WeeklyEvery""><Caption>WeeklyEvery</Caption><DataMember>WeeklyEvery</DataMembe" & _
            "r><Key>WeeklyEvery</Key><Position>3</Position><Visible>False</Visible><Width>116" & _
            "</Width></Column3><Column4 ID=""WeeklyDay""><Caption>WeeklyDay</Caption><DataMemb" & _
            "er>WeeklyDay</DataMember><Key>WeeklyDay</Key><Position>4</Position><Visible>Fals" & _
            "e</Visible><Width>116</Width></Column4><Column5 ID=""Prioridad""><Caption>Priorid" & _
            "ad</Caption><DataMember>Prioridad</DataMember><Key>Prioridad</Key><Position>5</Po" & _
            "sition><Width>193</Width></Column5><Column6 ID=""ExecDate""><Caption>Fecha Ejecuc" & _
            "ión</Caption><DataMember>ExecDate</DataMember><Key>ExecDate</Key><Position>6</Pos" & _
            "ition><Width>216</Width></Column6></Columns><GroupCondition ID="""" /></RootTable>" & _
            "</GridEXLayoutData>"
        Me.grxSchedule.DesignTimeLayout = GridEXLayout2
        Me.grxSchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxSchedule.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxSchedule.EntityName = Nothing
        Me.grxSchedule.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grxSchedule.Location = New System.Drawing.Point(0, 0)
        Me.grxSchedule.Name = "grxSchedule"
        Me.grxSchedule.PrimaryDataFields = Nothing
        Me.grxSchedule.SecondaryDataFields = Nothing
        Me.grxSchedule.Size = New System.Drawing.Size(830, 153)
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
        Me.UiTabPage3.Size = New System.Drawing.Size(830, 153)
        Me.UiTabPage3.TabIndex = 2
        Me.UiTabPage3.Text = "Método y Parámetros"
        '
        'grxParameters
        '
        Me.grxParameters.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxParameters.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxParameters.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxParameters.ColumnAutoResize = True
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""ParamName"">" & _
            "<Caption>Parametro</Caption><DataMember>ParamName</DataMember><Key>ParamName</Key" & _
            "><Position>0</Position><Width>249</Width></Column0><Column1 ID=""ParamValue""><Ca" & _
            "ption>Valor</Caption><DataMember>ParamValue</DataMember><Key>ParamValue</Key><Pos" & _
            "ition>1</Position><Width>561</Width></Column1><Column2 ID=""ParamType""><Caption>" & _
            "ParamType</Caption><DataMember>ParamType</DataMember><Key>ParamType</Key><Positio" & _
            "n>2</Position><Visible>False</Visible></Column2><Column3 ID=""ParamTypeName""><Ca" & _
            "ption>ParamTypeName</Caption><DataMember>ParamTypeName</DataMember><Key>ParamType" & _
            "Name</Key><Position>3</Position><Visible>False</Visible></Column3><Column4 ID=""P" & _
            "aramValue2""><Caption>ParamValue2</Caption><DataMember>ParamValue2</DataMember><Ke" & _
            "y>ParamValue2</Key><Position>4</Position><Visible>False</Visible></Column4></Colu" & _
            "mns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.grxParameters.DesignTimeLayout = GridEXLayout3
        Me.grxParameters.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grxParameters.EntityName = Nothing
        Me.grxParameters.Location = New System.Drawing.Point(0, 49)
        Me.grxParameters.Name = "grxParameters"
        Me.grxParameters.PrimaryDataFields = Nothing
        Me.grxParameters.SecondaryDataFields = Nothing
        Me.grxParameters.Size = New System.Drawing.Size(830, 104)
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
        Me.UdlObjeto.Size = New System.Drawing.Size(392, 24)
        Me.UdlObjeto.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(480, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Método :"
        '
        'UdlMetodo
        '
        Me.UdlMetodo.Location = New System.Drawing.Point(544, 8)
        Me.UdlMetodo.Name = "UdlMetodo"
        Me.UdlMetodo.Size = New System.Drawing.Size(280, 24)
        Me.UdlMetodo.TabIndex = 8
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 239)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(832, 6)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.grxJob)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(832, 239)
        Me.Panel2.TabIndex = 3
        '
        'grxJob
        '
        Me.grxJob.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxJob.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxJob.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxJob.ColumnAutoResize = True
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDJob""><Ca" & _
            "ption>IDJob</Caption><DataMember>IDJob</DataMember><Key>IDJob</Key><Position>0</P" & _
            "osition><Visible>False</Visible></Column0><Column1 ID=""JobDesc""><Caption>Tarea<" & _
            "/Caption><DataMember>JobDesc</DataMember><EditType>NoEdit</EditType><ImageIndex>0" & _
            "</ImageIndex><Key>JobDesc</Key><Position>1</Position><Width>423</Width></Column1>" & _
            "<Column2 ID=""Method""><Caption>Método</Caption><ColumnType>ImageAndText</ColumnT" & _
            "ype><DataMember>Method</DataMember><EditType>NoEdit</EditType><ImageIndex>0</Imag" & _
            "eIndex><Key>Method</Key><Position>2</Position><Visible>False</Visible><Width>194<" & _
            "/Width></Column2><Column3 ID=""Class""><Caption>Objeto</Caption><DataMember>Class<" & _
            "/DataMember><EditType>NoEdit</EditType><Key>Class</Key><Position>3</Position><Vis" & _
            "ible>False</Visible><Width>266</Width></Column3><Column4 ID=""CUsuario""><Caption" & _
            ">USuario</Caption><DataMember>CUsuario</DataMember><EditType>NoEdit</EditType><Key" & _
            ">CUsuario</Key><Position>4</Position><Visible>False</Visible><Width>35</Width></C" & _
            "olumn4><Column5 ID=""IDUsuario""><Caption>IDUsuario</Caption><DataMember>IDUsuario" & _
            "</DataMember><Key>IDUsuario</Key><Position>5</Position><Visible>False</Visible></" & _
            "Column5><Column6 ID=""IDDataBase""><Caption>IDDataBase</Caption><DataMember>IDDat" & _
            "aBase</DataMember><Key>IDDataBase</Key><Position>6</Position><Visible>False</Visi" & _
            "ble></Column6><Column7 ID=""LastUsedDate""><InvalidValueAction>Continue</InvalidV" & _
            "alueAction><Caption>Ultima Fecha Ejec</Caption><ColumnType>ImageAndText</ColumnTy" & _
            "pe><DataMember>LastUsedDate</DataMember><EditType>NoEdit</EditType><Key>LastUsedD" & _
            "ate</Key><Position>7</Position><Width>223</Width></Column7><Column8 ID=""JobState" & _
            """><Caption>Estado</Caption><DataMember>JobState</DataMember><EditType>NoEdit</Ed" & _
            "itType><Key>JobState</Key><Position>8</Position><Visible>False</Visible><Width>46" & _
            "</Width></Column8><Column9 ID=""CreationDate""><Caption>Fecha Creación</Caption><D" & _
            "ataMember>CreationDate</DataMember><EditType>NoEdit</EditType><Key>CreationDate</" & _
            "Key><Position>9</Position><Width>168</Width></Column9><Column10 ID=""Enabled""><Ca" & _
            "ption>Habilitado</Caption><DataMember>Enabled</DataMember><EditType>NoEdit</EditT" & _
            "ype><Key>Enabled</Key><Position>10</Position><Visible>False</Visible><Width>47</" & _
            "Width></Column10><Column11 ID=""ServidorBaseDatos""><Caption>BaseDatos</Caption><" & _
            "DataMember>ServidorBaseDatos</DataMember><EditType>NoEdit</EditType><Key>ServidorB" & _
            "aseDatos</Key><Position>11</Position><Visible>False</Visible></Column11><Column12" & _
            " ID=""Forze""><Caption>Forze</Caption><TypeNameFalseValue>System.Int32</TypeNameFa" & _
            "lseValue><CheckBoxFalseValue>0</CheckBoxFalseValue><TypeNameTrueValue>System.Int1" & _
            "6</TypeNameTrueValue><CheckBoxTrueValue>1</CheckBoxTrueValue><DataMember>Forze</D" & _
            "ataMember><Key>Forze</Key><Position>12</Position><Visible>False</Visible><Width>8" & _
            "7</Width></Column12><Column13 ID=""Priority""><Caption>Priority</Caption><DataMem" & _
            "ber>Priority</DataMember><Key>Priority</Key><Position>13</Position><Visible>False" & _
            "</Visible><Width>96</Width></Column13></Columns><FormatConditions Collection=""tru" & _
            "e""><Condition0 ID=""Forze""><ColIndex>12</ColIndex><ConditionOperator>NotEqual</Co" & _
            "nditionOperator><FormatStyle><ForeColor>Navy</ForeColor></FormatStyle><Value1>0</" & _
            "Value1><Key>Forze</Key></Condition0><Condition1 ID=""Executing""><ColIndex>8</ColI" & _
            "ndex><FormatStyle><FontItalic>True</FontItalic></FormatStyle><Value1>1</Value1><K" & _
            "ey>Executing</Key></Condition1></FormatConditions><GroupCondition ID="""" /><Group" & _
            "s Collection=""true""><Group0 ID=""Group0""><ColIndex>4</ColIndex><GroupInterval>Val" & _
            "ue</GroupInterval></Group0><Group1 ID=""Group1""><ColIndex>11</ColIndex><GroupInte" & _
            "rval>Value</GroupInterval></Group1></Groups></RootTable></GridEXLayoutData>"
        Me.grxJob.DesignTimeLayout = GridEXLayout4
        Me.grxJob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxJob.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxJob.EntityName = Nothing
        Me.grxJob.ExternalImageList = Me.ImageList1
        Me.grxJob.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxJob.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.grxJob.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.Office2007
        Me.grxJob.Location = New System.Drawing.Point(0, 0)
        Me.grxJob.Name = "grxJob"
        Me.grxJob.PrimaryDataFields = Nothing
        Me.grxJob.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxJob.SecondaryDataFields = Nothing
        Me.grxJob.Size = New System.Drawing.Size(832, 239)
        Me.grxJob.TabIndex = 0
        Me.grxJob.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxJob.ViewName = Nothing
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'JobViewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(832, 421)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "JobViewer"
        Me.Text = "JobViewer"
        Me.Panel1.ResumeLayout(False)
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.grxHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.grxSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        CType(Me.grxParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.grxJob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
