Partial Class CIMapaDeRiesgos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents ulDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.ulDescSeccion)
        Me.FilterPanel.Controls.Add(Me.advIdSeccion)
        Me.FilterPanel.Controls.Add(Me.lblSeccion)
        Me.FilterPanel.Controls.Add(Me.ulDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 209)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(648, 64)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdEmpresa"">" & _
        "<Caption>Empresa</Caption><DataMember>IdEmpresa</DataMember><Key>IdEmpresa</Key><P" & _
        "osition>0</Position><Width>60</Width></Column0><Column1 ID=""DescEmpresa""><Capti" & _
        "on>Desc. Empresa</Caption><DataMember>DescEmpresa</DataMember><Key>DescEmpresa</K" & _
        "ey><Position>1</Position></Column1><Column2 ID=""IdSeccion""><Caption>Sección</Ca" & _
        "ption><DataMember>IdSeccion</DataMember><Key>IdSeccion</Key><Position>2</Position" & _
        "><Width>50</Width></Column2><Column3 ID=""DescSeccion""><Caption>Desc. Sección</C" & _
        "aption><DataMember>DescSeccion</DataMember><Key>DescSeccion</Key><Position>3</Pos" & _
        "ition></Column3><Column4 ID=""IdOficio""><Caption>Oficio</Caption><DataMember>IdO" & _
        "ficio</DataMember><Key>IdOficio</Key><Position>4</Position><Width>50</Width></Col" & _
        "umn4><Column5 ID=""DescOficio""><Caption>Desc. Oficio</Caption><DataMember>DescOf" & _
        "icio</DataMember><Key>DescOficio</Key><Position>5</Position></Column5><Column6 ID" & _
        "=""R01""><Caption>R01</Caption><DataMember>R01</DataMember><HeaderAlignment>Cente" & _
        "r</HeaderAlignment><Key>R01</Key><Position>6</Position><TextAlignment>Center</Tex" & _
        "tAlignment><Width>30</Width></Column6><Column7 ID=""R02""><Caption>R02</Caption><D" & _
        "ataMember>R02</DataMember><HeaderAlignment>Center</HeaderAlignment><Key>R02</Key>" & _
        "<Position>7</Position><TextAlignment>Center</TextAlignment><Width>30</Width></Col" & _
        "umn7><Column8 ID=""R03""><Caption>R03</Caption><DataMember>R03</DataMember><Header" & _
        "Alignment>Center</HeaderAlignment><Key>R03</Key><Position>8</Position><TextAlignm" & _
        "ent>Center</TextAlignment><Width>30</Width></Column8><Column9 ID=""R04""><Caption>" & _
        "R04</Caption><DataMember>R04</DataMember><HeaderAlignment>Center</HeaderAlignment" & _
        "><Key>R04</Key><Position>9</Position><TextAlignment>Center</TextAlignment><Width>" & _
        "30</Width></Column9><Column10 ID=""R05""><Caption>R05</Caption><DataMember>R05</D" & _
        "ataMember><HeaderAlignment>Center</HeaderAlignment><Key>R05</Key><Position>10</Po" & _
        "sition><TextAlignment>Center</TextAlignment><Width>30</Width></Column10><Column11" & _
        " ID=""R06""><Caption>R06</Caption><DataMember>R06</DataMember><HeaderAlignment>Cen" & _
        "ter</HeaderAlignment><Key>R06</Key><Position>11</Position><TextAlignment>Center<" & _
        "/TextAlignment><Width>30</Width></Column11><Column12 ID=""R07""><Caption>R07</Capt" & _
        "ion><DataMember>R07</DataMember><HeaderAlignment>Center</HeaderAlignment><Key>R07" & _
        "</Key><Position>12</Position><TextAlignment>Center</TextAlignment><Width>30</Widt" & _
        "h></Column12><Column13 ID=""R08""><Caption>R08</Caption><DataMember>R08</DataMembe" & _
        "r><HeaderAlignment>Center</HeaderAlignment><Key>R08</Key><Position>13</Position><" & _
        "TextAlignment>Center</TextAlignment><Width>30</Width></Column13><Column14 ID=""R0" & _
        "9""><Caption>R09</Caption><DataMember>R09</DataMember><HeaderAlignment>Center</Hea" & _
        "derAlignment><Key>R09</Key><Position>14</Position><TextAlignment>Center</TextAlig" & _
        "nment><Width>30</Width></Column14><Column15 ID=""R10""><Caption>R10</Caption><Data" & _
        "Member>R10</DataMember><HeaderAlignment>Center</HeaderAlignment><Key>R10</Key><Po" & _
        "sition>15</Position><TextAlignment>Center</TextAlignment><Width>30</Width></Column" & _
        "15><Column16 ID=""R11""><Caption>R11</Caption><DataMember>R11</DataMember><HeaderA" & _
        "lignment>Center</HeaderAlignment><Key>R11</Key><Position>16</Position><TextAlignm" & _
        "ent>Center</TextAlignment><Width>30</Width></Column16><Column17 ID=""R12""><Captio" & _
        "n>R12</Caption><DataMember>R12</DataMember><HeaderAlignment>Center</HeaderAlignmen" & _
        "t><Key>R12</Key><Position>17</Position><TextAlignment>Center</TextAlignment><Width" & _
        ">30</Width></Column17><Column18 ID=""R13""><Caption>R13</Caption><DataMember>R13</" & _
        "DataMember><HeaderAlignment>Center</HeaderAlignment><Key>R13</Key><Position>18</Po" & _
        "sition><TextAlignment>Center</TextAlignment><Width>30</Width></Column18><Column19" & _
        " ID=""R14""><Caption>R14</Caption><DataMember>R14</DataMember><HeaderAlignment>Cent" & _
        "er</HeaderAlignment><Key>R14</Key><Position>19</Position><TextAlignment>Center</T" & _
        "extAlignment><Width>30</Width></Column19><Column20 ID=""R15""><Caption>R15</Caption" & _
        "><DataMember>R15</DataMember><HeaderAlignment>Center</HeaderAlignment><Key>R15</Ke" & _
        "y><Position>20</Position><TextAlignment>Center</TextAlignment><Width>30</Width></" & _
        "Column20><Column21 ID=""R16""><Caption>R16</Caption><DataMember>R16</DataMember><H" & _
        "eaderAlignment>Center</HeaderAlignment><Key>R16</Key><Position>21</Position><Text" & _
        "Alignment>Center</TextAlignment><Width>30</Width></Column21><Column22 ID=""R17""><" & _
        "Caption>R17</Caption><DataMember>R17</DataMember><HeaderAlignment>Center</HeaderA" & _
        "lignment><Key>R17</Key><Position>22</Position><TextAlignment>Center</TextAlignmen" & _
        "t><Width>30</Width></Column22><Column23 ID=""R18""><Caption>R18</Caption><DataMemb" & _
        "er>R18</DataMember><HeaderAlignment>Center</HeaderAlignment><Key>R18</Key><Positi" & _
        "on>23</Position><TextAlignment>Center</TextAlignment><Width>30</Width></Column23>" & _
        "<Column24 ID=""R19""><Caption>R19</Caption><DataMember>R19</DataMember><HeaderAlig" & _
        "nment>Center</HeaderAlignment><Key>R19</Key><Position>24</Position><TextAlignment" & _
        ">Center</TextAlignment><Width>30</Width></Column24><Column25 ID=""R20""><Caption>R" & _
        "20</Caption><DataMember>R20</DataMember><HeaderAlignment>Center</HeaderAlignment>" & _
        "<Key>R20</Key><Position>25</Position><TextAlignment>Center</TextAlignment><Width>" & _
        "30</Width></Column25><Column26 ID=""R21""><Caption>R21</Caption><DataMember>R21</D" & _
        "ataMember><HeaderAlignment>Center</HeaderAlignment><Key>R21</Key><Position>26</Po" & _
        "sition><TextAlignment>Center</TextAlignment><Width>30</Width></Column26><Column27" & _
        " ID=""R22""><Caption>R22</Caption><DataMember>R22</DataMember><HeaderAlignment>Cen" & _
        "ter</HeaderAlignment><Key>R22</Key><Position>27</Position><TextAlignment>Center<" & _
        "/TextAlignment><Width>30</Width></Column27><Column28 ID=""R23""><Caption>R23</Capt" & _
        "ion><DataMember>R23</DataMember><HeaderAlignment>Center</HeaderAlignment><Key>R23" & _
        "</Key><Position>28</Position><TextAlignment>Center</TextAlignment><Width>30</Widt" & _
        "h></Column28><Column29 ID=""R24""><Caption>R24</Caption><DataMember>R24</DataMembe" & _
        "r><HeaderAlignment>Center</HeaderAlignment><Key>R24</Key><Position>29</Position><" & _
        "TextAlignment>Center</TextAlignment><Width>30</Width></Column29><Column30 ID=""R2" & _
        "5""><Caption>R25</Caption><DataMember>R25</DataMember><HeaderAlignment>Center</Hea" & _
        "derAlignment><Key>R25</Key><Position>30</Position><TextAlignment>Center</TextAlig" & _
        "nment><Width>30</Width></Column30><Column31 ID=""R26""><Caption>R26</Caption><Data" & _
        "Member>R26</DataMember><HeaderAlignment>Center</HeaderAlignment><Key>R26</Key><Po" & _
        "sition>31</Position><TextAlignment>Center</TextAlignment><Width>30</Width></Column" & _
        "31><Column32 ID=""R27""><Caption>R27</Caption><DataMember>R27</DataMember><HeaderA" & _
        "lignment>Center</HeaderAlignment><Key>R27</Key><Position>32</Position><TextAlignm" & _
        "ent>Center</TextAlignment><Width>30</Width></Column32><Column33 ID=""R28""><Captio" & _
        "n>R28</Caption><DataMember>R28</DataMember><HeaderAlignment>Center</HeaderAlignmen" & _
        "t><Key>R28</Key><Position>33</Position><TextAlignment>Center</TextAlignment><Width" & _
        ">30</Width></Column33><Column34 ID=""R29""><Caption>R29</Caption><DataMember>R29</D" & _
        "ataMember><HeaderAlignment>Center</HeaderAlignment><Key>R29</Key><Position>34</Po" & _
        "sition><TextAlignment>Center</TextAlignment><Width>30</Width></Column34><Column35" & _
        " ID=""R30""><Caption>R30</Caption><DataMember>R30</DataMember><HeaderAlignment>Cen" & _
        "ter</HeaderAlignment><Key>R30</Key><Position>35</Position><TextAlignment>Center<" & _
        "/TextAlignment><Width>30</Width></Column35><Column36 ID=""R31""><Caption>R31</Capt" & _
        "ion><DataMember>R31</DataMember><Key>R31</Key><Position>36</Position><Width>30</W" & _
        "idth></Column36><Column37 ID=""R32""><Caption>R32</Caption><DataMember>R32</DataMe" & _
        "mber><Key>R32</Key><Position>37</Position><Width>30</Width></Column37><Column38 I" & _
        "D=""R33""><Caption>R33</Caption><DataMember>R33</DataMember><Key>R33</Key><Positio" & _
        "n>38</Position><Width>30</Width></Column38><Column39 ID=""R34""><Caption>R34</Capt" & _
        "ion><DataMember>R34</DataMember><Key>R34</Key><Position>39</Position><Width>30</W" & _
        "idth></Column39><Column40 ID=""R35""><Caption>R35</Caption><DataMember>R35</DataMe" & _
        "mber><Key>R35</Key><Position>40</Position><Width>30</Width></Column40><Column41 I" & _
        "D=""R36""><Caption>R36</Caption><DataMember>R36</DataMember><Key>R36</Key><Positio" & _
        "n>41</Position><Width>30</Width></Column41><Column42 ID=""R37""><Caption>R37</Capt" & _
        "ion><DataMember>R37</DataMember><Key>R37</Key><Position>42</Position><Width>30</Wi" & _
        "dth></Column42><Column43 ID=""R38""><Caption>R38</Caption><DataMember>R38</DataMem" & _
        "ber><Key>R38</Key><Position>43</Position><Width>30</Width></Column43><Column44 ID" & _
        "=""R39""><Caption>R39</Caption><DataMember>R39</DataMember><Key>R39</Key><Position" & _
        ">44</Position><Width>30</Width></Column44><Column45 ID=""R40""><Caption>R40</Capti" & _
        "on><DataMember>R40</DataMember><Key>R40</Key><Position>45</Position><Width>30</Wi" & _
        "dth></Column45><Column46 ID=""R41""><Caption>R41</Caption><DataMember>R41</DataMem" & _
        "ber><Key>R41</Key><Position>46</Position><Width>30</Width></Column46><Column47 ID" & _
        "=""R42""><Caption>R42</Caption><DataMember>R42</DataMember><Key>R42</Key><Position" & _
        ">47</Position><Width>30</Width></Column47><Column48 ID=""R43""><Caption>R43</Captio" & _
        "n><DataMember>R43</DataMember><Key>R43</Key><Position>48</Position><Width>30</Widt" & _
        "h></Column48><Column49 ID=""R44""><Caption>R44</Caption><DataMember>R44</DataMembe" & _
        "r><Key>R44</Key><Position>49</Position><Width>30</Width></Column49><Column50 ID=""" & _
        "R45""><Caption>R45</Caption><DataMember>R45</DataMember><Key>R45</Key><Position>50" & _
        "</Position><Width>30</Width></Column50><Column51 ID=""R46""><Caption>R46</Caption>" & _
        "<DataMember>R46</DataMember><Key>R46</Key><Position>51</Position><Width>30</Width>" & _
        "</Column51><Column52 ID=""R47""><Caption>R47</Caption><DataMember>R47</DataMember>" & _
        "<Key>R47</Key><Position>52</Position><Width>30</Width></Column52><Column53 ID=""R4" & _
        "8""><Caption>R48</Caption><DataMember>R48</DataMember><Key>R48</Key><Position>53</P" & _
        "osition><Width>30</Width></Column53><Column54 ID=""R49""><Caption>R49</Caption><Da" & _
        "taMember>R49</DataMember><Key>R49</Key><Position>54</Position><Width>30</Width></C" & _
        "olumn54><Column55 ID=""R50""><Caption>R50</Caption><DataMember>R50</DataMember><Ke" & _
        "y>R50</Key><Position>55</Position><Width>30</Width></Column55><Column56 ID=""Fecha" & _
        "Revision""><Caption>Fecha Revisión</Caption><DataMember>FechaRevision</DataMember>" & _
        "<Key>FechaRevision</Key><Position>56</Position><Width>90</Width></Column56><Colum" & _
        "n57 ID=""NumRev""><Caption>Nº Rev.</Caption><DataMember>NumRev</DataMember><Key>Nu" & _
        "mRev</Key><Position>57</Position><Width>70</Width></Column57></Columns><GroupCond" & _
        "ition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHSeccionOficio"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 6
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(648, 209)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(648, 209)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(202, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(648, 273)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(648, 273)
        '
        'ulDescSeccion
        '
        Me.ulDescSeccion.Location = New System.Drawing.Point(468, 28)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(173, 24)
        Me.ulDescSeccion.TabIndex = 14
        '
        'advIdSeccion
        '
        Me.advIdSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ulDescSeccion)})
        Me.advIdSeccion.EntityName = "RHSeccion"
        Me.advIdSeccion.Location = New System.Drawing.Point(388, 28)
        Me.advIdSeccion.Name = "advIdSeccion"
        Me.advIdSeccion.PrimaryDataFields = "IdSeccion"
        Me.advIdSeccion.SecondaryDataFields = "IdSeccion"
        Me.advIdSeccion.Size = New System.Drawing.Size(72, 23)
        Me.advIdSeccion.TabIndex = 1
        '
        'lblSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(332, 31)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(48, 17)
        Me.lblSeccion.TabIndex = 12
        Me.lblSeccion.Text = "Sección"
        '
        'ulDescEmpresa
        '
        Me.ulDescEmpresa.Location = New System.Drawing.Point(147, 28)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(173, 24)
        Me.ulDescEmpresa.TabIndex = 11
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(7, 31)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(54, 17)
        Me.lblIdEmpresa.TabIndex = 10
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulDescEmpresa)})
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(68, 28)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(72, 23)
        Me.advIdEmpresa.TabIndex = 0
        '
        'CIMapaDeRiesgos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(656, 357)
        Me.EntityName = "RHSeccionOficio"
        Me.Name = "CIMapaDeRiesgos"
        Me.Text = "CIMapaDeRiesgos"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
