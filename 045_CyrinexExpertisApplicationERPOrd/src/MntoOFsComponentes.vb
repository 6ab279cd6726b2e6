' Shows the exploded components of one manufacturing order in a grid and creates new manufacturing
' orders from the rows the user checks. On load, LoadParams takes the order number and ID from a
' Hashtable, LoadForm fills the header labels, and Execute loads the grid, which AplicarFiltros
' fills by exploding the order held in IDOrden. The "Ejecutar Proceso" action runs LeerGrid to
' turn checked rows into order lines plus origin rows, and TratamientoMensajesLeerGrid asks for
' confirmation. It then runs PrcCrearOF, shows the log and re-queries. IDOrden is the shared
' state: it is set by the parameters or by the order search, and it is reset when filters are
' cleared.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class MntoOFsComponentes
    Inherits CIMnto

    ''' <summary>
    ''' Order whose components are exploded. A value of 0 (also the result of assigning Nothing)
    ''' makes AplicarFiltros skip the explosion and bind an empty grid.
    ''' </summary>
    Private IDOrden As Double

    ''' <summary>
    ''' Result codes of LeerGrid. LeerGrid itself returns only Ok, RegNoSelec and
    ''' CantidadVaciaOnegativa.
    ''' </summary>
    Public Enum LeerGridMensajes
        Ok = 0
        CantidadVacia = -1
        CantidadNegativa = -2
        CantidadVaciaOnegativa = -3
        RegNoSelec = -4
        Errore = -5
        Otros = -6
    End Enum

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Hides the Print and ShowAllCheckedItems commands on this form.
    ''' </summary>
    Private Sub LoadButtons()
        Dim mUICommandManager As Janus.Windows.UI.CommandBars.UICommandManager
        mUICommandManager = UiCommandManager1

        mUICommandManager.Commands.Item("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
        mUICommandManager.Commands.Item("ShowAllCheckedItems").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    Private Sub LoadFormActions()
        FormActions.Add("Ejecutar Proceso", New ActionProcedure(AddressOf AccionEjecutarProceso))
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Artículo", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirArticulo))

    End Sub
    Private Sub AccionAbrirArticulo()

        ' Any open article form is closed first, so the form opens again filtered to the current
        ' row's IDComponente.
        If ExpertisApp.IsFormOpen("MARTICULO") Then ExpertisApp.CloseForm("MARTICULO")
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Grid.GetValue("IDComponente")), Nothing, Nothing)
    End Sub
    Private Sub LoadParams()
        Dim htbParams As Hashtable

        ' Only a Hashtable with NOrden and IDOrden is read; any other parameter type leaves
        ' IDOrden at 0.
        If Not Params Is Nothing Then
            If Params.GetType Is GetType(Hashtable) Then
                htbParams = Params
                AdvNOrden.Value = htbParams.Item("NOrden")
                AdvNOrden.Text = htbParams.Item("NOrden")
                IDOrden = htbParams.Item("IDOrden")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the header labels from the first row only. If the article is not found, the label
    ''' shows the ID followed by " - " and no description.
    ''' </summary>
    Private Sub LoadDatos(ByVal DtOF As DataTable)

        Dim DtArticulo As New DataTable
        Dim StrArticulo As String = String.Empty
        Dim dblArticulo As String
        Dim dblQFabricar As Double
        Dim busArticulo As New Articulo
        If Not DtOF Is Nothing AndAlso DtOF.Rows.Count > 0 Then

            dblArticulo = DtOF.Rows(0).Item("IDArticulo")

            dblQFabricar = DtOF.Rows(0).Item("QFabricar")

            DtArticulo = busArticulo.Filter(New FilterItem("IDArticulo", DtOF.Rows(0).Item("IDArticulo")), Nothing, Nothing)
            If Not DtArticulo Is Nothing AndAlso DtArticulo.Rows.Count > 0 Then StrArticulo = DtArticulo.Rows(0).Item("DescArticulo")

            LblIDArticulo.Text = dblArticulo & " - " & StrArticulo
            LblQFabricar.Text = dblQFabricar.ToString()
        End If

    End Sub
    Private Sub LoadForm()
        Dim BOF As New Cyrinex.Expertis.Business.Produccion.OrdenFabricacion
        Dim DtOF As DataTable

        ' The order is looked up only when the search box has a value. Execute runs either way, so
        ' the grid still depends on IDOrden alone.
        If Length(AdvNOrden.Value) > 0 Then
            DtOF = BOF.Filter(New FilterItem("NOrden", FilterOperator.Equal, AdvNOrden.Value), Nothing, Nothing)

            If Not DtOF Is Nothing AndAlso DtOF.Rows.Count > 0 Then
                Call LoadDatos(DtOF)
            End If
        End If

        Execute()
    End Sub

    Public Sub AplicarFiltros()
        Dim DtComponentes As DataTable
        Dim IDComponente As Integer
        Dim drComponente As DataRow

        ' DtComponentes stays Nothing when there is no order, so the grid is bound to Nothing and
        ' cleared.
        If Length(Me.IDOrden) > 0 AndAlso Me.IDOrden <> 0 Then
            DtComponentes = ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf Cyrinex.Expertis.Business.Produccion.OrdenFabricacion.ExplosionComponentesOF, IDOrden)


            If Not DtComponentes Is Nothing AndAlso DtComponentes.Rows.Count > 0 Then

                ' Overwrites IDEstrComp with a row index: three rows get 0, 1 and 2. LeerGrid
                ' copies this index, not the explosion's original value, into the new order lines.
                IDComponente = 0
                'Damos ID unico a cada linea. Dataview no funciona bien.
                For Each drComponente In DtComponentes.Select
                    drComponente("IDEstrComp") = IDComponente
                    IDComponente = IDComponente + 1
                Next
            End If
        End If

        Me.BindEditEvents(DtComponentes)

        ' The check column is added only to a real table. The grid's CheckedRecords, read by
        ' LeerGrid, depends on it.
        If Not DtComponentes Is Nothing Then MyBase.Grid.AddCheckColumnToDataSource(DtComponentes, Nothing)

        MyBase.Grid.DataSource = DtComponentes

        Me.Grid.ReQuery()

        ' Grouping is reapplied because the data source has just been replaced.
        Call AgruparPorNivel(ChkAgrupar.Checked)
    End Sub
    Private Sub LimpiarFiltros()
        AdvNOrden.Value = Nothing
        LblIDArticulo.Text = String.Empty
        LblQFabricar.Text = String.Empty
        MyBase.Grid.DataSource = Nothing
        ' Assigning Nothing to a Double stores 0, so the next query skips the explosion.
        Me.IDOrden = Nothing
    End Sub
    ''' <summary>
    ''' False removes every group. True adds an ascending Nivel group only if Nivel is not already
    ''' grouped, so repeated calls do not stack groups.
    ''' </summary>
    Private Sub AgruparPorNivel(ByVal BlnAgrupar As Boolean)

        With Me.Grid
            .GroupByBoxVisible = BlnAgrupar
            Select Case BlnAgrupar

                Case False
                    .RootTable.Groups.Clear()

                Case True
                    Dim GroupNivel As GridEXGroup

                    If Not .Columns.Item("Nivel").IsGrouped Then

                        GroupNivel = New GridEXGroup()
                        GroupNivel.Column = .Columns.Item("Nivel")
                        GroupNivel.SortOrder = Janus.Windows.GridEX.SortOrder.Ascending
                        .RootTable.Groups.Add(GroupNivel)
                        .Refresh()

                    End If
            End Select

        End With
    End Sub

    Private Sub AccionEjecutarProceso()


        Dim Dt As New DataTable
        Dim DtOrigen As New DataTable
        Dim LngOK As Long
        Dim de As DataEngine
        Dim lg As LogProcess
        Dim dtParamcrearOf As DataPrcCrearOF

        If Not Grid.DataSource Is Nothing AndAlso Grid.RowCount > 0 Then

            ' LeerGrid fills both tables through ByRef. The rows in DtOrigen are tied to the rows
            ' in Dt through their shared Enlace value.
            LngOK = LeerGrid(Dt, DtOrigen)

            If TratamientoMensajesLeerGrid(LngOK) Then

                ' Dt can be empty when every checked row had a quantity of zero or less and the
                ' user still chose to continue.
                If Dt.Rows.Count > 0 Then

                    Me.Cursor = Cursors.WaitCursor


                    dtParamcrearOf = New DataPrcCrearOF
                    dtParamcrearOf.DtNuevaOF = Dt
                    dtParamcrearOf.DtNuevaOFOrigen = DtOrigen
                    ' Passes False so the new lines are not requested to be merged by article and
                    ' warehouse.
                    dtParamcrearOf.AgruparPorArticuloAlmacen = False

                    de = New DataEngine
                    lg = de.RunProcess(GetType(PrcCrearOF), dtParamcrearOf)


                    Me.Cursor = Cursors.Default


                    ' Only when the process returns a log is it shown, the checks cleared and the
                    ' grid re-queried, so orders just created no longer appear checked.
                    If Not lg Is Nothing Then
                        CommonMembers.TratarLog(lg, enumTipoDocumentoCreado.OrdenDeFabricacion, True, True, Nothing)
                        UnCheckAllRecords()
                        Me.Execute()
                    End If

                Else
                    ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If

            End If


        Else
            ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If

    End Sub


    ''' <summary>
    ''' Grid.Update commits a cell still being edited, so a quantity typed just before running the
    ''' action is read.
    ''' </summary>
    Private Function LeerGrid(ByRef Dt As DataTable, ByRef DtOrigen As DataTable) As Long
        Dim DtGrid As DataTable
        Dim drGrid As DataRow
        Dim drCrear As DataRow
        Dim drCrearOrigen As DataRow
        Dim intIDEnlace As Integer = 0
        Dim blnExcluidos As Boolean = False

        'MODIFICADO MAY 2009
        Me.Grid.Update()
        DtGrid = MyBase.Grid.CheckedRecords

        'MODIFICADO MAY 2009

        If DtGrid Is Nothing OrElse DtGrid.Rows.Count = 0 Then
            Return LeerGridMensajes.RegNoSelec 'Algo anda mal...

        End If

        ' Clone copies only the schema. Fields written below, such as PlazoFabricacion, IDOrden
        ' and Nivel, must already be columns of the grid's source.
        Dt = DtGrid.Clone()

        'Añadir las columnas que necesitemos.
        Dt.Columns.Add("Enlace", Type.GetType("System.Int32"))
        Dt.Columns.Add("Origen", Type.GetType("System.Int32"))
        '¿Es necesario?
        Dt.Columns.Add("IDArticulo", Type.GetType("System.String"))

        'Preparamos el dt de los origenes.
        DtOrigen.Columns.Add("Origen", Type.GetType("System.Int32"))
        DtOrigen.Columns.Add("IDLineaOrigen", Type.GetType("System.Int32"))
        DtOrigen.Columns.Add("IDOrigen", Type.GetType("System.String"))
        DtOrigen.Columns.Add("NOrigen", Type.GetType("System.String"))
        DtOrigen.Columns.Add("Enlace", Type.GetType("System.Int32"))

        DtOrigen.Columns.Add("QAFabricar", Type.GetType("System.Double"))

        'Confeccion del nuevo, con los datos que ya tenemos.
        For Each drGrid In DtGrid.Select()
            'Si todo va bien, creamos el registro y ponemos sus cabeceras.
            If Nz(drGrid("QAFabricar"), 0) > 0 Then

                drCrear = Dt.NewRow()
                ' Enlace grows only for kept rows, so it runs 1..n without gaps and matches each
                ' line to its one origin row.
                intIDEnlace = intIDEnlace + 1 'Incrementamos el ID del enlace.
                drCrear("Enlace") = intIDEnlace
                drCrear("IDArticuloPadre") = drGrid("IDArticuloPadre")
                drCrear("IDComponente") = drGrid("IDComponente")
                '¿Es necesario esta columna? lo más fácil sería validar antes si tiene
                'datos, ¿no?
                drCrear("IDArticulo") = drGrid("IDComponente")
                drCrear("IdAlmacen") = drGrid("IdAlmacen")
                drCrear("QAFabricar") = drGrid("QAFabricar")
                ' The grid's calculated lead time becomes the manufacturing lead time of the new
                ' order.
                drCrear("PlazoFabricacion") = drGrid("PlazoCalculado")
                drCrear("Prioridad") = drGrid("Prioridad")
                drCrear("ParamMaterial") = drGrid("ParamMaterial")
                drCrear("ParamTerminado") = drGrid("ParamTerminado")
                drCrear("FechaInicio") = drGrid("FechaInicio")
                drCrear("FechaFin") = drGrid("FechaFin")
                drCrear("Origen") = enumofoTipoOrigen.Componentes
                drCrear("IDOrden") = drGrid("IDOrden")
                drCrear("NOrden") = drGrid("NOrden")
                'Fin MODIF
                drCrear("IdEstrComp") = Nz(drGrid("IdEstrComp"), Nothing)
                drCrear("Nivel") = drGrid("Nivel")

                'Creamos el Origen.
                drCrearOrigen = DtOrigen.NewRow()
                'Llenamos los datos del dtOrigen.
                drCrearOrigen("Origen") = enumofoTipoOrigen.Componentes
                ' The origin is the whole source order, not a line of it, so the line ID is
                ' DBNull.
                drCrearOrigen("IDLineaOrigen") = System.DBNull.Value
                drCrearOrigen("IDOrigen") = drGrid("IDOrden")
                drCrearOrigen("NOrigen") = drGrid("NOrden")
                drCrearOrigen("QAFabricar") = drGrid("QAFabricar")
                drCrearOrigen("Enlace") = intIDEnlace
                DtOrigen.Rows.Add(drCrearOrigen)
                Dt.Rows.Add(drCrear) 'Añadimos el registro

                'Que no se nos olvide anyadirlo a la tabla...
            Else
                'Control de error por cantidad negativa.
                blnExcluidos = True

            End If
        Next

        ' Any excluded row gives the warning code even when other rows were kept. Ok means every
        ' checked row had a positive quantity.
        If blnExcluidos Then Return LeerGridMensajes.CantidadVaciaOnegativa

        Return LeerGridMensajes.Ok

    End Function

    ''' <summary>
    ''' Returns True only when the user answers Yes. Codes not handled here, such as
    ''' CantidadNegativa or Errore, fall through and give the default False.
    ''' </summary>
    Private Function TratamientoMensajesLeerGrid(ByVal LngOk As Long) As Boolean

        Select Case LngOk

            Case LeerGridMensajes.Ok
                Return IIf(ExpertisApp.GenerateMessage("Se va a proceder a la Generación de Ordenes de Fabricación de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes, True, False)

            ' The range -4 To -3 covers RegNoSelec and CantidadVaciaOnegativa.
            Case LeerGridMensajes.RegNoSelec To LeerGridMensajes.CantidadVaciaOnegativa
                Select Case LngOk

                    Case LeerGridMensajes.CantidadVaciaOnegativa
                        Return IIf(ExpertisApp.GenerateMessage("Los registros que no tengan una cantidad mayor de cero no seran incluidos en el proceso. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes, True, False)

                    Case LeerGridMensajes.RegNoSelec
                        ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False

                End Select

        End Select
    End Function

    ''' <summary>
    ''' LoadParams must run before LoadForm, so that AdvNOrden and IDOrden are set before Execute
    ''' loads the grid.
    ''' </summary>
    Private Sub MntoOFsComponentes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then

            LoadButtons()
            Call LoadParams()
            Call LoadFormActions()
            Call LoadForm()
            Call LoadGridActions()
        End If
    End Sub

    Private Sub MntoOFsComponentes_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Call AplicarFiltros()
    End Sub

    Private Sub MntoOFsComponentes_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        Call LimpiarFiltros()
    End Sub

    Private Sub AdvNOrden_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvNOrden.SelectionChanged
        If Not e.Selected Is Nothing Then
            ' The ID comes from the first selected row. The grid is not re-queried here; that
            ' happens on the next Execute.
            Me.IDOrden = e.Selected.Rows(0).Item("IDOrden")
            Call LoadDatos(e.Selected)
        End If
    End Sub

    Private Sub ChkAgrupar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAgrupar.CheckedChanged
        Call AgruparPorNivel(ChkAgrupar.Checked)
    End Sub

    ''' <summary>
    ''' Unchecking and then checking the current row after its quantity changes leaves that row
    ''' checked, so the edited quantity is included by LeerGrid. Option Compare Text makes the key
    ''' match case-insensitive.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        Select Case e.Column.Key
            Case "QAFabricar"

                Me.Grid.UnCheckRecord()
                Me.Grid.CheckRecord()
        End Select
    End Sub

End Class
