Option Compare Text

Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Tab
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoObras
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Eventos Controles"

#Region "Eventos Control Tab"

    'Calcula los totales en funcion de si existe Presupuesto o no. 
    'Ordena por Areas/Conjuntos/Unidades de obras en los casos necesarios.
    ''' <summary>
    ''' With no record loaded nothing is recalculated or redrawn.
    ''' </summary>
    Protected Overridable Sub TabObras_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabObras.Click
        'No debe ejecutar los siguientes eventos si es la primera vez que entra en modificacion

        'si entra en modicacion y ha ejecutado algun evento el RecordsState Es Edit o New 
        If Me.RecordsState <> RecordsState.Empty Then
            ' With Option Compare Text these tab keys match whatever their letter case.
            Select Case CType(Me.TabObras, UITab).SelectedTab.Key
                'El desglose economico tanto en Modo Nuevo como en Modo Edicion
                Case "Cabecera" 'Diferencia siempre si hay prev y si no lo hay
                    Me.CalculoDesgloseEconomico()
                    'Ordena Areas/Conjuntos/Presupuestos y Planificacion en Grids de pila o multinivel
                Case "Trabajos"
                    Me.ArbolTrabajos()
                    ' The work-item tree is built first, then the selected inner tab is refreshed
                    ' as if the user had clicked it.
                    TabTrabajos_Click(TabTrabajos, New System.EventArgs)

                    'Arbol estructura de Areas/conjuntos/presupuestos en modo estructura
                Case "Estructura"
                    Me.mstrListaObrasEstructura = String.Empty
                    'Cada vez que se pinta el árbol de Estructura, se resetea la lista de Obras
                    PintarArbolObras(Me.tvwEstructura, eTipoArbol.enumtipoEstructura)

                    'Árbol de costes de Areas/Conjuntos/Unidades de obras
                Case "Coste"
                    PintarArbolObras(Me.tvwCostes, eTipoArbol.enumtipoCoste)

                    'El desglose economico tanto en Modo Nuevo como en Modo Edicion
                Case "Seguimiento"
                    Me.CalculoDesgloseEconomico()
            End Select
        End If
    End Sub

#End Region

#Region "Eventos Control RadioButton"

    Public WithEvents chkSeguroCambio As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected Overridable Sub chkSeguroCambio_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSeguroCambio.CheckedChanged
        ' The new default only applies to due-date rows added later. Rows already in the grid keep
        ' their value.
        Me.GridVencimientos.Columns("SeguroCambio").DefaultValue = Me.chkSeguroCambio.Checked
        Me.GridVencimientos.Refetch()
    End Sub

    'Marca todos los items ( rbtPorNivelTrabajos, PorNivelPrev, NivelControl, rbtHitosTrabajo,
    ' rbtHitosPrev, rbtControlObra, rbtTareasTrabajo, rbtTareasPrev, rbtControlObra ) 
    Protected Overridable Sub CheckedAll()
        'Variable que controla el estado de los checks
        Me.blnChecked = True
        ' blnChecked is raised before any radio button changes. These assignments fire
        ' TrabajosObraChecked again, and the raised flag stops that handler from re-entering
        ' CheckedAll and TabTrabajos_Click.
        Dim chkTrabajosEstruct, chkPrevEstruct, chkControlEstruct As Boolean
        Select Case CType(Me.TabTrabajos, UITab).SelectedTab.Key
            'Pestaña objetivos
            Case "Trabajos"
                ' By level and multilevel both count as a structured view. The milestones, tasks
                ' and workers tabs only offer per work item or per project, so they follow this
                ' combined flag.
                chkTrabajosEstruct = rbtPorNivelTrabajos.Checked Or rbtPorMultinivelTrabajos.Checked
                'Pestaña previstos
                'Por Nivel de Estructura
                Me.rbtPorNivelPrev.Checked = rbtPorNivelTrabajos.Checked
                Me.rbtPrevObra.Checked = Not chkTrabajosEstruct
                'Por Multinivel de Estructura
                Me.rbtPorMultinivelPrev.Checked = rbtPorMultinivelTrabajos.Checked
                Me.rbtPrevObra.Checked = Not chkTrabajosEstruct
                'Pestaña de control
                Me.rbtNivelControl.Checked = rbtPorNivelTrabajos.Checked
                Me.rbtControlObra.Checked = Not chkTrabajosEstruct
                'Multinivel de Estructura
                Me.rbtMultinivelControl.Checked = rbtPorMultinivelTrabajos.Checked
                Me.rbtControlObra.Checked = Not chkTrabajosEstruct

                'Pestaña de hitos
                Me.rbtHitosTrabajo.Checked = chkTrabajosEstruct
                Me.rbtHitosObra.Checked = Not Me.rbtHitosTrabajo.Checked
                'Pestaña de tareas
                Me.rbtTareasTrabajo.Checked = chkTrabajosEstruct
                Me.rbtTareasObra.Checked = Not Me.rbtTareasTrabajo.Checked
                'Pestaña de operarios
                Me.rbtOperariosTrabajo.Checked = chkTrabajosEstruct
                Me.rbtOperariosObra.Checked = Not Me.rbtOperariosTrabajo.Checked

                'Pestaña previstos
            Case "Previstos"
                chkPrevEstruct = rbtPorNivelPrev.Checked Or rbtPorMultinivelPrev.Checked
                'Pestaña Objetivos e Hitos
                'Por Nivel de Estructura
                Me.rbtPorNivelTrabajos.Checked = rbtPorNivelPrev.Checked
                Me.rbtPorTrabajosObra.Checked = Not chkPrevEstruct
                'Por Multinivel de Estructura
                Me.rbtPorMultinivelTrabajos.Checked = rbtPorMultinivelPrev.Checked
                Me.rbtPorTrabajosObra.Checked = Not chkPrevEstruct
                'Pestaña de control
                Me.rbtNivelControl.Checked = rbtPorNivelPrev.Checked
                Me.rbtControlObra.Checked = Not chkPrevEstruct
                'Multinivel de Estructura
                Me.rbtMultinivelControl.Checked = rbtPorMultinivelPrev.Checked
                Me.rbtControlObra.Checked = Not chkPrevEstruct
                'Pestaña de hitos
                Me.rbtHitosTrabajo.Checked = chkPrevEstruct
                Me.rbtHitosObra.Checked = Not Me.rbtHitosTrabajo.Checked
                'Pestaña de tareas
                Me.rbtTareasTrabajo.Checked = chkPrevEstruct
                Me.rbtTareasObra.Checked = Not Me.rbtTareasTrabajo.Checked
                'Pestaña de operarios
                Me.rbtOperariosTrabajo.Checked = chkPrevEstruct
                Me.rbtOperariosObra.Checked = Not Me.rbtOperariosTrabajo.Checked

                'Pestaña control
            Case "Control"
                chkControlEstruct = rbtNivelControl.Checked Or rbtMultinivelControl.Checked
                'Pestaña TrabajosObra e Hitos
                'Por Nivel de Estructura
                Me.rbtPorNivelTrabajos.Checked = rbtNivelControl.Checked
                Me.rbtPorTrabajosObra.Checked = Not chkControlEstruct
                'Por Multinivel de Estructura
                Me.rbtPorMultinivelTrabajos.Checked = rbtMultinivelControl.Checked
                Me.rbtPorTrabajosObra.Checked = Not chkControlEstruct
                'Pestaña previstos
                'Por Nivel de Estructura
                Me.rbtPorNivelPrev.Checked = rbtNivelControl.Checked
                Me.rbtPrevObra.Checked = Not chkControlEstruct
                'Por Multinivel de Estructura
                Me.rbtPorMultinivelPrev.Checked = rbtMultinivelControl.Checked
                Me.rbtPrevObra.Checked = Not chkControlEstruct
                'Pestaña de hitos
                Me.rbtHitosTrabajo.Checked = chkControlEstruct
                Me.rbtHitosObra.Checked = Not Me.rbtHitosTrabajo.Checked
                'Pestaña de tareas
                Me.rbtTareasTrabajo.Checked = chkControlEstruct
                Me.rbtTareasObra.Checked = Not Me.rbtTareasTrabajo.Checked
                'Pestaña de operarios
                Me.rbtOperariosTrabajo.Checked = chkControlEstruct
                Me.rbtOperariosObra.Checked = Not Me.rbtOperariosTrabajo.Checked

                'Pestaña Hitos
            Case "Hitos"
                'Pestaña Objetivos e Hitos
                'Por Nivel de Estructura
                Me.rbtPorNivelTrabajos.Checked = Me.rbtHitosTrabajo.Checked
                ' The milestones, tasks and workers tabs only have a per-work-item choice. On the
                ' other tabs it maps to the by-level option and never to multilevel.
                Me.rbtPorTrabajosObra.Checked = Not Me.rbtPorNivelTrabajos.Checked
                'Pestaña previstos
                'Por Nivel de Estructura
                Me.rbtPorNivelPrev.Checked = Me.rbtHitosTrabajo.Checked
                Me.rbtPrevObra.Checked = Not Me.rbtPorNivelPrev.Checked
                'Pestaña de control
                'Por Nivel de Estructura
                Me.rbtNivelControl.Checked = Me.rbtHitosTrabajo.Checked
                Me.rbtControlObra.Checked = Not Me.rbtNivelControl.Checked
                'Pestaña de tareas
                Me.rbtTareasTrabajo.Checked = Me.rbtHitosTrabajo.Checked
                Me.rbtTareasObra.Checked = Not Me.rbtTareasTrabajo.Checked
                'Pestaña de operarios
                Me.rbtOperariosTrabajo.Checked = Me.rbtHitosTrabajo.Checked
                Me.rbtOperariosObra.Checked = Not Me.rbtOperariosTrabajo.Checked
                'Pestaña Tareas 
            Case "Tareas"
                'Pestaña Objetivos e Hitos
                'Por Nivel de Estructura
                Me.rbtPorNivelTrabajos.Checked = Me.rbtTareasTrabajo.Checked
                Me.rbtPorTrabajosObra.Checked = Not Me.rbtPorNivelTrabajos.Checked
                'Pestaña previstos
                'Por Nivel de Estructura
                Me.rbtPorNivelPrev.Checked = Me.rbtTareasTrabajo.Checked
                Me.rbtPrevObra.Checked = Not Me.rbtPorNivelPrev.Checked
                'Pestaña de control
                'Por Nivel de Estructura
                Me.rbtNivelControl.Checked = Me.rbtTareasTrabajo.Checked
                Me.rbtControlObra.Checked = Not Me.rbtNivelControl.Checked
                'Pestaña de hitos
                Me.rbtHitosTrabajo.Checked = Me.rbtTareasTrabajo.Checked
                Me.rbtHitosObra.Checked = Not Me.rbtHitosTrabajo.Checked
                'Pestaña de operarios
                Me.rbtOperariosTrabajo.Checked = Me.rbtTareasTrabajo.Checked
                Me.rbtOperariosObra.Checked = Not Me.rbtOperariosTrabajo.Checked


                'Pestaña Operarios
            Case "Operarios"
                'Pestaña Objetivos e Hitos
                'Por Nivel de Estructura
                Me.rbtPorNivelTrabajos.Checked = Me.rbtOperariosTrabajo.Checked
                Me.rbtPorTrabajosObra.Checked = Not Me.rbtPorNivelTrabajos.Checked
                'Pestaña previstos
                'Por Nivel de Estructura
                Me.rbtPorNivelPrev.Checked = Me.rbtOperariosTrabajo.Checked
                Me.rbtPrevObra.Checked = Not Me.rbtPorNivelPrev.Checked
                'Pestaña de control
                'Por Nivel de Estructura
                Me.rbtNivelControl.Checked = Me.rbtOperariosTrabajo.Checked
                Me.rbtControlObra.Checked = Not Me.rbtNivelControl.Checked
                'Pestaña de hitos
                Me.rbtHitosTrabajo.Checked = Me.rbtOperariosTrabajo.Checked
                Me.rbtHitosObra.Checked = Not Me.rbtHitosTrabajo.Checked
                'Pestaña de tareas
                Me.rbtTareasTrabajo.Checked = Me.rbtOperariosTrabajo.Checked
                Me.rbtTareasObra.Checked = Not Me.rbtTareasTrabajo.Checked

        End Select
        ' Lowering the flag lets user clicks synchronise the tabs again. This line is only reached
        ' when nothing above throws.
        Me.blnChecked = False
    End Sub
    'Marca los items de las distintas pestañas
    '****************************************************************************
    'Asociado con el cambio de Radioboton de vistas ONLYREAD y EDICION
    'Cuando desmarca uno, marca todos
    '****************************************************************************
    Public WithEvents rbtNivelControl As Cyrinex.Expertis.Engine.UI.RadioButton
    Protected Overridable Sub TrabajosObraChecked(ByVal sender As Object, ByVal e As EventArgs) Handles rbtPorNivelTrabajos.CheckedChanged, rbtPorTrabajosObra.CheckedChanged, rbtPorMultinivelTrabajos.CheckedChanged
        ' Nothing is synchronised until work items have been loaded for the project.
        Dim blnDatosObra As Boolean = (Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0)
        If blnDatosObra = True Then
            ' Only the grid view reacts to a change of structure option.
            Select Case Me.rbtVerGrid.Checked
                Case True
                    'Si ha pulsado la estructura por pila...
                    Me.pnlVerTrabajosGrid.Visible = (rbtPorNivelTrabajos.Checked Or rbtPorMultinivelTrabajos.Checked)
                    'Marca todos los Radiobuttons
                    'Desbloqueamos las dos estructuras selleccionadas por el usuario y cerramos la tercera.
                    If Not IsNothing(Me.CurrentData) AndAlso Me.blnChecked = False Then
                        Me.BloquearGridTrabajo()
                        Me.CheckedAll()
                        TabTrabajos_Click(Me.TabTrabajos, New System.EventArgs)
                    End If


            End Select
        End If

    End Sub

#End Region

#Region " Eventos Grid"


#Region "Acciones Grids"

    'Se despliega la Analítica de Material
    Protected Overridable Sub AccionAnaliticaTrabajo()
        'Cogemos la fila actual del grid
        Const NOMBRES_TABLA_OBRA_TRABAJO As String = "ObraTrabajoAnalitica"
        Const VIEWS_TABLA_OBRA_TRABAJO As String = "vFrmObraTrabajoAnalitica"

        ' The breakdown is keyed by IDTrabajo, so it only opens when the record has no pending
        ' changes. Otherwise the user is told the line is still waiting to be saved.
        If Me.RecordsState = RecordsState.Unmodified Then
            Dim frmAnalisis As frmAnalitica
            ' A work item with no article opens nothing and shows no message.
            If Length(Me.drTrabajos("IDArticulo")) Then
                frmAnalisis = New frmAnalitica
                ' A finished work item has its breakdown opened read-only.
                If Me.drTrabajos("Estado") = enumotEstado.Finalizada Then
                    frmAnalisis.SoloLectura = True
                Else
                    frmAnalisis.SoloLectura = False
                End If

                ' Currency and date come from the project header, not from the work item.
                frmAnalisis.IDMoneda = Me.CurrentRow.Item("IDMoneda")
                frmAnalisis.Fecha = Me.CurrentRow.Item("FechaInicio")

                frmAnalisis.EntityName = "ObraTrabajo"
                frmAnalisis.ViewName = "tbObraTrabajo"

                frmAnalisis.Grid.EntityName = NOMBRES_TABLA_OBRA_TRABAJO
                ' The breakdown grid is linked to the work item through IDTrabajo on both sides.
                frmAnalisis.Grid.PrimaryDataFields = "IDTrabajo"
                frmAnalisis.Grid.SecondaryDataFields = "IDTrabajo"
                frmAnalisis.Grid.ViewName = VIEWS_TABLA_OBRA_TRABAJO
                frmAnalisis.IDOrigen = Me.drTrabajos("IDTrabajo")
                frmAnalisis.TxtOrigen.Text = Me.drTrabajos("CodTrabajo")
                frmAnalisis.DescOrigen.Text = Nz(Me.drTrabajos("DescTrabajo"), Nothing)
                frmAnalisis.OrigenObra = False
                ' Only the breakdown lines of the selected work item are loaded.
                frmAnalisis.FilterCriteria = New NumberFilterItem("IDTrabajo", Me.drTrabajos("IDTrabajo"))
                frmAnalisis.LoadForm()
            End If
        Else
            ExpertisApp.GenerateMessage("Línea pendiente de actualizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    'Nos permite rellenar el codigo del trabajo automaticamente
    Protected Overridable Function GeneraCodTrabajo(Optional ByVal blnPorNivel As Boolean = False) As String
        'Para no hacer nada mas llamar a dos funciones de generarCodigoTrabajoPorNivel, GenerarCodigoEstructcura
        Dim dvTrabajos As New DataView(Me.ndTrabajos.Data.Copy)
        'Guardamos el rowfilter de la tabla
        Dim strOldRowfilter As String = dvTrabajos.RowFilter
        ' Worked example for the by-level case: if the parent code is "1.2" and three rows have
        ' CodTrabajoPadre "1.2", probing starts at "1.2.4", moves to "1.2.5" if that code is
        ' taken, and returns the first code not found. With no matching children, Count stays 1,
        ' so the result is "1.2.1".
        Dim Count As Integer
        Dim strCodTrabajo As String
        Dim strNumTrabajo As String
        Dim filtro As Filter
        Dim blnNumEncontrado As Boolean
        'Si la tabla de trabajos obtenida por gridtrabajos tiene datos
        If Not dvTrabajos Is Nothing Then
            Count = 1
            'ASIGNACION DEL VALOR DE COD TRABAJO PARA DAR UNA REFERENCIA BASE DE LA CUAL VAN A SER CREADOS LOS POSTERIORES HIJOS
            strCodTrabajo = CStr(Me.drTrabajos("CodTrabajo"))
            ' ASIGNACION DE UN NUEVO CODIGO DE TRABAJO QUE VA CRECIENDO EN FUNCION DEL TRAMO FILTRADO
            strNumTrabajo = strCodTrabajo & "." & (dvTrabajos.Count + Count)
            'Recuperar codigo padre:
            'Crear filtro.
            'El filtro va a ser relativo a la situacion del trabajo en la estructura en la que se esta metiendo.
            filtro = New Filter
            'Si este filtro esta opcionado coge los hijos de los trabajos padres
            'ESTO VALDRA CUANDO ESTE OPCIONADA LA ESTRUCTURA POR NIVEL!!
            If rbtPorNivelTrabajos.Checked OrElse blnPorNivel Then
                If blnPorNivel Then
                    filtro.Add(New NumberFilterItem("IDTrabajoPadre", Me.drTrabajos("IDTrabajo")))
                Else
                    filtro.Add(New StringFilterItem("CodTrabajoPadre", strCodTrabajo))
                End If
                strNumTrabajo = strCodTrabajo
            Else ' y si no es que está por codigopadre
                filtro.Add(New IsNullFilterItem("IDTrabajoPadre", True))
                strNumTrabajo = strCodTrabajo
                'Recuperar ultimo hijo con ese padre
            End If
            dvTrabajos.RowFilter = filtro.Compose(New AdoFilterComposer)

            ' If no rows match, the probing loop is skipped and the suffix is the initial Count of
            ' 1.
            If dvTrabajos.Count <> 0 Then 'Niveles del árbol!!
                Count = dvTrabajos.Count 'Numero de trabajos que el usuario cuenta
                'a partir de la cadena del filtro aplicado. ESTO ES EL FILTRO FINO!!
                'Solo puede entrar si en el filtro intermedio existen datos.
                Do
                    ' Probing starts one above the number of rows that match the filter and stops
                    ' at the first unused suffix. A gap left by a deleted code lower down is not
                    ' reused. The loop always ends, because the table holds a finite number of
                    ' codes.
                    Count += 1
                    'Borrar filtro.
                    filtro.Clear()
                    'Crear filtro sobre codTrabajo
                    filtro.Add(New StringFilterItem("CodTrabajo", strCodTrabajo & "." & Count))
                    dvTrabajos.RowFilter = filtro.Compose(New AdoFilterComposer)
                    'cambio el valor de binicializado si no lo contiene
                    '*******************************************
                    If dvTrabajos.Count = 0 Then blnNumEncontrado = True
                    '*******************************************
                Loop Until blnNumEncontrado 'No devuelve nada
                ' Creamos el codigo del trabajo nuevo
            End If
            strNumTrabajo = strNumTrabajo & "." & Count
            ' Dejamos la tabla como estaba
            dvTrabajos.RowFilter = strOldRowfilter
            Return strNumTrabajo
        End If
        Return String.Empty
    End Function


#Region "Eventos Grid Trabajos"

#End Region


#End Region
#Region "Eventos Grid Trabajos"


    ''' <summary>
    ''' Every default is reset on each focus, so values taken from a previously selected parent do
    ''' not carry over to the next new row.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTrabajos.GotFocus
        Dim gTrab As Grid
        gTrab = Me.GridTrabajos
        'Insercion como nuevo controlando el estado por fila

        gTrab.Columns("TipoLinea").DefaultValue = enumTipoLineaTrabajo.Normal
        gTrab.Columns("IDTipoObra").DefaultValue = CurrentRow("IDTipoObra")

        gTrab.Columns("IDTipoTrabajo").DefaultValue = DBNull.Value
        gTrab.Columns("IDSubTipoTrabajo").DefaultValue = DBNull.Value
        gTrab.Columns("CodTrabajo").DefaultValue = DBNull.Value
        gTrab.Columns("DescTrabajo").DefaultValue = DBNull.Value
        gTrab.Columns("CodTrabajoPadre").DefaultValue = DBNull.Value
        gTrab.Columns("IDTrabajoPadre").DefaultValue = DBNull.Value
        gTrab.Columns("Nivel").DefaultValue = DBNull.Value


        ' Only in the by-level view, with a work item selected, does the new row become a child of
        ' that item and inherit its type, subtype, description and a generated code.
        If Me.rbtPorNivelTrabajos.Checked AndAlso Me.drTrabajos IsNot Nothing Then
            'Columnas 

            If Length(Me.drTrabajos("IDTipoTrabajo")) > 0 Then
                gTrab.Columns("IDTipoTrabajo").DefaultValue = Me.drTrabajos("IDTipoTrabajo")
            End If

            If Length(Me.drTrabajos("IDSubTipoTrabajo")) > 0 Then
                gTrab.Columns("IDSubTipoTrabajo").DefaultValue = Me.drTrabajos("IDSubTipoTrabajo")
            End If

            If Length(Me.drTrabajos("CodTrabajo")) > 0 Then
                ' The child code is generated again each time the grid gets focus, from the rows
                ' present at that moment.
                gTrab.Columns("CodTrabajo").DefaultValue = GeneraCodTrabajo()
                gTrab.Columns("CodTrabajoPadre").DefaultValue = Me.drTrabajos("CodTrabajo")
            End If
            If Length(Me.drTrabajos("DescTrabajo")) > 0 Then
                gTrab.Columns("DescTrabajo").DefaultValue = Me.drTrabajos("DescTrabajo")
            End If

            If Length(Me.drTrabajos("IDTrabajo")) > 0 Then
                gTrab.Columns("IDTrabajoPadre").DefaultValue = Me.drTrabajos("IDTrabajo")
            End If

            ' The child sits one level below its parent. A parent with no level counts as 0, so
            ' the child gets level 1.
            gTrab.Columns("Nivel").DefaultValue = Nz(Me.drTrabajos("Nivel"), 0) + 1

        End If


        'Page Datos Generales

        gTrab.Columns("Estado").DefaultValue = enumotEstado.Planificada
        ' New work items are billable only when the project header has a customer.
        gTrab.Columns("Facturable").DefaultValue = (Length(CurrentRow("IDCliente")) > 0)
        'Si estas gestionando constructoras hay que generar los trabajos automáticamente.
        If Me.mblnGestionConstructoras Then
            gTrab.Columns("TipoFacturacion").DefaultValue = enumotTipoFacturacion.Presupuestable
        Else
            gTrab.Columns("TipoFacturacion").DefaultValue = enumotTipoFacturacion.NoFacturable
        End If
        gTrab.Columns("NumeroPedido").DefaultValue = CurrentRow("NumeroPedido")
        'Datos Economicos
        gTrab.Columns("QPrev").DefaultValue = 1
        gTrab.Columns("NoAcumular").DefaultValue = Me.blnNoAcumular
        gTrab.Columns("IDUDMedida").DefaultValue = mstrIDUDMedida
        gTrab.Columns("IDObra").DefaultValue = CurrentRow.Item("IDObra")
        ' The header's management centre is used when it has one. Otherwise mstrIDCGestion is
        ' used.
        gTrab.Columns("IDCentroGestion").DefaultValue = Nz(CurrentRow("IDCentroGestion"), mstrIDCGestion)
    End Sub


#Region " Analítica, Incidencias, Documentación y Texto nuevo"

    Protected Overridable Sub GridTrabajos_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridTrabajos.UpdatingCell
        Dim g As Grid
        g = Me.GridTrabajos
        Select Case e.Column.Key
            Case "CodTrabajo"
                If Length(e.Value) > 0 Then
                    ' A code typed by hand is no longer tied to a counter, so the counter link is
                    ' cleared.
                    g.Value("IDContador") = DBNull.Value
                    If rbtPorNivelTrabajos.Checked Then
                        'Solo debe comprobar la denominación del trabajo dentro de la estructura
                        'Si el usuario ha escogido la estructura por nivel.
                        If (CType(Me.GridTrabajos.DataSource, DataView).Table).AsEnumerable.Where(New Func(Of DataRow, Boolean)(AddressOf ExisteTrabajoEnNivel)).Any Then
                            ' Cancelling rejects the edit and keeps the previous cell value.
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("Este Trabajo ya existe a ese nivel.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Else
                        'Comprubea la existencia del trabajo en todos los niveles
                        If (CType(Me.GridTrabajos.DataSource, DataView).Table).AsEnumerable.Where(New Func(Of DataRow, Boolean)(AddressOf ExisteTrabajo)).Any Then
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("Este Trabajo ya existe a ese nivel.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                End If
            Case "NoAcumular"
                ' When the grid's Row is -1, no confirmation is asked.
                If Not Me.GridTrabajos.Row = -1 Then
                    If CBool(e.Value) Then
                        ' Answering No cancels the change, so the check box keeps its previous
                        ' state.
                        If ExpertisApp.GenerateMessage("Si marca esta opción, el Importe Unitario será editable pero no irá acumulando los importes que vaya " & _
                                                       "insertando en las diferentes Conceptos. ", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then e.Cancel = True
                    Else
                        If ExpertisApp.GenerateMessage("Al insertar la línea se recalculará el Importe Unitario " & _
                                                       "sumando los totales de los diferentes conceptos.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then e.Cancel = True
                    End If
                End If
        End Select
    End Sub

    Protected Overridable Sub GridTrabajos_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridTrabajos.UpdatingRecord
        Dim g As Grid
        g = Me.GridTrabajos
        ' A work item cannot be saved without a code. The check only runs when the grid has rows.
        If Me.GridTrabajos.RowCount > 0 Then
            If Length(g.Value("CodTrabajo")) = 0 Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("El Trabajo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
    End Sub

    Protected Overridable Sub GridTrabajos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTrabajos.Click
        Dim g As Grid
        Dim cg As GridEXColumn
        Dim fText As FormularioTexto
        Dim strColumnName As String 'Obtenemos el nombre de la columna 
        g = Me.GridTrabajos
        If Length(g.GetValue("IDTrabajo")) > 0 Then
            ' The flag is True only while SeleccionarNodoTrabajo runs. This lets a selection made
            ' from the grid be told apart from one made in the tree.
            Me.mSeleccionarNodoTrabajoDesdeGrid = True
            Me.SeleccionarNodoTrabajo(CInt(g.Value("IDTrabajo")))
            Me.mSeleccionarNodoTrabajoDesdeGrid = False
        End If
        Select Case CType(Me.GridTrabajos, Janus.Windows.GridEX.GridEX).HitTest()
            Case CType(9, GridArea), CType(13, GridArea)
                cg = CType(Me.GridTrabajos, Janus.Windows.GridEX.GridEX).ColumnFromPoint
                If Not cg Is Nothing Then
                    strColumnName = cg.Key 'Obtenemos el nombre de la columna 
                    Select Case strColumnName
                        Case "Texto"
                            fText = New FormularioTexto
                            ' Appending "" turns a null text into an empty string, so the later
                            ' comparison and the editor both work with a string.
                            fText.Texto = g.Value("Texto") & ""
                            fText.ShowDialog()
                            ' The text is written back only when it changed, so opening and
                            ' closing the editor leaves the row unmodified.
                            If Not String.Equals(g.Value("Texto") & "", fText.Texto, System.StringComparison.Ordinal) Then
                                DirectCast(Me.GridTrabajos, Janus.Windows.GridEX.GridEX).SetValue("Texto", fText.Texto)
                            End If
                            fText.Dispose()
                        Case "Analitica"
                            AccionVerAnaliticaTrabajo()

                    End Select
                End If
        End Select
    End Sub

#End Region


#Region "Delegates"
    Private Function ExisteTrabajoEnNivel(ByVal d As DataRow) As Boolean
        Return d.RowState <> DataRowState.Deleted AndAlso d.Item("CodTrabajo") = Me.CurrentAddNewRow("CodTrabajo") AndAlso Engine.Global.Eq(d.Item("IDTrabajoPadre"), Me.CurrentAddNewRow("IDTrabajoPadre"))
    End Function

    Private Function ExisteTrabajo(ByVal d As DataRow) As Boolean
        ' Matches any row in the whole table with the code being added, at any level. The
        ' comparison ignores letter case.
        Return d.RowState <> DataRowState.Deleted AndAlso d.Item("CodTrabajo") = Me.CurrentAddNewRow("CodTrabajo")
    End Function
#End Region
#End Region

#End Region

#End Region

    'Listado de las obras (Areas/conjuntos/obras) dentro del arbol de estructura

    'Campo Actualmente utilizado para luego insertarlo a las demas tablas

End Class
