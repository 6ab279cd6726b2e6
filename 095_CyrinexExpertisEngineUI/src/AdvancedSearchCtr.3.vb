Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Data
Imports Janus.Windows.CalendarCombo
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI
Imports Janus.Windows.UI.CommandBars

Partial Public Class AdvancedSearchCtr
    Inherits System.Windows.Forms.UserControl


#Region "Utils y Special Characters"

    Private Sub TraslateCommands()
        eleShowFilter.Text = ExpertisApp.Traslate("Mostrar caja de criterios de selección")
        ' Tooltips copy the translated text so both stay in the same language.
        eleShowFilter.ToolTipText = eleShowFilter.Text
        eleGroup.Text = ExpertisApp.Traslate("Mostrar caja agrupación")
        eleGroup.ToolTipText = eleGroup.Text
        eleCard.Text = ExpertisApp.Traslate("Mostrar registros en ficha")
        eleCard.ToolTipText = eleCard.Text
        eleProperties.Text = ExpertisApp.Traslate("Abrir caja de propiedades")
        eleProperties.ToolTipText = eleProperties.Text
        eleFilter.Text = ExpertisApp.Traslate("Filtrar")
        eleFilter.ToolTipText = eleFilter.Text
        eleErase.Text = ExpertisApp.Traslate("Borrar criterios de selección")
        eleErase.ToolTipText = eleErase.Text
        elePrint.Text = ExpertisApp.Traslate("Imprimir")
        elePrint.ToolTipText = elePrint.Text
        eleExport.Text = ExpertisApp.Traslate("Exportar")
        eleExport.ToolTipText = eleExport.Text
        eleExportExcel.Text = ExpertisApp.Traslate("Exportar a Excel sin formato")
        eleExportExcelFormat1.Text = ExpertisApp.Traslate("Exportar a Excel con formato")
        eleAlwaysOnTop.Text = ExpertisApp.Traslate("Siempre en el tope")
        ' This command translates its current text rather than a fixed literal, so the result
        ' depends on what the text already holds.
        eleShowConfiguration.Text = ExpertisApp.Traslate(eleShowConfiguration.Text)
    End Sub
#End Region

#Region "Métodos públicos"

    ''' <summary>
    '''  Abre los controles de filtrado con la configuración inicial del control.
    ''' </summary>
    Public Sub Open()
        'InitFilterControls abre los datos con la configuración básica
        Me.InitFilterControls()
        Me.eleClose.Visible = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    '''  Función que convierte una clave de un registro en un filtro
    ''' </summary>
    ''' <param name="data">Resultados con el Registro a convertir</param>
    ''' <returns> Filtro </returns>
    ''' <remarks> </remarks>
    Private Function KeyToFilter(ByRef data As DataRow) As Filter
        Dim vltFilter As New Filter
        Dim ltAsField As AdvancedSearchField

        ' A Nothing row returns Nothing rather than an empty filter.
        If data Is Nothing Then Exit Function
        If AdvSearchInfo IsNot Nothing Then
            For Each ltAsField In Me.mAdvSearchInfo.Values
                ' One equality per key column, with the value taken from the row; with no key
                ' fields the filter stays empty.
                If ltAsField.IsPk Then
                    vltFilter.Add(ltAsField.ColumnName, data(ltAsField.ColumnName))
                End If

            Next
        End If
        Return vltFilter
    End Function

    ''' <summary>
    ''' 1-Este método recibe un valor a buscar y un campo a buscar, ejecuta el método GetFilterResults.
    ''' 2-Si no se obtiene ningún registro dispara el evento NotInList.
    ''' El evento devuelve un argumento de tipo NotInListEventArgs con la propiedad Cancel para que sea tenida
    ''' en cuenta por la capa que utilice este método.
    ''' </summary>
    ''' <param name="varValueToFind">Valor por el que se va a buscar</param>
    ''' <param name="strFindField">Campo por el que se va a buscar</param>
    ''' <param name="Cancel">Propiedad Cancel del evento NotInList</param>
    ''' <param name="defaultCancel">Valor de la propiedad Cancel por defecto del evento NotInList</param>
    ''' <remarks>
    ''' Si el campo por el que se va a buscar no se encuentra definido en el AdvSearchInfo
    ''' se devuelve Nothing.
    ''' </remarks>
    Public Function FindValue(ByVal varValueToFind As Object, ByVal strFindField As String, ByRef Cancel As Boolean,
                              ByVal defaultCancel As Boolean) As DataTable
        If varValueToFind Is Nothing OrElse strFindField Is Nothing OrElse strFindField.Length = 0 Then Return Nothing

        Dim ltfltFilter As New Filter
        Dim ltNotInList As NotInListEventArgs
        ' Rebuilds the predefined filter and raises SetPredefinedFilter before every lookup,
        ' so the value is only found among rows the predefined filter allows.
        Me.SetPredefinedFilterCriteria()

        If Me.mfltFilter IsNot Nothing AndAlso Me.mfltFilter.Count <> 0 Then
            'Se añade el filtro predefinido
            ltfltFilter.Add(Me.mfltFilter)
        End If

        ' Si no es un campo de la vista no se busca
        If Not Me.AdvSearchInfo.ContainsKey(strFindField) Then Return Nothing

        ' Reached only for a field known to AdvSearchInfo; an unknown field has already
        ' returned Nothing, after the predefined-filter event fired.
        ltfltFilter.Add(strFindField, varValueToFind)

        ' All columns are fetched and stored as the selection, so SelectedRow holds the lookup
        ' result even when NotInList cancels it.
        Me.mrstSelectedRow = Me.GetFilterResults(ltfltFilter, True)

        ltNotInList = New NotInListEventArgs
        ' NotInList is raised only for an empty table. A Nothing result raises nothing and
        ' leaves Cancel as the caller passed it.
        If Not Me.mrstSelectedRow Is Nothing AndAlso mrstSelectedRow.Rows.Count = 0 Then
            ' The handler starts from defaultCancel and may change it; its final value is
            ' copied back to the caller's Cancel.
            ltNotInList.Cancel = defaultCancel
            ltNotInList.Value = varValueToFind
            Me.OnNotInList(ltNotInList)
            Cancel = ltNotInList.Cancel
        End If

        ' When the handler leaves Cancel True, the function returns Nothing and
        ' SelectionChanged is not raised.
        If Not ltNotInList.Cancel Then
            Me.OnSelectionChanged(New AdvSearchSelectionChangedEventArgs(Me.mrstSelectedRow))

            Return Me.mrstSelectedRow
        End If
    End Function

    ''' <summary>
    ''' Este método recibe un valor a buscar y un campo a buscar, ejecuta el método GetFilterResults de forma
    ''' que si se obtiene algún registro lo devuelve, en caso contrario disparará el evento NotInList.
    ''' </summary>
    ''' <param name="varValueToFind">Valor por el que se va a buscar</param>
    ''' <param name="strFindField">Campo por el que se va a buscar</param>
    ''' <returns>Resultados de la búsqueda</returns>
    ''' <remarks>
    ''' Internamente llamamos al método FindValue con los parámetros
    ''' varValueToFind, strFindField, Cancel = False y defaultCancel = False
    ''' </remarks>
    Public Function FindValue(ByVal varValueToFind As Object, ByVal strFindField As String) As DataTable
        ' Cancel is local, so the handler's choice is not passed back. A value that is not
        ' found still returns the empty table unless the handler cancels.
        Dim Cancel As Boolean = False
        Return Me.FindValue(varValueToFind, strFindField, Cancel, False)
    End Function

    ''' <summary>
    ''' Este método devolverá la descripción de una tabla asociada a una columna de la tabla principal.
    ''' </summary>
    ''' <param name="varValueToFind">Valor por el que se ha buscado</param>
    ''' <param name="strFindField">Campo por el que se ha buscado</param>
    ''' <returns>Valor de la descripción según la llamada utilizada</returns>
    ''' <remarks>
    ''' Este método ejecuta FindValue y, si el primer registro contiene la columna indicada en
    ''' DescriptionField, devuelve su valor. En caso contrario se devuelve el valor buscado.
    ''' </remarks>
    Public Function FindDescription(ByVal varValueToFind As Object, ByVal strFindField As String) As Object
        Dim dt As DataTable

        ' An empty or Nothing value, or no DescriptionField configured, skips the lookup and
        ' returns the value itself.
        If Len(Me.AdvSearchInfo.DescriptionField) > 0 AndAlso Len(varValueToFind) > 0 Then

            ' This goes through FindValue, so it can raise NotInList and SelectionChanged and
            ' it replaces SelectedRow.
            dt = FindValue(varValueToFind, strFindField)

            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ' Only the first matching row is read. With no match or no description column
                ' the searched value comes back unchanged, e.g. 'A1' returns 'A1'.
                If dt.Columns.Contains(Me.AdvSearchInfo.DescriptionField) Then
                    Return dt.Rows(0).Item(Me.AdvSearchInfo.DescriptionField)
                End If
            End If
        End If

        Return varValueToFind
    End Function


#End Region

#Region "Properiedades públicas"

    ''' <summary>
    ''' Propiedad que define el modo de comportamiento del control: DynamicFilter o AdvancedSearh.
    ''' En DynamicFilter el grid de resultados no se muestra.
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.DefaultValue(GetType(AdvSearchBehaviourMode), "AdvancedSearh")>
    Public Property BehaviourMode As AdvSearchBehaviourMode

        Get
            Return mBehaviourMode
        End Get

        Set(value As AdvSearchBehaviourMode)
            ' The field is assigned first because the check below reads the property back.
            mBehaviourMode = value
            ' Layout and command visibility change immediately; any mode other than
            ' AdvancedSearh gets the filter wording below.
            ShowHiddeCommands(value)
            If BehaviourMode = Cyrinex.Expertis.Engine.AdvSearchBehaviourMode.AdvancedSearh Then
                eleSaveCurrentDynamicFilter.Text = ExpertisApp.Traslate("Guardar Búsqueda")
                eleSaveCurrentDynamicFilterAS.Text = ExpertisApp.Traslate("Guardar Búsqueda Como")
                eleNewDynamicFilter.Text = ExpertisApp.Traslate("Nueva Búsqueda")
                eleRemoveDynamicFilter.Text = ExpertisApp.Traslate("Eliminar Búsqueda")
            Else
                eleSaveCurrentDynamicFilter.Text = ExpertisApp.Traslate("Guardar Filtro")
                eleSaveCurrentDynamicFilterAS.Text = ExpertisApp.Traslate("Guardar Filtro Como")
                eleNewDynamicFilter.Text = ExpertisApp.Traslate("Nuevo Filtro")
                eleRemoveDynamicFilter.Text = ExpertisApp.Traslate("Eliminar Filtro")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Oculta los menús en modo DynamicFiter
    ''' </summary>
    ''' <param name="behaviour">Modo de funcionamiento</param>
    ''' <remarks></remarks>
    Private Sub ShowHiddeCommands(behaviour As Cyrinex.Expertis.Engine.AdvSearchBehaviourMode)

        Select Case behaviour
            Case Cyrinex.Expertis.Engine.AdvSearchBehaviourMode.AdvancedSearh
                mFolderName = ExpertisApp.AdvancedSearchFolder
                Me.pnlResults.Dock = DockStyle.Fill
                Me.fraFilter.Dock = DockStyle.Top
                Me.pnlResults.Visible = True
                Me.eleAlwaysOnTop.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.eleExport.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.eleCard.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.eleShowFilter.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.eleShowFilter1.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.eleNewDynamicFilter.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.eleGroup.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.eleProperties.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.elePrint.Visible = Janus.Windows.UI.InheritableBoolean.True
            Case Cyrinex.Expertis.Engine.AdvSearchBehaviourMode.DynamicFilter
                ' eleShowConfiguration is hidden only here; switching back to AdvancedSearh
                ' does not show it again.
                eleShowConfiguration.Visible = Janus.Windows.UI.InheritableBoolean.False
                mFolderName = ExpertisApp.DynamicFilterFolder
                ' There is no results grid in this mode: the panel is hidden and undocked, and
                ' the filter frame fills the control.
                Me.pnlResults.Visible = False
                Me.pnlResults.Dock = DockStyle.None
                Me.fraFilter.Dock = DockStyle.Fill
                Me.eleAlwaysOnTop.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.eleExport.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.eleCard.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.eleShowFilter.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.eleShowFilter1.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.eleNewDynamicFilter.Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.eleGroup.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.eleProperties.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.elePrint.Visible = Janus.Windows.UI.InheritableBoolean.False

        End Select

    End Sub

    ''' <summary>
    ''' Archivo donde se almacenarán los filtros dinámicos.
    ''' </summary>
    ''' <remarks>Dynamic File Name </remarks>
    Public Property DFFILENAME() As String
        Get
            Return Me.mDFFileName
        End Get
        Set(ByVal Value As String)
            Me.mDFFileName = Value
        End Set
    End Property


    ''' <summary>
    '''    Nombre de la entidad sobre la cual se va a efectuar la consulta
    ''' </summary>
    ''' <remarks></remarks>
    Public Property EntityName() As String
        Get
            Return mstrEntity
        End Get
        Set(ByVal Value As String)
            ' GetFilterResults throws when this is empty.
            mstrEntity = Value
        End Set
    End Property
    ''' <summary>
    '''  Nombre de la Vista
    ''' </summary>
    ''' <remarks> Vista sobre la que se obtienen los resultados de la búsqueda.</remarks>
    Public Property ViewName() As String
        Get
            Return mViewName
        End Get
        Set(ByVal Value As String)
            mViewName = Value
        End Set
    End Property

    ''' <summary>
    '''     Filtro que se aplicará siempre sobre la entidad.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PredefinedFilter() As IFilter
        Get
            Return mfltPredefinedFilter
        End Get
        Set(ByVal Value As IFilter)
            mfltPredefinedFilter = Value
        End Set
    End Property

    ''' <summary>
    ''' Indica si se debe forzar o no el Filtro Predefinido.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ForcePredefinedFilter() As Boolean
        Get
            Return mForcePredefinedFilter
        End Get
        Set(ByVal Value As Boolean)
            ' SetPredefinedFilterCriteria overwrites this with the value from its event
            ' arguments on every call.
            mForcePredefinedFilter = Value
        End Set
    End Property

    ''' <summary>
    ''' Indica si el control está abierto.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property IsOpen() As Boolean
        Get
            Return mblnIsOpen
        End Get
    End Property

    ''' <summary>
    ''' Registros seleccionados en la búsqueda.
    ''' </summary>
    ''' <remarks>Selected Row</remarks>
    Public ReadOnly Property SelectedRow() As DataTable
        Get
            ' Set by FindValue and by a double click on a grid row, and cleared by ShutDown;
            ' it can be an empty table after a cancelled NotInList.
            Return mrstSelectedRow
        End Get
    End Property

    '        Definimos un archivo con los Layouts definidos.
    '        Contiene un XML con los layouts que pueden ser utilizados en una consulta.
    Public Property LayoutsFile() As String
        Get
            Return mLayoutsFile
        End Get
        Set(ByVal Value As String)
            mLayoutsFile = Value
            ' The grid receives the file name as soon as it is set.
            GridAdvSearch.LayoutsFile = mLayoutsFile
        End Set
    End Property


    ''' <summary>
    ''' Indica si se mostrará o no el panel de filtrado
    ''' </summary>
    ''' <value></value>
    ''' <remarks>
    ''' Internamente cuando se cambia una variable privada que contiene su valor se ejecuta
    ''' el método ShowHideFilter con este valor
    ''' </remarks>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property ShowFilter() As Boolean
        Get
            Return mblnShowFilter
        End Get
        Set(ByVal Value As Boolean)
            'Se ejecuta siempre que se ponga a true o a false
            mblnShowFilter = Value
            ' Setting False also runs ApplyFilter(False) and so queries data; setting True
            ' only shows the panel.
            ShowHideFilter(mblnShowFilter)
        End Set
    End Property

    ''' <summary>
    ''' Objeto de trabajo
    ''' </summary>
    ''' <remarks>
    ''' La propiedad <b>SourceObject</b> almacenará el objeto de trabajo.
    ''' </remarks>
    Public Property SourceObject As Object
        Get
            Return mSourceObject
        End Get
        Set(value As Object)
            mSourceObject = value
            ' Setting Nothing leaves the close command as it was.
            If Not value Is Nothing Then
                Me.eleClose.Visible = Janus.Windows.UI.InheritableBoolean.True
            End If
        End Set
    End Property

    ''' <summary>  Es la columna que se utilizará para buscar  </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property RecursiveSearchField() As String
        Get
            Return Me.mRecursiveSearchField
        End Get
        Set(ByVal Value As String)
            Me.mRecursiveSearchField = Value
        End Set
    End Property


#End Region


#Region "Métodos privados"

#Region "Propiedades privadas"

    ''' <summary>
    ''' Muestra el panel de filtrado y lo oculta. Al ocultarlo se aplica el filtro.
    ''' </summary>
    ''' <param name="showHide">True para mostrar pnl filtrado, false para ocultarlo</param>
    ''' <remarks></remarks>
    Private Sub ShowHideFilter(showHide As Boolean)
        SetShowHideFilterState(showHide)
        If Not showHide Then ApplyFilter(False)
    End Sub


    ''' <summary>
    ''' Muestra el panel de filtrado y lo oculta.
    ''' </summary>
    ''' <param name="showHide">True para mostrar pnl filtrado, false para ocultarlo</param>
    ''' <remarks>
    ''' Si KeepDataOnClose = false se vuelve a rellenar el grid.
    ''' </remarks>
    Private Sub ShowHideFilterWithData(showHide As Boolean)
        SetShowHideFilterState(showHide)
        ' Rebinds the last results in mdtResultadoFiltro without running a query.
        If Not mblnKeepDataOnClose Then FillAdvSearchGrid()
    End Sub

    Public Sub SetShowHideFilterState(showHide As Boolean)
        Dim yPoisition As Integer
        With Me.Toolbar

            ' With no commands loaded, yPoisition stays 0 and the grid moves to the top of the
            ' control.
            If Toolbar.Commands.Count > 0 Then
                If showHide = True Then
                    Me.fraFilter.Visible = True
                    .Commands("eleShowFilter").Checked = Janus.Windows.UI.InheritableBoolean.True
                    .Commands("eleFilter").Visible = Janus.Windows.UI.InheritableBoolean.True
                    .Commands("eleErase").Visible = Janus.Windows.UI.InheritableBoolean.True
                    ' The grid starts 8 pixels below the frame and leaves 48 at the bottom.
                    ' For example, Height 600 with the frame at Top 30 and Height 150 gives
                    ' grid Top 188 and Height 364.
                    yPoisition = Me.fraFilter.Top + Me.fraFilter.Height + 8
                Else
                    Me.fraFilter.Visible = False
                    .Commands("eleShowFilter").Checked = Janus.Windows.UI.InheritableBoolean.False
                    ' eleFilter stays visible when the panel is hidden, so a filter can still
                    ' be run.
                    .Commands("eleErase").Visible = Janus.Windows.UI.InheritableBoolean.False
                    yPoisition = Me.fraFilter.Top
                End If
            End If
            Me.GridAdvSearch.Top = yPoisition
            Me.GridAdvSearch.Height = Me.Height - Me.GridAdvSearch.Top - 48
        End With
    End Sub


    ''' <summary>
    ''' Indica si el panel de filtrado se oculta para dar más visibilidad al grid.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property AutoHideFilter() As Boolean
        Get
            Return mblnAutoHideFilter
        End Get
        Set(ByVal Value As Boolean)
            Dim yPosition As Integer

            mblnAutoHideFilter = Value
            ' The layout changes only while the filter panel is shown; otherwise the value is
            ' just stored.
            If Me.mblnShowFilter Then
                If mblnAutoHideFilter Then
                    yPosition = Me.fraFilter.Top
                Else
                    yPosition = Me.fraFilter.Top + Me.fraFilter.Height + 8
                End If
                ' Auto-hide hides the frame and moves the grid up to the frame's top, with the
                ' same 48-pixel bottom margin.
                Me.fraFilter.Visible = Not mblnAutoHideFilter
                'Grid de resultados inmediatamente debajo
                Me.GridAdvSearch.Top = yPosition
                Me.GridAdvSearch.Height = Me.Height - Me.GridAdvSearch.Top - 48
            End If
        End Set
    End Property
    ''' <summary>
    ''' Indica si cuando se oculta el panel de filtrado los datos siguen visibles o no.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property KeepDataOnClose() As Boolean
        Get
            Return mblnKeepDataOnClose
        End Get
        Set(ByVal Value As Boolean)
            mblnKeepDataOnClose = Value
        End Set
    End Property

#End Region

#Region "Funciones y métodos privados"

    ''' <summary>
    ''' Recupera los resultados de la Búsqueda Avanzada. Tiene que estar rellenado el AdvSearchInfo.
    ''' Este método puede utilizarse sin necesidad de que el objeto GridAdvSearch aparezca en pantalla.
    ''' Recibe un filtro con la condición de la consulta a ejecutar para obtener la información que se mostrará en el Grid.
    ''' </summary>
    Public Function GetFilterResults(ByVal filter As Filter, Optional ByVal allColumns As Boolean = False) As DataTable
        ' Inicializamos el resultado del DataTable por si se produce alguna excepción
        Me.mdtResultadoFiltro = Nothing

        ' Throws before any query when EntityName is empty; mdtResultadoFiltro is already
        ' Nothing at that point.
        If mstrEntity Is Nothing OrElse mstrEntity.Length = 0 Then
            ' Error de no establecerse la entidad
            Dim blApp As New ApplicationService
            Throw (New Exception(blApp.GetMessageText("No se ha establecido la entidad o el proyecto")))
        End If

        ' A fresh info object holds only the current result columns plus the key, so the query
        ' returns what the active dynamic filter shows rather than every field. mAdvSearchInfo
        ' must be set before this call.
        Dim ltAdvSearchInfo As New AdvancedSearchInfo(Me.mAdvSearchInfo.EntityID, Me.mAdvSearchInfo.EntityName,
                                                      Nothing, Nothing, False)

        ' With no dynamic filter chosen yet, the initial configuration is built and kept as
        ' the current one.
        If Me.mCurrentDynamicFilter Is Nothing Then
            Me.mCurrentDynamicFilter = Me.BuilDynamicFilterFromAdvSearchInfo
        End If
        Dim ltAsField As AdvancedSearchField
        For Each ltCurrentDynamicResultItem As DynamicResultItem In Me.mCurrentDynamicFilter.DynamicResultItems
            ltAsField = New AdvancedSearchField(ltCurrentDynamicResultItem.Field, ltCurrentDynamicResultItem.Caption, False, Nothing, Nothing)
            ltAsField.ResultOrder = ltCurrentDynamicResultItem.Order
            ltAdvSearchInfo.Add(ltCurrentDynamicResultItem.Field, ltAsField)
        Next

        'Añadir la clave
        Dim ltPkField As AdvancedSearchField
        ' Key columns are always requested, even when not shown. This lets a double-clicked
        ' row be turned back into a key filter by KeyToFilter; FillAdvSearchGrid hides them
        ' because they have no result item.
        For Each ltPkField In Me.mAdvSearchInfo.GetPkFields
            ' A key column already among the result columns is skipped so the same key is not
            ' added twice.
            If ltAdvSearchInfo.ContainsKey(ltPkField.ColumnName) Then
                Continue For
            End If
            ltAdvSearchInfo.Add(ltPkField.ColumnName, ltPkField)
        Next

        ' The result is also kept in mdtResultadoFiltro, which FillAdvSearchGrid binds;
        ' callers that ignore the return value rely on that.
        Me.mdtResultadoFiltro = ExpertisApp.GetAdvancedSearchResults(ltAdvSearchInfo, filter, allColumns, ViewName)
        Return Me.mdtResultadoFiltro

    End Function


    ''' <summary>
    ''' Obtiene el filtro predefinido para las búsquedas que siempre se aplicará
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetPredefinedFilterCriteria()

        'Inicializo el filtro
        mfltFilter = New Filter

        ' Avisamos de que se va a añadir el filtro predefinido
        Dim blAdvSearchFilterEventArgs As New AdvSearchFilterEventArgs(mfltFilter)

        ' A new filter on each call keeps criteria from piling up across searches. Handlers
        ' get it through the event arguments before PredefinedFilter is added.
        OnSetPredefinedFilter(blAdvSearchFilterEventArgs)

        'Si se estableció un filtro predefinido se aplica.
        If Not PredefinedFilter Is Nothing Then
            mfltFilter.Add(PredefinedFilter)
        End If

        ' Handlers decide ForcePredefinedFilter; a value set earlier through the property is
        ' replaced.
        ForcePredefinedFilter = blAdvSearchFilterEventArgs.ForcePredefinedFilter

    End Sub

    Private Function BuilDynamicFilterFromAdvSearchInfo() As DynamicFilter
        Dim mDynamicFilter As New DynamicFilter()
        mDynamicFilter.Name = ExpertisApp.Traslate("Config. inicial")
        Dim iFilterShownitems As Integer 'Si sobrepasamos el máximo de líneas salimos
        For Each ltDynamicItem As AdvancedSearchField In Me.AdvSearchInfo.GetFilterFields
            If ltDynamicItem.Visible Then
                ' Only visible fields count towards MAXNUMBEROFFILTERCRITERIA, and once it is
                ' reached the rest are dropped. For example, with a limit of 10 and 14 visible
                ' fields, the last 4 get no criterion.
                If iFilterShownitems >= Me.MAXNUMBEROFFILTERCRITERIA Then Exit For
                mDynamicFilter.DynamicFilterItems.Add(New DynamicFilterItem(ltDynamicItem))
                iFilterShownitems = iFilterShownitems + 1
            End If
        Next
        ' Result columns have no limit; every visible field is shown.
        For Each ltResultItem As AdvancedSearchField In Me.AdvSearchInfo.GetResultFields
            If ltResultItem.Visible Then
                mDynamicFilter.DynamicResultItems.Add(New DynamicResultItem(ltResultItem.ColumnName,
                                                                            ltResultItem.FieldCaption,
                                                                            ltResultItem.DataTypeName))
            End If
        Next
        mDynamicFilter.IsFromAdvancedSearchInfo = True
        Return mDynamicFilter
    End Function

    ''' <summary>Coloca los filtros y abre el control</summary>
    ''' <remarks></remarks>
    Public Sub InitFilterControls()
        If AdvSearchInfo IsNot Nothing Or Me.BehaviourMode = Cyrinex.Expertis.Engine.AdvSearchBehaviourMode.DynamicFilter Then
            'Siempre se construye el DynamicFilter de la configuración inicial
            If Me.BehaviourMode = Cyrinex.Expertis.Engine.AdvSearchBehaviourMode.AdvancedSearh Then
                ' The predefined filter is prepared only in AdvancedSearh mode; in
                ' DynamicFilter mode mfltFilter keeps whatever it already held.
                Me.SetPredefinedFilterCriteria()
            End If

            ShowFilterCriteria(Me.BuilDynamicFilterFromAdvSearchInfo)
        End If
        ' Reassigning the current value reruns the AutoHideFilter layout.
        Me.AutoHideFilter = mblnAutoHideFilter
        ' Si no hay criterios y hay autorefresco se oculta el panel de filtrado
        If Me.AdvSearchInfo IsNot Nothing AndAlso Me.AdvSearchInfo.AdvSearchAutoRefresh AndAlso Me.mCurrentDynamicFilter.DynamicFilterItems.Count = 0 _
            AndAlso Me.mCurrentDynamicFilter.DynamicResultItems.Count > 0 Then
            ' With auto-refresh on, no criteria and at least one result column, the panel is
            ' hidden and the query runs at once; mblnShowFilter keeps its value.
            Me.ShowHideFilter(False)
        Else
            ' No query runs here; the grid is only rebound when KeepDataOnClose is False.
            ShowHideFilterWithData(mblnShowFilter)
        End If
    End Sub

    Private Sub Initialize()

        'Reset the filter and the dynamic filter if necessary
        ShutDown()

        ' ShutDown runs first so no earlier selection survives. The defaults below are: panel
        ' shown, no auto-hide, data kept on close.
        mstrEntity = Nothing

        ' Indica si se muestra el panel de filtrado
        mblnShowFilter = True
        mblnAutoHideFilter = False

        'Indica si el control está o no abierto
        mblnIsOpen = False

        ' Conservar datos cuando se cierra
        mblnKeepDataOnClose = True
    End Sub

    Public Sub ShutDown()
        'Asegurar que ningún registro queda seleccionado.
        mrstSelectedRow = Nothing

    End Sub

    ''' <summary>
    ''' Ejecuta la consulta avanzada con los criterios introducidos.
    ''' </summary>
    ''' <param name="checkAutoRefresh">
    ''' Indica si hay que tener en cuenta el autorefresco de la búsqueda
    ''' </param>
    ''' <remarks>No filtrar si la propiedad Refrescar está desactivada</remarks>
    Public Sub ApplyFilter(checkAutoRefresh As Boolean)
        Try
            ' Si el panel de filtrado está oculto se muestra en lugar de filtrar
            If mblnShowFilter AndAlso mblnAutoHideFilter And Not Me.fraFilter.Visible Then
                ' With auto-hide on and the frame hidden, the first call only shows the frame
                ' and hides the grid; the query runs on the next call.
                Me.fraFilter.Visible = True
                Me.GridAdvSearch.Visible = False
                Return 'No filtrar mas
            End If

            Dim fltModelFilter As Filter = GetDynamicFilter()

            ' When checkAutoRefresh is True and auto-refresh is off, the user's criteria and
            ' the predefined filter are both replaced by a single NoRowsFilterItem.
            If checkAutoRefresh AndAlso Not mAdvSearchInfo.AdvSearchAutoRefresh Then
                fltModelFilter = New Filter
                fltModelFilter.Add(New NoRowsFilterItem())
            End If
            ' In DynamicFilter mode nothing is queried; the built filter, possibly Nothing, is
            ' handed to FilterComposing handlers.
            If BehaviourMode = Cyrinex.Expertis.Engine.AdvSearchBehaviourMode.DynamicFilter Then
                OnFilterComposing(New FilterExecutingEventArgs(fltModelFilter))

            Else
                ' The return value is not used here; FillAdvSearchGrid reads
                ' mdtResultadoFiltro.
                GetFilterResults(fltModelFilter)

                If Not Me.mCurrentDynamicFilter Is Nothing Then
                    FillAdvSearchGrid()
                    ' The layout is selected by the dynamic filter's name.
                    GridAdvSearch.SetCurrentLayout(mCurrentDynamicFilter.Name)
                End If

            End If
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Devuelve un campo de AdvSearchInfo a partir de uno de DynamicFilterItem
    ''' </summary>
    ''' <param name="oDFI"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetASFFromFilterItem(ByVal oDFI As DynamicFilterItem) As AdvancedSearchField
        If mAdvSearchInfo Is Nothing Then Return Nothing
        Return mAdvSearchInfo(oDFI.Field)
    End Function

    ''' <summary>
    ''' Función que recorre el DynamicFilter y construye un filtro en función de los datos
    '''   introducidos por el usuario en el DynamicFilter.
    ''' </summary>
    ''' <returns>Filtro dinámico en función de los campos del DynamicFilter</returns>
    ''' <remarks> Take each nonempty control and make a Filter Item with its contents.
    ''' </remarks>
    Public Function GetDynamicFilter() As Filter
        Try
            ' Si no hay dynamic filter retornamos Nothing
            If mCurrentDynamicFilter Is Nothing Then Return Nothing

            ' Recorremos los dynamicfilteritems para pasarlos a filtro
            Dim final_filter As Filter = Nothing

            For Each ltDynamicFilterItem As DynamicFilterItem In mCurrentDynamicFilter.DynamicFilterItems
                ' Each criterion's OR items are joined with Or inside their own filter, which
                ' is then nested into the final filter.
                Dim secondary_filter As New Filter(FilterUnionOperator.Or)
                Dim lcrFilter As IFilter

                For Each currentoritem As DynamicFilterORItem In ltDynamicFilterItem.DynamicFilterORItems
                    'Si el control existe
                    If Not currentoritem.FirstControl Is Nothing Then
                        ' Values are read from the controls' Text.
                        Dim val1 As Object = currentoritem.FirstControl.Text
                        Dim val2 As Object = Nothing
                        If Not currentoritem.SecondControl Is Nothing Then
                            val2 = currentoritem.SecondControl.Text
                        End If

                        ' For the date range (the operator whose first control is a DateRange,
                        ' OperatorSelected), the DateRange control builds its own filter; an empty
                        ' range adds nothing. Range (Between) takes its two values below.
                        If CInt(currentoritem.CtrOperator.Value) = ASearchFilterOperator.DateRange Then 'si es fecha
                            If CType(currentoritem.FirstControl, DateRange).value IsNot Nothing Then
                                secondary_filter.Add(CType(currentoritem.FirstControl, DateRange).Filter)
                            End If
                        Else
                            lcrFilter = TraslateExpression(ltDynamicFilterItem.Field, CType(val1, String), CType(val2, String), ltDynamicFilterItem.FieldType,
                                                    CType(CInt(currentoritem.CtrOperator.Value), ASearchFilterOperator))
                            ' An item that TraslateExpression does not turn into a filter is
                            ' skipped.
                            If lcrFilter Is Nothing Then
                                Continue For
                            Else
                                secondary_filter.Add(lcrFilter)
                            End If
                        End If
                    End If
                Next
                ' Si hay elementos en el filtro secundario
                If secondary_filter.Count > 0 Then
                    ' The final filter is created only when something is added. With no
                    ' criteria and no predefined filter, Nothing is returned.
                    If final_filter Is Nothing Then final_filter = New Filter
                    final_filter.Add(secondary_filter)
                End If
            Next
            ' Siempre se agrega el filtro predefinido
            If mfltFilter IsNot Nothing AndAlso mfltFilter.Count <> 0 Then
                ' The predefined filter is included even when the user entered no criteria.
                If final_filter Is Nothing Then final_filter = New Filter
                final_filter.Add(mfltFilter)
            End If
            Return final_filter
        Catch ex As Exception
            ' On error the message is shown and a filter that returns no rows is returned.
            MessageBox.Show(ex.Message)
            Dim ltNoRowsFilter As New Filter
            ltNoRowsFilter.Add(New NoRowsFilterItem())
            Return ltNoRowsFilter
        End Try

    End Function
    Private Sub ClearFilter()
        Dim ctl As Control
        ' Only direct children of pnlFilter are cleared; mCurrentDynamicFilter and the grid
        ' are left as they are and no query runs.
        For Each ctl In pnlFilter.Controls
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Text = Nothing
            ElseIf TypeOf ctl Is CalendarBox Then
                CType(ctl, CalendarBox).Value = Nothing
            ElseIf TypeOf ctl Is DateRange Then
                CType(ctl, DateRange).value = Nothing
            End If
        Next
    End Sub
    ''' <summary>
    '''   Obtiene el layout que guarda el Grid.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetLayoutXml()
        Me.GridAdvSearch.GetLayoutXml()


    End Sub

    ''' <summary>
    ''' Devuelve el control TextBox del filtro al que corresponde el nombre de control pasado como
    ''' parámetro
    ''' </summary>
    ''' <param name="controlName">Nombre del TextBox que se busca</param>
    ''' <returns>Control TextBox buscado. Nothing en caso de no encontrarlo</returns>
    ''' <remarks></remarks>
    Private Function GetTextBox(ByVal controlName As String) As Control
        For Each oCtl As Control In pnlFilter.Controls
            ' Option Compare Text makes this name match case-insensitive. The first control of
            ' any type is returned, and Nothing when none matches.
            If oCtl.Name = controlName Then Return oCtl
        Next
    End Function

    ''' <summary>
    ''' Rellena el grid con los resultados del filtrado
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillAdvSearchGrid()
        ' The old binding is cleared before the new table is bound; with no results the grid
        ' stays empty and is disabled.
        Me.GridAdvSearch.DataSource = Nothing
        If Not Me.mdtResultadoFiltro Is Nothing Then

            Me.GridAdvSearch.SetDataBinding(Me.mdtResultadoFiltro, Nothing)

            Me.GridAdvSearch.RetrieveStructure()
            If Me.GridAdvSearch.Tables.Count > 0 Then
                'Se ordenan las columnas
                For Each ltGridColumn As GridEXColumn In Me.GridAdvSearch.Tables(0).Columns
                    ' Columns without a result item, such as key columns added by
                    ' GetFilterResults, are hidden.
                    Dim ltDynamicFilterItem As DynamicResultItem = mCurrentDynamicFilter.DynamicResultItems.Item(ltGridColumn.Key)
                    If Not ltDynamicFilterItem Is Nothing Then
                        Try
                            ' Order is 1-based and Position 0-based, e.g. Order 3 goes to
                            ' position 2. A position the grid rejects is ignored and the
                            ' column keeps its place.
                            ltGridColumn.Position = ltDynamicFilterItem.Order - 1
                        Catch
                        End Try

                        ltGridColumn.Caption = ltDynamicFilterItem.Caption
                        ltGridColumn.AutoSize()
                        ' A column wider than the grid is cut to half the grid's width, e.g.
                        ' 950 in an 800-wide grid becomes 400.
                        If ltGridColumn.Width > GridAdvSearch.Width Then ltGridColumn.Width = CInt(GridAdvSearch.Width / 2)

                        ' Type.GetType needs a full type name such as System.Decimal; a name
                        ' it cannot resolve matches no case and keeps the default format.
                        Select Case Type.GetType(ltDynamicFilterItem.DataTypeName)
                            Case GetType(Decimal), GetType(Single), GetType(Double)
                                ltGridColumn.FormatString = Settings.NumericFormat
                        End Select

                        ltGridColumn.Visible = True
                    Else
                        ltGridColumn.Visible = False
                    End If
                Next
            End If
            GridAdvSearch.Refresh()
            Me.GridAdvSearch.Enabled = True
        Else
            Me.GridAdvSearch.Enabled = False
        End If
    End Sub

    Private Sub eleAlwaysOnTop_Click(sender As Object, e As CommandEventArgs) Handles eleAlwaysOnTop.Click

        Me.SetTopLevel(True)
    End Sub

    Private Sub eleGroup_Click(sender As Object, e As CommandEventArgs) Handles eleGroup.Click
        GridAdvSearch.GroupByBoxVisible = e.Command.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    Private Sub eleAutoHide_Click(sender As Object, e As CommandEventArgs) Handles eleAutoHide.Click
        AutoHideFilter = e.Command.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    Private Sub eleCard_Click(sender As Object, e As CommandEventArgs) Handles eleCard.Click
        If e.Command.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            GridAdvSearch.View = Janus.Windows.GridEX.View.CardView
        Else
            GridAdvSearch.View = Janus.Windows.GridEX.View.TableView
        End If
    End Sub

    Private Sub eleShowConfiguration_Click(sender As Object, e As CommandEventArgs) Handles eleShowConfiguration.Click
        ShowFilterCriteria(BuilDynamicFilterFromAdvSearchInfo)
        ' Resets the criteria to the initial configuration and applies them honouring
        ' auto-refresh; with auto-refresh off, the query gets only NoRowsFilterItem.
        ApplyFilter(True)
    End Sub

    Private Sub eleShowFilter_Click(sender As Object, e As CommandEventArgs) Handles eleShowFilter.Click
        ShowFilter = e.Command.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    Private Sub eleFilter_Click(sender As Object, e As CommandEventArgs) Handles eleFilter.Click
        ApplyFilter(False)
    End Sub

    Private Sub eleErase_Click(sender As Object, e As CommandEventArgs) Handles eleErase.Click
        'Clear all the values
        ClearFilter()
    End Sub

    Private Sub grid_DoubleClick(sender As Object, e As EventArgs) Handles GridAdvSearch.DoubleClick
        'Sin fila seleccionada no se hace nada
        If GridAdvSearch.Row < 0 Then Exit Sub

        Dim lGridRow As GridEXRow = GridAdvSearch.GetRow

        ' A row with a GroupValue is a group header and is ignored.
        If lGridRow.GroupValue Is Nothing Then
            Dim ltDataRowView As DataRowView = CType(lGridRow.DataRow, DataRowView)
            Dim ltDataRow As DataRow = ltDataRowView.Row

            'Pasamos el cursor a reloj
            Me.Cursor = Cursors.WaitCursor

            mrstSelectedRow = Nothing
            If Not ltDataRow Is Nothing Then
                'Filtro con la clave del registro
                Dim lFilter As Filter = KeyToFilter(ltDataRow)
                ' The record is fetched again by its key with all columns, so the selection
                ' carries fields the grid does not show.
                mrstSelectedRow = GetFilterResults(lFilter, True)

                ' SelectionChanged is raised with whatever the re-query returned.
                OnSelectionChanged(New AdvSearchSelectionChangedEventArgs(mrstSelectedRow))
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

#End Region

#End Region

End Class
