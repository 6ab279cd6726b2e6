' Provides a chart panel where the user picks an entity or chart area, then a stored sentence. The
' control runs that sentence and shows the result as Infragistics chart series and in a Janus
' results grid. Combo ValueChanged handlers drive the flow: LoadSentencias fills the sentence
' list, and CambiarSentencia loads the GraphicInfo definition and calls BuildGraphic. BuildGraphic
' executes the sentence through ExpertisApp.ExecuteTask and rebuilds the axes, grid, legend,
' title, options and series. MGraphicInfo holds the current definition and its last DtResult, and
' every step reads or writes it. MBlnCheckParam is raised while CtrlGraphicInfo pushes preset
' values into the combos, so their change handlers skip rebuilding and one BuildGraphic runs at
' the end.
Option Compare Text
#Region "Imports"
Imports Cyrinex.Expertis.Business.General
Imports Infragistics.Windows
Imports Infragistics.Windows.Chart
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
#End Region
Partial Public Class CtrlGrafico

#Region " Campos "
    ''' <summary>
    ''' Designer category under which VerOpciones is grouped in the property grid.
    ''' </summary>
    Public Const AttributeCategory As String = "Graphic-Options"

    ''' <summary>
    ''' Current chart definition, its filter value and its last result table. It stays Nothing until
    ''' a sentence is chosen or CtrlGraphicInfo is assigned. Only BuildGraphic and a few guards
    ''' check it for Nothing; most helpers assume it is set.
    ''' </summary>
    Dim MGraphicInfo As GraphicInfo
    ''' <summary>
    ''' True only while CheckParamFilters copies preset values into the combos. During that time
    ''' CambiarSentencia keeps the passed data, CambiarTipoGrafico and CambiarUDMedida do not
    ''' rebuild, and BuildGraphic does not read the filter input controls.
    ''' </summary>
    Dim MBlnCheckParam As Boolean = False
#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Assigning a GraphicInfo applies it at once: the setter runs CheckParamFilters, which sets
    ''' every combo and draws the chart. Assigning Nothing only clears the field and leaves the
    ''' screen as it is.
    ''' </summary>
    Public Property CtrlGraphicInfo() As GraphicInfo
        Get
            Return MGraphicInfo
        End Get
        Set(ByVal value As GraphicInfo)
            MGraphicInfo = value
            CheckParamFilters()
        End Set
    End Property

    ''' <summary>
    ''' Shows or hides the options frame; reading the property returns the frame's current
    ''' visibility.
    ''' </summary>
    <System.ComponentModel.Category(CtrlGrafico.AttributeCategory)> _
    Public Property VerOpciones() As Boolean
        Get
            Return Me.FrmOpciones.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.FrmOpciones.Visible = Value
        End Set
    End Property
#End Region

#Region " Métodos GUI "

    ''' <summary>
    ''' Binds the chart type, area, style and unit combos. The type and style defaults apply only
    ''' when the combo has no value yet, but the unit is always reset to Miles. Each assignment
    ''' raises that combo's ValueChanged handler.
    ''' </summary>
    Private Sub LoadEnums()

        Me.CmbTipoGrafico.DataSource = EnumData.EnumView("enumTipoGrafico")

        If Length(Me.CmbTipoGrafico.Value) = 0 Then Me.CmbTipoGrafico.Value = CInt(enumTipoGrafico.Barras)

        Me.CmbArea.DataSource = EnumData.EnumView("enumTipoAreaGrafico")

        Dim DtEstilos As DataTable
        DtEstilos = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Graficos.GetGraphicStyles, Nothing)

        Me.CmbEstiloGrafico.DataSource = DtEstilos

        ' The default theme name is used only when no style is selected after binding the style
        ' table.
        If Length(Me.CmbEstiloGrafico.Value) = 0 Then Me.CmbEstiloGrafico.Value = "ThemePark"


        Me.CmbUDMedidas.DataSource = EnumData.EnumView("enumUDMedidaNums")
        Me.CmbUDMedidas.Value = CInt(enumUDMedida.Miles)

    End Sub


    ''' <summary>
    ''' When the ExpertisSAAS parameter is true, the sentence button is hidden; otherwise its
    ''' visibility is left untouched. LoadGraphicOptions later only enables it, so it stays hidden.
    ''' </summary>
    Private Sub LoadParams()
        Dim BlnExpertisSAAS As Boolean
        Dim MBParam As New Parametro

        BlnExpertisSAAS = MBParam.ExpertisSAAS()

        If BlnExpertisSAAS Then
            Me.BtnSentencia.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the entity combo from the entity list returned by Graficos.GetEntitysGraphics.
    ''' </summary>
    Private Sub LoadEntitys()
        Me.CmbEntidad.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Graficos.GetEntitysGraphics, Nothing)
    End Sub

    ''' <summary>
    ''' Refills the sentence combo. If the GraphicInfo has a program alias, the sentences come from
    ''' that alias; when rows are found the method returns and the entity or area choice does not
    ''' narrow the list. Otherwise it builds a filter for custom sentences (TipoRegistro
    ''' Personalizado) by area or by entity. Choosing one of the two clears the other, so only one
    ''' drives the list. An empty StrFiltro leaves the list as it is.
    ''' </summary>
    Private Sub LoadSentencias(ByVal StrFiltro As String, ByVal BlnEntidad As Boolean)
        ' Enc is always True, so the ElseIf branch below is simply the BlnEntidad = True case.
        Dim Enc As Boolean = True

        ' Si están ya informados los datos, los busco por la descripcion de las palabras clave
        If Not MGraphicInfo Is Nothing AndAlso Length(MGraphicInfo.FilterOptions.ProgramAlias) > 0 Then
            Dim DtGraphic As DataTable
            DtGraphic = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Graficos.GetSentencias, MGraphicInfo.FilterOptions.ProgramAlias)
            If Not DtGraphic Is Nothing AndAlso DtGraphic.Rows.Count > 0 Then
                Me.CmbSentencia.DataSource = DtGraphic
                Exit Sub
            Else
                ' No sentences were found for the alias, so the combo is emptied and the code
                ' falls through to the entity or area filter.
                Me.CmbSentencia.DataSource = Nothing
                Me.CmbSentencia.Value = Nothing
                Me.CmbSentencia.Text = String.Empty
            End If
        End If

        ' CStr of an empty combo value gives a zero-length or Nothing string. Len returns 0 for
        ' both, so clearing a combo never triggers a reload.
        If Len(StrFiltro) > 0 Then
            Dim DtGraficos As DataTable
            Dim FilSentencias As Filter
            FilSentencias = New Filter
            ' Filtros por defecto
            FilSentencias.Add("TipoRegistro", FilterOperator.Equal, CInt(enumTipoRegistroGrafico.Personalizado))

            If BlnEntidad = False Then
                ' Si es el filtro de area de Grafico, obtengo las sentencias por ese filtro
                FilSentencias.Add("TipoAreaGrafico", FilterOperator.Equal, CInt(StrFiltro))
                ' Vacío el combo de entidad
                Me.CmbEntidad.Value = Nothing
                ' Clearing the entity raises CmbEntidad_ValueChanged with an empty value; the
                ' length check above then stops that call from reloading again.
                Me.CmbEntidad.Text = String.Empty
            ElseIf BlnEntidad = Enc Then
                ' Si es el filtro de la Entidad del Grafico, obtengo las sentencias por esa entidad
                FilSentencias.Add("Entidad", FilterOperator.Equal, StrFiltro)
                ' A TipoAreaGrafico of -1 means no area, as in CambiarAreaParam. In that case, or
                ' when there is no GraphicInfo, entity searches return only sentences whose area
                ' is null.
                If MGraphicInfo Is Nothing OrElse MGraphicInfo.TipoAreaGrafico = -1 Then
                    FilSentencias.Add(New IsNullFilterItem("TipoAreaGrafico"))
                End If

                ' Vacío el combo de área
                Me.CmbArea.Value = Nothing
                ' Clearing the area raises CmbArea_ValueChanged with an empty value, which does no
                ' further reload.
                Me.CmbArea.Text = String.Empty
            End If

            DtGraficos = (New Graficos).Filter(FilSentencias, Nothing, Nothing)

            If (DtGraficos IsNot Nothing AndAlso DtGraficos.Rows.Count > 0) Then
                Me.CmbSentencia.DataSource = DtGraficos
            Else
                ' Solo subo el filtro de Sentencia
                Me.CmbSentencia.DataSource = Nothing
            End If

            ' The selection is always reset after a reload. The resulting CmbSentencia
            ' ValueChanged reaches CambiarSentencia, which does nothing while the value is empty.
            Me.CmbSentencia.Value = Nothing
            Me.CmbSentencia.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' The order of calls matters. Setting the entity or area combo raises its ValueChanged, and
    ''' LoadSentencias fills the sentence list. Only then can CambiarSentenciaParam look up
    ''' IDGrafico in that list. The type, style and unit follow, and a single BuildGraphic draws the
    ''' chart with the flag still raised.
    ''' </summary>
    Private Sub CheckParamFilters()
        If Not MGraphicInfo Is Nothing Then
            Me.MBlnCheckParam = True
            ' El resto de filtros se seteará en el change del combo de Sentencia
            Me.ChkVerLeyenda.Checked = Me.MGraphicInfo.FilterOptions.VerLeyenda
            Me.ChkVer3D.Checked = Me.MGraphicInfo.FilterOptions.Ver3D
            Me.ChkVerResultados.Checked = Me.MGraphicInfo.FilterOptions.VerResultados

            Me.CambiarEntidadParam()
            Me.CambiarAreaParam()
            Me.CambiarSentenciaParam()
            Me.CambiarTipoGraficoParam()
            Me.CambiarEstiloGraficoParam()
            Me.CambiarUDMedidaParam()

            ' With MBlnCheckParam still True, BuildGraphic keeps the ValorCampoFiltro1 that came
            ' with the GraphicInfo instead of reading the empty input controls.
            Me.BuildGraphic()
            Me.MBlnCheckParam = False
        End If
    End Sub

    ''' <summary>
    ''' Re-raises a WPF chart double-click as GraphicDoubleClick, with this control as the sender
    ''' and empty arguments.
    ''' </summary>
    Private Sub RaiseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        RaiseEvent GraphicDoubleClick(Me, New EventArgs())
    End Sub

    ''' <summary>
    ''' Attached to the WinForms error label. It reports a right-button up at the screen cursor
    ''' position, whatever button the event carried, so listeners get the same shape as from the
    ''' chart.
    ''' </summary>
    Private Sub RaiseMouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent CtrlMgrGraphic_MouseUp(Me, New MouseEventArgs(MouseButtons.Right, 1, Cursor.Position.X, Cursor.Position.Y, 0))
    End Sub

    ''' <summary>
    ''' Same synthesized right-button arguments for the WPF chart's right-button up.
    ''' </summary>
    Private Sub RaiseRightButtonUp(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        RaiseEvent CtrlMgrGraphic_MouseUp(Me, New MouseEventArgs(MouseButtons.Right, 1, Cursor.Position.X, Cursor.Position.Y, 0))
    End Sub

    ''' <summary>
    ''' Runs only when an entity or area and a sentence are both selected. The first selection
    ''' creates the GraphicInfo. Outside parameter loading, later selections reload its definition
    ''' for the chosen ID. If the stored chart type differs from the combo, setting the type and
    ''' unit combos rebuilds through their handlers; otherwise the chart is rebuilt directly. The
    ''' filter controls are laid out afterwards.
    ''' </summary>
    Private Sub CambiarSentencia()

        If Length(Me.CmbEntidad.Value) > 0 OrElse Length(Me.CmbArea.Value) > 0 Then
            If Length(Me.CmbSentencia.Value) > 0 Then
                If MGraphicInfo Is Nothing Then
                    Me.MGraphicInfo = New GraphicInfo(CInt(Me.CmbSentencia.Value), False)
                End If

                If (Not Me.MBlnCheckParam) Then
                    Me.MGraphicInfo.ActualizarDatosGrafico(Me.MGraphicInfo, CInt(Me.CmbSentencia.Value))

                End If

                If Me.CmbTipoGrafico.Value <> Me.MGraphicInfo.TipoGrafico Then
                    ' Actualizo el combo de tipo de grafico => Volver a construir
                    Me.CmbTipoGrafico.Value = CInt(Me.MGraphicInfo.TipoGrafico)
                    Me.CmbUDMedidas.Value = Me.MGraphicInfo.UDMedida
                Else
                    ' Volver a construir
                    Me.BuildGraphic()
                End If

                ' Cargo los combos de filtros
                Me.LoadFiltros()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the single input control that matches TipoCampoFiltro1 and clears and hides the
    ''' others. Logico uses ChkFiltro, Fecha uses ClbFiltro, Numerico and Importe use NtbFiltro,
    ''' FormularioIcono uses AdvFiltro and Texto uses TxtFiltro. Hora and unlisted types leave the
    ''' controls as they were. With no filter sentence or type, every filter control is hidden.
    ''' </summary>
    Private Sub LoadFiltros()
        ' Si hay un campo valor, cargo el control de tipo 
        ' correspopndiente para que el usuario pueda actualizar
        ' los datos
        If Length(Me.MGraphicInfo.SentenciaFiltro1) > 0 AndAlso Length(Me.MGraphicInfo.TipoCampoFiltro1) > 0 Then
            Me.LblFiltro.Visible = True
            Me.LblFiltro.Text = "Filtro Campo: " & Me.MGraphicInfo.CampoFiltro1

            Select Case Me.MGraphicInfo.TipoCampoFiltro1
                Case enumprtTipoParametro.prtTipoLogico
                    Me.ChkFiltro.Checked = False
                    Me.ChkFiltro.Visible = True
                    Me.AdvFiltro.EntityName = String.Empty
                    Me.AdvFiltro.SecondaryDataFields = String.Empty
                    Me.AdvFiltro.Text = String.Empty
                    Me.AdvFiltro.Value = Nothing
                    Me.AdvFiltro.Visible = False
                    Me.TxtFiltro.Text = String.Empty
                    Me.TxtFiltro.Visible = False
                    Me.NtbFiltro.Value = Nothing
                    Me.NtbFiltro.Visible = False
                    Me.ClbFiltro.Value = Nothing
                    Me.ClbFiltro.Visible = False
                Case enumprtTipoParametro.prtTipoFecha
                    Me.ChkFiltro.Checked = False
                    Me.ChkFiltro.Visible = False
                    Me.AdvFiltro.EntityName = String.Empty
                    Me.AdvFiltro.SecondaryDataFields = String.Empty
                    Me.AdvFiltro.Text = String.Empty
                    Me.AdvFiltro.Value = Nothing
                    Me.AdvFiltro.Visible = False
                    Me.AdvFiltro.Value = Nothing
                    Me.AdvFiltro.Visible = False
                    Me.TxtFiltro.Text = String.Empty
                    Me.TxtFiltro.Visible = False
                    Me.NtbFiltro.Value = Nothing
                    Me.NtbFiltro.Visible = False
                    Me.ClbFiltro.Value = Nothing
                    Me.ClbFiltro.Visible = True
                Case enumprtTipoParametro.prtTipoNumerico, _
                    enumprtTipoParametro.prtTipoImporte
                    Me.ChkFiltro.Checked = False
                    Me.ChkFiltro.Visible = False
                    Me.AdvFiltro.EntityName = String.Empty
                    Me.AdvFiltro.SecondaryDataFields = String.Empty
                    Me.AdvFiltro.Text = String.Empty
                    Me.AdvFiltro.Value = Nothing
                    Me.AdvFiltro.Visible = False
                    Me.AdvFiltro.Value = Nothing
                    Me.AdvFiltro.Visible = False
                    Me.TxtFiltro.Text = String.Empty
                    Me.TxtFiltro.Visible = False
                    Me.NtbFiltro.Value = Nothing
                    Me.NtbFiltro.Visible = True
                    ' Importe values are edited as currency, Numerico values as general numbers.
                    If Me.MGraphicInfo.TipoCampoFiltro1 = enumprtTipoParametro.prtTipoImporte Then
                        Me.NtbFiltro.ValueType = Janus.Windows.GridEX.NumericEditValueType.CurrencyTextBox
                    ElseIf Me.MGraphicInfo.TipoCampoFiltro1 = enumprtTipoParametro.prtTipoNumerico Then
                        Me.NtbFiltro.ValueType = Janus.Windows.GridEX.NumericEditValueType.GeneralNumericTextBox
                    End If
                    Me.ClbFiltro.Value = Nothing
                    Me.ClbFiltro.Visible = False
                Case enumprtTipoParametro.prtTipoFormularioIcono
                    Me.ChkFiltro.Checked = False
                    Me.ChkFiltro.Visible = False
                    ' The advanced search looks up EntidadFiltro1 and shows the filter field as a
                    ' secondary field.
                    Me.AdvFiltro.EntityName = MGraphicInfo.EntidadFiltro1
                    Me.AdvFiltro.SecondaryDataFields = Me.MGraphicInfo.CampoFiltro1
                    Me.AdvFiltro.Text = String.Empty
                    Me.AdvFiltro.Value = Nothing
                    Me.AdvFiltro.Visible = False
                    Me.AdvFiltro.Value = Nothing
                    Me.AdvFiltro.Visible = True
                    Me.TxtFiltro.Text = String.Empty
                    Me.TxtFiltro.Visible = False
                    Me.NtbFiltro.Value = Nothing
                    Me.NtbFiltro.Visible = False
                    Me.ClbFiltro.Value = Nothing
                    Me.ClbFiltro.Visible = False
                Case enumprtTipoParametro.prtTipoHora
                Case enumprtTipoParametro.prtTipoTexto
                    Me.ChkFiltro.Checked = False
                    Me.ChkFiltro.Visible = False
                    Me.AdvFiltro.EntityName = String.Empty
                    Me.AdvFiltro.SecondaryDataFields = String.Empty
                    Me.AdvFiltro.Text = String.Empty
                    Me.AdvFiltro.Value = Nothing
                    Me.AdvFiltro.Visible = False
                    Me.AdvFiltro.Value = Nothing
                    Me.AdvFiltro.Visible = False
                    Me.TxtFiltro.Text = String.Empty
                    Me.TxtFiltro.Visible = True
                    Me.NtbFiltro.Value = Nothing
                    Me.NtbFiltro.Visible = False
                    Me.ClbFiltro.Value = Nothing
                    Me.ClbFiltro.Visible = False
                Case Else
            End Select
        Else
            Me.LblFiltro.Visible = False
            Me.ChkFiltro.Checked = False
            Me.ChkFiltro.Visible = False
            Me.AdvFiltro.EntityName = String.Empty
            Me.AdvFiltro.SecondaryDataFields = String.Empty
            Me.AdvFiltro.Text = String.Empty
            Me.AdvFiltro.Value = Nothing
            Me.AdvFiltro.Visible = False
            Me.AdvFiltro.Value = Nothing
            Me.AdvFiltro.Visible = False
            Me.TxtFiltro.Text = String.Empty
            Me.TxtFiltro.Visible = False
            Me.NtbFiltro.Value = Nothing
            Me.NtbFiltro.Visible = False
            Me.ClbFiltro.Value = Nothing
            Me.ClbFiltro.Visible = False
            ' BuildGraphic writes ValorCampoFiltro1 only when a filter sentence exists, so this
            ' clear keeps an older value from being applied.
            MGraphicInfo.ValorCampoFiltro1 = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen type in MGraphicInfo only once an entity or area and a sentence are
    ''' chosen, which is also when CambiarSentencia has created MGraphicInfo. The rebuild is skipped
    ''' during parameter loading.
    ''' </summary>
    Private Sub CambiarTipoGrafico(ByVal IntTipoGrafico As Integer)
        If Length(Me.CmbEntidad.Value) > 0 OrElse Length(Me.CmbArea.Value) > 0 Then
            If Length(Me.CmbSentencia.Value) > 0 Then
                Me.MGraphicInfo.TipoGrafico = CType(IntTipoGrafico, enumTipoGrafico)
                If (Not Me.MBlnCheckParam) Then
                    Me.BuildGraphic()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The style is a theme name applied directly to the chart; no rebuild or query is needed.
    ''' </summary>
    Private Sub CambiarEstiloGráfico(ByVal StrEstilo As String)
        Me.CtrlGraphic.ChartGraphic.Theme = StrEstilo
    End Sub

    ''' <summary>
    ''' Stores the unit in the GraphicInfo. BuildGraphicSQL divides by the combo value itself, so
    ''' the combo and the stored value are kept in step here.
    ''' </summary>
    Private Sub CambiarUDMedida(ByVal IDMedida As Integer)
        If Length(Me.CmbEntidad.Value) > 0 OrElse Length(Me.CmbArea.Value) > 0 Then
            If Length(Me.CmbSentencia.Value) > 0 Then
                Me.MGraphicInfo.UDMedida = IDMedida
                If (Not Me.MBlnCheckParam) Then
                    Me.BuildGraphic()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The legend is Nothing after ClearControls and before the first build, so the toggle is
    ''' ignored then.
    ''' </summary>
    Private Sub CambiarLeyenda(ByVal BlnVerLeyenda As Boolean)
        If Not Me.CtrlGraphic.ChartGraphic.Legend Is Nothing Then
            Me.CtrlGraphic.ChartGraphic.Legend.Visible = BlnVerLeyenda
        End If
    End Sub

    ''' <summary>
    ''' The 3D view is only switched when at least one series is loaded.
    ''' </summary>
    Private Sub Cambiar3D(ByVal BlnVer3D As Boolean)
        If Not Me.CtrlGraphic.ChartGraphic.Series Is Nothing AndAlso Me.CtrlGraphic.ChartGraphic.Series.Count > 0 Then
            Me.CtrlGraphic.ChartGraphic.View3D = BlnVer3D
        End If
    End Sub

    ''' <summary>
    ''' The grid is reloaded before the panel opens. Closing the panel keeps the grid data.
    ''' </summary>
    Private Sub CambiarResultados(ByVal BlnVerResultados As Boolean)
        ' Actualizo la grid de resultados
        If BlnVerResultados Then
            LoadDtResultados()
        End If

        Me.UIPnlResult.Closed = Not BlnVerResultados
    End Sub

    ''' <summary>
    ''' When the GraphicInfo fixes an entity, that entity is selected, which reloads the sentence
    ''' list. The whole entity and area selector is then hidden, so the user cannot change it.
    ''' </summary>
    Private Sub CambiarEntidadParam()
        If Len(Me.MGraphicInfo.Entidad) > 0 Then
            Me.CmbEntidad.Value = Me.MGraphicInfo.Entidad
            Me.CmbEntidad.Enabled = False
            Me.CmbEntidad.Visible = False
            Me.LblEntidad.Visible = False
            Me.CmbArea.Enabled = False
            Me.CmbArea.Visible = False
            Me.LblArea.Visible = False
            Me.LblSeparator.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Any area other than -1 is fixed the same way, and both selectors are hidden.
    ''' </summary>
    Private Sub CambiarAreaParam()
        If Me.MGraphicInfo.TipoAreaGrafico <> -1 Then
            Me.CmbArea.Value = Me.MGraphicInfo.TipoAreaGrafico
            Me.CmbArea.Enabled = False
            Me.CmbArea.Visible = False
            Me.LblArea.Visible = False
            Me.LblSeparator.Visible = False
            Me.CmbEntidad.Enabled = False
            Me.CmbEntidad.Visible = False
            Me.LblEntidad.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' For a nonzero IDGrafico, checks that the sentence is still in the list loaded by the entity
    ''' or area step. If it is missing, the first row's ID and description are written back into the
    ''' GraphicInfo. An empty list leaves the sentence unselected. Without an ID, the first sentence
    ''' of the chosen entity is selected. Either selection raises CambiarSentencia, which keeps the
    ''' passed data because MBlnCheckParam is set.
    ''' </summary>
    Private Sub CambiarSentenciaParam()
        If Length(Me.MGraphicInfo.IDGrafico) > 0 AndAlso Me.MGraphicInfo.IDGrafico <> 0 Then
            ' Compruebo que la sentencia siga existiendo
            Dim Dt As DataTable
            Dt = DirectCast(Me.CmbSentencia.DataSource, DataTable)

            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                Dim Drs As DataRow()

                ' Builds a numeric filter expression such as "IDGrafico = 12" against the bound
                ' table.
                Drs = Dt.Select("IDGrafico = " & Me.MGraphicInfo.IDGrafico)
                If Drs.Length > 0 Then
                    Me.CmbSentencia.Value = Me.MGraphicInfo.IDGrafico
                    Me.CmbSentencia.Text = Me.MGraphicInfo.Descripcion

                Else
                    ' Si no existe la sentencia proporcionada por parámetros, 
                    ' cargo la primera de la lista 
                    Me.MGraphicInfo.IDGrafico = CInt(Dt.Rows(0)("IDGrafico"))
                    Me.MGraphicInfo.Descripcion = CStr(Dt.Rows(0)("Descripcion"))
                    Me.CmbSentencia.Value = Me.MGraphicInfo.IDGrafico
                    Me.CmbSentencia.Text = Me.MGraphicInfo.Descripcion
                End If
            End If


            ' When the preset disables options, the options frame and the results panel are
            ' locked.
            If Not MGraphicInfo.FilterOptions.OptionsEnabled Then
                Me.FrmOpciones.Enabled = False
                Me.UIPnlResult.Enabled = False
            End If
        ElseIf Length(Me.CmbEntidad.Value) > 0 Then
            Me.CmbSentencia.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Pushes the stored chart type into the combo only when a selection exists. Its handler then
    ''' stores the type without rebuilding, because the flag is up.
    ''' </summary>
    Private Sub CambiarTipoGraficoParam()
        If Length(Me.CmbEntidad.Value) > 0 OrElse Length(Me.CmbArea.Value) > 0 Then
            If Length(Me.CmbSentencia.Value) > 0 Then
                Me.CmbTipoGrafico.Value = CInt(Me.MGraphicInfo.TipoGrafico)
            End If
        End If
    End Sub

    Private Sub CambiarEstiloGraficoParam()
        If Length(Me.MGraphicInfo.EstiloGrafico) > 0 Then
            Me.CmbEstiloGrafico.Value = Me.MGraphicInfo.EstiloGrafico
        End If
    End Sub

    ''' <summary>
    ''' Pushes the stored measure unit into the combo when it has a value.
    ''' </summary>
    Private Sub CambiarUDMedidaParam()
        If Length(Me.MGraphicInfo.UDMedida) > 0 Then
            Me.CmbUDMedidas.Value = Me.MGraphicInfo.UDMedida
        End If
    End Sub

    ''' <summary>
    ''' Main drawing pipeline. It reads the filter value from the visible input control, runs the
    ''' sentence, and on an exception shows the error label and returns with the old series still in
    ''' place. On success it removes the error label and rebuilds the axes, grid, legend, title and
    ''' options, then the series by sentence type. The legend must exist before LoadGraphicOptions
    ''' sets its visibility. Sentence types other than MDX and SQL get no new series.
    ''' </summary>
    Public Sub BuildGraphic()

        If Not Me.MGraphicInfo Is Nothing Then

            If Length(Me.MGraphicInfo.SentenciaFiltro1) > 0 AndAlso Not Me.MBlnCheckParam Then
                Dim StrValor As String
                StrValor = String.Empty
                ' Obtengo el valor del filtro para aplicarlo a la sentencia
                Select Case Me.MGraphicInfo.TipoCampoFiltro1
                    Case enumprtTipoParametro.prtTipoLogico
                        ' A boolean filter is passed as its string form, "True" or "False".
                        StrValor = CStr(Me.ChkFiltro.Checked)
                    Case enumprtTipoParametro.prtTipoFecha
                        StrValor = CStr(Me.ClbFiltro.Value)
                    Case enumprtTipoParametro.prtTipoImporte, enumprtTipoParametro.prtTipoNumerico
                        StrValor = CStr(Me.NtbFiltro.Value)
                    Case enumprtTipoParametro.prtTipoFormularioIcono
                        StrValor = CStr(Me.AdvFiltro.Value)
                    Case enumprtTipoParametro.prtTipoTexto
                        StrValor = Me.TxtFiltro.Text
                    Case Else
                End Select

                Me.MGraphicInfo.ValorCampoFiltro1 = StrValor
            End If

            Try
                Me.MGraphicInfo.DtResult = ExpertisApp.ExecuteTask(Of GraphicInfo, DataTable)(AddressOf Graficos.EjecutarSentencia, Me.MGraphicInfo)
            Catch ex As Exception
                ' The label is only created when it is absent, so a second failure in a row keeps
                ' the first message.
                BuildLblError(ex.Message)
                Exit Sub
            End Try

            ' Reached only after a successful run, so any earlier error overlay is removed.
            CheckLblError()
            LoadGraphicAxes()
            LoadDtResultados()
            LoadGraphicLegend()
            LoadGraphicTitle()
            LoadGraphicOptions()

            Select Case Me.MGraphicInfo.TipoSentencia
                Case enumTipoSentencia.Instruccionmdx
                    BuildGraphicMDX()
                Case enumTipoSentencia.Instruccinsql
                    BuildGraphicSQL()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Draws an MDX result. The first column name is split on "." and the last column whose name
    ''' starts with that first part becomes the label column. Every later column becomes one series
    ''' with one point per row. For example, with columns "[T].[Año]", "[T].[Mes]" and
    ''' "[M].[Ventas]", column 1 labels the points and only column 2 is plotted. No unit divisor is
    ''' applied on this path.
    ''' </summary>
    Private Sub BuildGraphicMDX()
        Dim VectorMDx() As String
        Dim IntFila As Integer = CInt(New Integer)

        If Not Me.MGraphicInfo.DtResult Is Nothing AndAlso Me.MGraphicInfo.DtResult.Rows.Count > 0 Then
            Dim DtResult As DataTable
            Dim StrTituloEjesX As String
            Dim IntColEjeX As Integer = CInt(New Integer)
            Dim AnimationScene As Animation

            ' Título del eje X
            DtResult = Me.MGraphicInfo.DtResult
            StrTituloEjesX = DtResult.Columns(0).ColumnName

            VectorMDx = StrTituloEjesX.Split(CChar("."))
            IntColEjeX = 0
            For IntFila = 1 To DtResult.Columns.Count - 1
                If DtResult.Columns(IntFila).ColumnName.StartsWith(VectorMDx(0)) Then
                    IntColEjeX = IntFila
                End If
            Next

            ' Cargo las series
            Me.CtrlGraphic.ChartGraphic.Series.Clear()

            For IntFila = IntColEjeX + 1 To DtResult.Columns.Count - 1
                Dim Serie As Series
                Dim Punto As DataPoint
                Dim Fila As DataRow

                Serie = New Series
                Serie.ChartType = Me.MGraphicInfo.TipoGrafico
                If Me.MGraphicInfo.TipoGrafico = Business.BusinessEnum.enumTipoGrafico.Pastel Then
                    ' Pie charts merge small slices into one group.
                    Serie.ChartParameters.Add(ChartParameterType.GroupSmallSlices, True)
                End If
                Serie.Marker = New Chart.Marker()
                Serie.Marker.MarkerSize = 0.15
                Serie.Marker.Type = Chart.MarkerType.Circle
                AnimationScene = New Infragistics.Windows.Chart.Animation
                ' The series animate from 1 s for 2 s, after the axes' 0–1 s animation in
                ' LoadGraphicAxes.
                AnimationScene.BeginTime = New TimeSpan(0, 0, 1)
                AnimationScene.AccelerationRatio = 1.0
                AnimationScene.Duration = New System.Windows.Duration(New TimeSpan(0, 0, 2))
                Serie.Animation = AnimationScene

                ' Select() with no filter returns all rows, so points keep the table's row order.
                For Each Fila In DtResult.Select
                    Punto = New DataPoint()
                    Punto.Label = CStr(Fila(IntColEjeX))
                    Punto.Value = CDbl(Fila(DtResult.Columns(IntFila).ColumnName))
                    Serie.DataPoints.Add(Punto)
                Next

                Me.CtrlGraphic.ChartGraphic.Series.Add(Serie)
            Next
            Me.CtrlGraphic.ChartGraphic.Visibility = System.Windows.Visibility.Visible
        Else
            Me.CtrlGraphic.ChartGraphic.Visibility = System.Windows.Visibility.Hidden
        End If
    End Sub

    ''' <summary>
    ''' Draws a SQL result. Column 0 gives the point labels, and each later column becomes a series
    ''' named after its column in upper case. A result with only one column draws no series.
    ''' </summary>
    Public Sub BuildGraphicSQL()
        Dim IntFila As Integer = CInt(New Integer)

        If Not Me.MGraphicInfo.DtResult Is Nothing AndAlso Me.MGraphicInfo.DtResult.Rows.Count > 0 Then
            Dim DtResult As DataTable
            Dim IntColEjeX As Integer = CInt(New Integer)

            ' Título del eje X
            DtResult = Me.MGraphicInfo.DtResult
            IntColEjeX = 0

            ' Cargo las series
            'Al menos debe haber dos columnas: la 1ª es la descripcion, la 2ª tiene que ser un valor numérico 
            Me.CtrlGraphic.ChartGraphic.Series.Clear()

            For IntFila = IntColEjeX + 1 To DtResult.Columns.Count - 1
                Dim Serie As Series
                Dim Punto As DataPoint
                Dim Fila As DataRow
                Dim Animacion As Animation
                Dim IntUDMedida As Integer

                Serie = New Series
                Serie.ChartType = Me.MGraphicInfo.TipoGrafico
                If Me.MGraphicInfo.TipoGrafico = Business.BusinessEnum.enumTipoGrafico.Pastel Then
                    Serie.ChartParameters.Add(ChartParameterType.GroupSmallSlices, True)
                End If
                Serie.Marker = New Chart.Marker()
                Serie.Marker.MarkerSize = 0.15
                Serie.Marker.Type = Chart.MarkerType.Circle
                Serie.Label = DtResult.Columns(IntFila).ColumnName.ToUpper
                Animacion = New Infragistics.Windows.Chart.Animation
                Animacion.BeginTime = New TimeSpan(0, 0, 1)
                Animacion.AccelerationRatio = 1.0
                Animacion.Duration = New System.Windows.Duration(New TimeSpan(0, 0, 2))
                Serie.Animation = Animacion

                For Each Fila In DtResult.Select
                    Punto = New DataPoint()
                    Punto.Label = CStr(Nz(Fila(0), ""))
                    ' Si la unidad de medida tiene un divisor, lo aplico en el Punto. 
                    ' El valor real se verá en el Tooltip
                    IntUDMedida = 0

                    ' Only Decimal and Integer cells get the unit divisor. DBNull, Double, Long
                    ' and other cell types take the else branch, and Nz turns null into 0.
                    If CType(Fila(DtResult.Columns(IntFila).ColumnName), Object).GetType Is GetType(Decimal) OrElse CType(Fila(DtResult.Columns(IntFila).ColumnName), Object).GetType Is GetType(Integer) Then
                        IntUDMedida = CInt(Me.CmbUDMedidas.Value)
                    End If

                    If IntUDMedida <> 0 Then
                        ' For example, 1234567 with a unit value of 1000 plots 1234.57. Math.Round
                        ' rounds midpoints to even by default.
                        Punto.Value = CDbl(Math.Round((Fila(DtResult.Columns(IntFila).ColumnName) / IntUDMedida), 2))
                    Else
                        Punto.Value = CDbl(Nz(Fila(DtResult.Columns(IntFila).ColumnName), 0))
                    End If
                    Serie.DataPoints.Add(Punto)
                Next

                Me.CtrlGraphic.ChartGraphic.Series.Add(Serie)
            Next
            Me.CtrlGraphic.ChartGraphic.Visibility = System.Windows.Visibility.Visible
        Else
            Me.CtrlGraphic.ChartGraphic.Visibility = System.Windows.Visibility.Hidden
        End If
    End Sub

    ''' <summary>
    ''' Both primary axes are recreated on every build, each with one default stripe and a
    ''' one-second animation starting at once.
    ''' </summary>
    Private Sub LoadGraphicAxes()
        Me.CtrlGraphic.ChartGraphic.Axes.Clear()

        ' Proporcionar configuración a ambos ejes antes de añadirlos al gráfico
        Dim AxisX As New Infragistics.Windows.Chart.Axis
        AxisX.AxisType = AxisType.PrimaryX
        Dim AnimationX As New Infragistics.Windows.Chart.Animation
        AnimationX.BeginTime = New TimeSpan(0, 0, 0)
        AnimationX.Duration = New System.Windows.Duration(New TimeSpan(0, 0, 1))

        AxisX.Stripes.Add(New Infragistics.Windows.Chart.Stripe())

        AxisX.Animation = AnimationX
        Me.CtrlGraphic.ChartGraphic.Axes.Add(AxisX)

        Dim AxisY As New Infragistics.Windows.Chart.Axis
        AxisY.AxisType = AxisType.PrimaryY
        Dim AnimationY As New Infragistics.Windows.Chart.Animation
        AnimationY.BeginTime = New TimeSpan(0, 0, 0)
        AnimationY.Duration = New System.Windows.Duration(New TimeSpan(0, 0, 1))

        AxisY.Stripes.Add(New Infragistics.Windows.Chart.Stripe())

        AxisY.Animation = AnimationY
        Me.CtrlGraphic.ChartGraphic.Axes.Add(AxisY)
    End Sub

    ''' <summary>
    ''' The caption text is the sentence combo's display text, so it follows the current selection.
    ''' </summary>
    Private Sub LoadGraphicTitle()
        Me.CtrlGraphic.ChartGraphic.Caption = Nothing
        Me.CtrlGraphic.ChartGraphic.Caption = New Infragistics.Windows.Chart.Caption()
        Me.CtrlGraphic.ChartGraphic.Caption.Name = "Titulo"
        Me.CtrlGraphic.ChartGraphic.Caption.Text = Me.CmbSentencia.Text
        Me.CtrlGraphic.ChartGraphic.Caption.FontSize = 24
        Me.CtrlGraphic.ChartGraphic.Caption.FontStyle = System.Windows.FontStyles.Italic
        Me.CtrlGraphic.ChartGraphic.Caption.FontFamily = New System.Windows.Media.FontFamily("Georgia")
    End Sub

    ''' <summary>
    ''' The legend is replaced on every build, and its visibility follows the legend checkbox.
    ''' </summary>
    Private Sub LoadGraphicLegend()

        Me.CtrlGraphic.ChartGraphic.Legend = Nothing
        Me.CtrlGraphic.ChartGraphic.Legend = New Infragistics.Windows.Chart.Legend
        Me.CtrlGraphic.ChartGraphic.Legend.Name = "Leyenda"
        Me.CtrlGraphic.ChartGraphic.Legend.Visible = Me.ChkVerLeyenda.Checked

        Me.CtrlGraphic.ChartGraphic.Legend.UpdateLayout()
    End Sub

    ''' <summary>
    ''' Re-enables the checkboxes and sentence button that ClearControls disabled, and applies the
    ''' current checkbox states to the new legend, results panel and 3D view.
    ''' </summary>
    Private Sub LoadGraphicOptions()
        Me.ChkVerLeyenda.Enabled = True
        Me.ChkVer3D.Enabled = True
        Me.ChkVerResultados.Enabled = True
        Me.BtnSentencia.Enabled = True

        ' Leyenda
        Me.CtrlGraphic.ChartGraphic.Legend.Visible = Me.ChkVerLeyenda.Checked
        ' Resultados
        Me.UIPnlResult.Closed = Not Me.ChkVerResultados.Checked
        ' Efecto 3D
        Me.CtrlGraphic.ChartGraphic.View3D = Me.ChkVer3D.Checked
    End Sub

    ''' <summary>
    ''' Rebuilds the grid columns from the result, each as a text column, before binding. An empty
    ''' or missing result leaves the grid with no columns.
    ''' </summary>
    Private Sub LoadDtResultados()
        Dim Columna As DataColumn

        Me.GrdResultados.DataSource = Nothing

        ' Vacío la GridEX
        Me.GrdResultados.Columns.Clear()

        If Not MGraphicInfo.DtResult Is Nothing AndAlso Me.MGraphicInfo.DtResult.Rows.Count > 0 Then
            For Each Columna In Me.MGraphicInfo.DtResult.Columns
                Me.GrdResultados.Columns.Add(Columna.ColumnName, Janus.Windows.GridEX.ColumnType.Text)
            Next

            Me.GrdResultados.DataSource = Me.MGraphicInfo.DtResult
        End If
    End Sub

    ''' <summary>
    ''' Runs the current sentence text again. The lower-case copy is scanned for the substrings
    ''' update, insert, delete, drop, execute and alter anywhere in the text, so a column name
    ''' containing one of them is also refused. Otherwise the unchanged text is stored and the chart
    ''' and grid are rebuilt.
    ''' </summary>
    Private Sub VerSentencia()
        Dim StrSentenciaAtw As String
        Dim StrSentenciaMod As String
        Dim StrSentencia As String

        StrSentencia = Me.MGraphicInfo.Sentencia
        If ClsConsultaGrafico.ProcesarTextoSentencia(StrSentencia) Then
            StrSentenciaMod = StrSentencia.ToLower()

            StrSentenciaAtw = StrSentencia

            If StrSentenciaMod.IndexOf("update") <> -1 OrElse StrSentenciaMod.IndexOf("insert") <> -1 OrElse StrSentenciaMod.IndexOf("delete") <> -1 OrElse StrSentenciaMod.IndexOf("drop") <> -1 OrElse StrSentenciaMod.IndexOf("execute") <> -1 OrElse StrSentenciaMod.IndexOf("alter") <> -1 Then
                ExpertisApp.GenerateMessage("No se pueden insertar instrucciones Insert o Update o Delete en el campo de Sentencia", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' The original-case text is stored back, not the lower-case copy used for the
                ' scan.
                Me.MGraphicInfo.Sentencia = StrSentenciaAtw
                Me.BuildGraphic()
                LoadDtResultados()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the entity, sentence, type and unit combos, which raises their change handlers. With
    ''' the sentence empty, CambiarSentencia does nothing. The area combo is not cleared. The chart,
    ''' legend, caption and grid are emptied, and the option checks stay disabled until the next
    ''' build.
    ''' </summary>
    Public Sub ClearControls()
        Me.CmbEntidad.Text = String.Empty
        Me.CmbEntidad.Value = Nothing
        Me.CmbSentencia.Text = String.Empty
        Me.CmbSentencia.Value = Nothing
        Me.CmbTipoGrafico.Value = CInt(enumTipoGrafico.Ninguno)
        Me.CmbUDMedidas.Value = CInt(enumUDMedida.Miles)

        ' Vacío el gráfico
        Me.CtrlGraphic.ChartGraphic.Series.Clear()
        ' Leaving the legend as Nothing is why CambiarLeyenda checks for it.
        Me.CtrlGraphic.ChartGraphic.Legend = Nothing
        Me.CtrlGraphic.ChartGraphic.Caption = Nothing

        ' Vacío los checks
        Me.ChkVer3D.Enabled = False
        Me.ChkVerLeyenda.Enabled = False
        Me.ChkVerResultados.Enabled = False

        ' Vacío la GridEX
        Me.GrdResultados.DataSource = Nothing
        Me.GrdResultados.Columns.Clear()

        ' Deshabilito el botón de ver sentencia
        Me.BtnSentencia.Enabled = False
    End Sub

    ''' <summary>
    ''' Overlays an error label docked over the chart frame. It is found by the key "LblError",
    ''' which CheckLblError uses to remove it. Its MouseUp is forwarded so the context menu still
    ''' works over it, and the results panel is closed.
    ''' </summary>
    Private Sub BuildLblError(ByVal StrError As String)
        ' Si no existe la etiqueta de error, la creo
        If Not Me.FrmGraphic.Controls.ContainsKey("LblError") Then
            Dim LblError As Expertis.Engine.UI.Label
            LblError = New Expertis.Engine.UI.Label()
            LblError.Name = "LblError"
            ' A CR+LF pair puts the exception message on its own line under the fixed text.
            LblError.Text = "No se puede representar el gráfico." & Chr(13) & Chr(10) & StrError
            LblError.AutoSize = False
            Me.FrmGraphic.Controls.Add(LblError)
            Dim Fuente As System.Drawing.Font
            Fuente = New System.Drawing.Font("Verdana", 12, System.Drawing.FontStyle.Italic)
            LblError.Font = Fuente
            LblError.ForeColor = Color.DodgerBlue
            LblError.TextAlign = ContentAlignment.MiddleCenter
            LblError.Dock = DockStyle.Fill
            LblError.BringToFront()
            LblError.Show()
            AddHandler LblError.MouseUp, AddressOf RaiseMouseUp
            Me.UIPnlResult.Closed = True
        End If
    End Sub

    ''' <summary>
    ''' Removes the overlay, detaches its MouseUp forwarding, and disposes the label and the font
    ''' created for it.
    ''' </summary>
    Private Sub CheckLblError()
        If Me.FrmGraphic.Controls.ContainsKey("LblError") Then
            Dim LblError As Control = Me.FrmGraphic.Controls("LblError")
            Dim Fuente As System.Drawing.Font = LblError.Font
            Me.FrmGraphic.Controls.RemoveByKey("LblError")
            RemoveHandler LblError.MouseUp, AddressOf RaiseMouseUp
            LblError.Dispose()
            Fuente.Dispose()
        End If
    End Sub

#End Region

#Region " Eventos "

    ''' <summary>
    ''' Skipped in the designer because every step calls application services. The sentence list is
    ''' filtered by entity when one is already selected, otherwise by area. The WPF chart mouse
    ''' events attached here are detached in CtrlGrafico_Disposed.
    ''' </summary>
    Private Sub CtrlGrafico_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then
            LoadEnums()
            LoadEntitys()
            LoadParams()

            ' Si hay Entidad configurada o el usuario seleccionó una anterior, no cambio el valor
            ' y cargo las sentencias
            If Length(Me.CmbEntidad.Value) > 0 Then
                LoadSentencias(CStr(Me.CmbEntidad.Value), True)
            Else
                LoadSentencias(CStr(Me.CmbArea.Value), False)
            End If

            ' Subscripción al evento DoubleClick del control maestro
            AddHandler Me.CtrlGraphic.ChartGraphic.MouseDoubleClick, AddressOf RaiseDoubleClick

            ' Subscripción al evento MouseUp del control maestro
            AddHandler Me.CtrlGraphic.ChartGraphic.MouseRightButtonUp, AddressOf RaiseRightButtonUp
        End If
    End Sub

    ''' <summary>
    ''' Detaches the same two handlers that the Load event attached.
    ''' </summary>
    Private Sub CtrlGrafico_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Des-subscripción al evento DoubleClick del control maestro
        RemoveHandler Me.CtrlGraphic.ChartGraphic.MouseDoubleClick, AddressOf RaiseDoubleClick

        ' Des-subscripción al evento MouseUp del control maestro
        RemoveHandler Me.CtrlGraphic.ChartGraphic.MouseRightButtonUp, AddressOf RaiseRightButtonUp
    End Sub

    Private Sub BtnSentencia_Click(sender As System.Object, e As System.EventArgs) Handles BtnSentencia.Click
        ' Genero directamente el gráfico y cargo el grid de resultados
        Me.VerSentencia()
    End Sub

    Private Sub ChkVerResultados_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkVerResultados.CheckedChanged
        CambiarResultados(Me.ChkVerResultados.Checked)
    End Sub

    Private Sub ChkVer3D_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkVer3D.CheckedChanged
        Cambiar3D(Me.ChkVer3D.Checked)
    End Sub

    Private Sub ChkVerLeyenda_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkVerLeyenda.CheckedChanged
        CambiarLeyenda(Me.ChkVerLeyenda.Checked)
    End Sub

    Private Sub CmbEntidad_ValueChanged(sender As System.Object, e As System.EventArgs) Handles CmbEntidad.ValueChanged
        ' Recargo la lista de sentencias dejando el valor vacío
        LoadSentencias(CStr(Me.CmbEntidad.Value), True)
    End Sub

    Private Sub CmbArea_ValueChanged(sender As System.Object, e As System.EventArgs) Handles CmbArea.ValueChanged
        ' Recargo la lista de sentencias dejando el valor vacío
        LoadSentencias(CStr(Me.CmbArea.Value), False)
    End Sub

    ''' <summary>
    ''' Changing the sentence is the main trigger for loading a definition and redrawing.
    ''' </summary>
    Private Sub CmbSentencia_ValueChanged(sender As System.Object, e As System.EventArgs) Handles CmbSentencia.ValueChanged
        CambiarSentencia()
    End Sub

    Private Sub CmbTipoGrafico_ValueChanged(sender As System.Object, e As System.EventArgs) Handles CmbTipoGrafico.ValueChanged
        CambiarTipoGrafico(CInt(Me.CmbTipoGrafico.Value))
    End Sub

    Private Sub CmbEstiloGrafico_ValueChanged(sender As System.Object, e As System.EventArgs) Handles CmbEstiloGrafico.ValueChanged
        Me.CambiarEstiloGráfico(CStr(Me.CmbEstiloGrafico.Value))
    End Sub

    Private Sub CmbUDMedidas_ValueChanged(sender As System.Object, e As System.EventArgs) Handles CmbUDMedidas.ValueChanged
        CambiarUDMedida(CInt(Me.CmbUDMedidas.Value))
    End Sub

    ''' <summary>
    ''' Unchecks the results box when the user closes the panel, so the checkbox matches. Under
    ''' Option Compare Text the panel name comparison ignores case.
    ''' </summary>
    Private Sub UiPanelManager1_PanelClosedChanged(sender As System.Object, e As Janus.Windows.UI.Dock.PanelActionEventArgs) Handles UiPanelManager1.PanelClosedChanged
        If e.Panel.Name = "UIPnlResult" AndAlso e.Panel.Closed Then
            Me.ChkVerResultados.Checked = False
        End If
    End Sub

#End Region

#Region " Eventos definidos "
    ''' <summary>
    ''' Raised with this control as the sender when the chart is double-clicked.
    ''' </summary>
    Public Event GraphicDoubleClick(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Carries synthesized right-button arguments at the screen cursor position from the chart or
    ''' the error label.
    ''' </summary>
    Public Event CtrlMgrGraphic_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)

    ''' <summary>
    ''' Passes the original sender and arguments through unchanged, unlike RaiseDoubleClick.
    ''' </summary>
    Private Sub ChartGraphic_DoubleClick(sender As Object, e As EventArgs)
        RaiseEvent GraphicDoubleClick(sender, e)
    End Sub


    ''' <summary>
    ''' Passes the original sender and mouse arguments through as CtrlMgrGraphic_MouseUp, without
    ''' synthesizing them.
    ''' </summary>
    Private Sub ChartGraphic_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent CtrlMgrGraphic_MouseUp(sender, e)
    End Sub

#End Region

End Class
