' Lists sales delivery notes from one or several company databases, and lets the user assign,
' remove and print carrier note numbers and start DAA generation for the checked rows. The
' QueryExecuting handler turns the filter controls into a query on a view, runs it through
' GetQueryMultipleDB and rebinds the grid; every action then reads the grid's checked records.
' Assigning and removing branch on whether those records carry an Empresa column: the
' current-database path works on AlbaranVentaCabecera rows directly, while the multi-company path
' hands the table to AlbaranVentaCabecera routines. Two flags set while filtering gate assignment:
' a carrier filter must have been applied, and a pending Entregados choice forces a re-query
' first. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.Enumerations
Imports System.Windows.Forms
Imports System.Data
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class NotaTransportista
    Inherits Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' True while CmbEntregados shows any text; AccionAsignarNota then re-runs the query before
    ''' reading checked rows. LimpiarFiltros clears it.
    ''' </summary>
    Private mblnFiltroPendiente As Boolean
    ''' <summary>
    ''' Recomputed on every query from AdvFormaEnvio.Value; assigning a note number is refused while
    ''' it is False.
    ''' </summary>
    Private MBlnFiltroEnvio As Boolean

#Region "Miembros de Form"

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()

        ' Starting the note range as DBNull leaves both NotaTransportista bounds empty on the
        ' first query.
        Me.TxtNotaDesde.Value = DBNull.Value
        Me.TxtNotaHasta.Value = DBNull.Value
    End Sub

#End Region

#Region "Declaraciones"

#Region "Cargar Formulario"

#Region "Creación de Acciones"
    Private Sub LoadFormActions()
        Me.FormActions.Add("Asignar Nº de Nota", AddressOf AccionAsignarNota)
        Me.FormActions.Add("Desasignar Nº de Nota", AddressOf AccionDesasignarNota)
        Me.FormActions.Add("Imprimir Nota", AddressOf AccionImprimirNota)
        Me.AddSeparator()
        Me.FormActions.Add("Generar DAA", AddressOf AccionGenerarDAA)
    End Sub

    Private Sub LoadEnums()
        Me.CmbEntregados.DataSource = EnumData.EnumView("enumBoolean")
        Me.CmbEntregados.Value = 2
        Me.CmbTieneDAA.DataSource = EnumData.EnumView("enumBoolean")
        Me.CmbTieneDAA.Value = enumBoolean.Todos
    End Sub

    Private Sub LoadEmpresas()
        ' One user-database table feeds the three company filters and the grid's DropDownBaseDatos
        ' dropdown, so all of them list the same databases.
        Dim DtSource As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Comunes.GetUserDataBases, Nothing)
        Me.CmbEmpresaAlbaran.DataSource = DtSource
        Me.CmbEmpresaNota.DataSource = DtSource
        Me.CmbEmpresaDAA.DataSource = DtSource
        CType(Me.Grid.DropDowns("DropDownBaseDatos"), Janus.Windows.GridEX.GridEX).SetDataBinding(DtSource, Nothing)
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Cliente", AddressOf AccionAbrirCliente)
        Me.Grid.Actions.Add("Abrir Albaran", AddressOf AccionAbrirAlbaran)
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add("Abrir DAA", AddressOf AccionAbrirDAA)
        Me.Grid.Actions.Add("Abrir Transportista", AddressOf AccionAbrirTransportista)
    End Sub
#End Region

    Private Sub AccionAbrirCliente()
        ' Only rows from the database currently logged in open the customer form; rows from other
        ' companies do nothing. The name comparison is case-insensitive under Option Compare Text.
        If Me.Grid.GetValue("Empresa") = ExpertisApp.Token.DataBase.DataBaseName Then
            ' An open MCLIENTE is closed first so the form reopens with the new IDCliente filter.
            If ExpertisApp.IsFormOpen("MCLIENTE") Then ExpertisApp.CloseForm("MCLIENTE")
            ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente")))
        End If
    End Sub

    Private Sub AccionAbrirAlbaran()
        If Me.Grid.GetValue("Empresa") = ExpertisApp.Token.DataBase.DataBaseName Then
            If ExpertisApp.IsFormOpen("MALB") Then ExpertisApp.CloseForm("MALB")
            ExpertisApp.OpenForm("MALB", New FilterItem("IDAlbaran", FilterOperator.Equal, Me.Grid.GetValue("IDAlbaran")))
        End If
    End Sub

    Private Sub AccionAbrirDAA()
        ' Rows without a DAA are ignored; unlike the customer and albaran actions, this one does
        ' not check the row's company.
        If Length(Me.Grid.GetValue("IDDAA")) > 0 Then ExpertisApp.OpenForm("BDGDAA", New GuidFilterItem("IDDAA", Me.Grid.GetValue("IDDAA")))
    End Sub

    Private Sub AccionAbrirTransportista()
        If Length(Me.Grid.GetValue("IDFormaEnvio")) > 0 Then ExpertisApp.OpenForm("MFE", New FilterItem("IDFormaEnvio", FilterOperator.Equal, Me.Grid.GetValue("IDFormaEnvio")))
    End Sub

    Private Sub LimpiarFiltros()
      'CAMPOS FILTROS
        Me.AdvAlbaranDesde.Text = String.Empty
        Me.AdvAlbaranDesde.Value = Nothing

        Me.AdvAlbaranHasta.Text = String.Empty
        Me.AdvAlbaranHasta.Value = Nothing

        Me.ClbFechaDesde.TextBox.Clear()

        Me.ClbFechaHasta.TextBox.Clear()

        Me.AdvFormaEnvio.Text = String.Empty
        Me.AdvFormaEnvio.Value = Nothing

        ' The flag is reset after the combo value changes, so whatever the TextChanged handler
        ' sets is overridden.
        Me.CmbEntregados.Value = 0
        Me.mblnFiltroPendiente = False

        Me.CmbTieneDAA.Value = enumBoolean.Todos
    End Sub

    Private Sub AccionAsignarNota()
        ' The flag comes from the last query, so the carrier filter has to be applied, not just
        ' typed, before assigning.
        If Me.MBlnFiltroEnvio Then
            If Me.mblnFiltroPendiente Then Me.Execute()
            Dim DtGrid As DataTable = Me.Grid.CheckedRecords
            If Not DtGrid Is Nothing AndAlso DtGrid.Rows.Count > 0 Then
                ' Continues if at least one checked row still lacks a note. Rows that already have
                ' one are left out later by the current-database path.
                If Not DtGrid.Select("NotaTransportista IS NULL") Is Nothing AndAlso DtGrid.Select("NotaTransportista IS NULL").Length > 0 Then
                    ' An Empresa column in the checked data sends all rows to the multi-company
                    ' routine; otherwise only the current database's counter is used.
                    If DtGrid.Columns.Contains("Empresa") Then
                        Me.AccionAsignarNotaEmpresas(DtGrid)
                    Else
                        Me.AccionAsignarNotaEmpresaActual(DtGrid)
                    End If
                Else
                    ExpertisApp.GenerateMessage("Existen Albaranes con notas de Transporte.")
                End If
            Else
                ExpertisApp.GenerateMessage("No se han seleccionado líneas.")
            End If
        Else
            ExpertisApp.GenerateMessage("Es necesario filtrar por Transportista para ejecutar esta acción.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub AccionAsignarNotaEmpresaActual(ByVal DtGrid As DataTable)
        Dim OP As Parametro = New Parametro
        ' Parameter CNTRANS holds, in Valor, the ID of the counter that numbers carrier notes.
        ' Each failure level below reports a different message.
        Dim DtPar As DataTable = OP.SelOnPrimaryKey("CNTRANS")
        If Not DtPar Is Nothing AndAlso DtPar.Rows.Count > 0 Then
            If Length(DtPar.Rows(0)("Valor")) > 0 Then
                Dim OCon As Contador = New Contador
                Dim DtContador As DataTable = OCon.SelOnPrimaryKey(DtPar.Rows(0)("Valor"))
                If Not DtContador Is Nothing AndAlso DtContador.Rows.Count > 0 Then

                    Dim IDAlbaranes() As String
                    Dim intIndice As Integer
                    ' The array is sized to all checked rows, but only unassigned ones fill it.
                    ' For example, with 3 checked rows and 1 already numbered, it holds {A, B,
                    ' Nothing}.
                    ReDim IDAlbaranes(DtGrid.Rows.Count - 1)
                    intIndice = 0

                    For Each DR As DataRow In DtGrid.Select("NotaTransportista IS NULL")
                        IDAlbaranes(intIndice) = CType(DR("IDAlbaran"), String)
                        intIndice += 1
                    Next

                    Dim OBj As AlbaranVentaCabecera = New AlbaranVentaCabecera
                    Dim DtAlbaranes As DataTable = OBj.Filter(New InListFilterItem("IDAlbaran", IDAlbaranes))
                    For Each DRAlbaran As DataRow In DtAlbaranes.Select
                        ' Every selected albaran receives the same current counter value, so they
                        ' share one note number.
                        DRAlbaran("NotaTransportista") = DtContador.Rows(0)("Contador")
                    Next

                    OBj.Update(DtAlbaranes)

                    ' The counter is advanced only after the albaranes are saved, so the value
                    ' just written is used once.
                    ExpertisApp.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, DtContador.Rows(0)("IDContador"))
                    ExpertisApp.GenerateMessage("Se ha asignado la nota | a los registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, New Object() {DtContador.Rows(0)("Contador")})
                    ' Printing runs before the checks are cleared. With CheckNulls False it takes
                    ' every checked row, and the report view is queried fresh, so it shows the new
                    ' number.
                    AccionImprimirNota(False)

                    Me.UnCheckAllRecords()
                    Me.Execute()
                Else
                    ExpertisApp.GenerateMessage("El contador | no existe o no está correctamente configurado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, New Object() {"CNTRANS"})
                End If
            Else
                ExpertisApp.GenerateMessage("El parámetro CNTRANS no tiene valor establecido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("El parámetro CNTRANS no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub AccionAsignarNotaEmpresas(ByVal DtGrid As DataTable)
        ' The server-side routine gets every checked row and returns the note text shown to the
        ' user.
        Dim str4 As String = ExpertisApp.ExecuteTask(Of DataTable, String)(AddressOf AlbaranVentaCabecera.AsignarNotasTransportistaMultiEmpresa, DtGrid)

        ExpertisApp.GenerateMessage("Se ha asignado la nota | a los registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, New Object() {str4})

        ' Same order as the single-database path: print while rows are still checked, then clear
        ' the checks and re-query.
        AccionImprimirNota(False)

        Me.UnCheckAllRecords()
        Me.Execute()

    End Sub


    ''' <summary>
    ''' Unlike assigning, removing needs no carrier filter.
    ''' </summary>
    Private Sub AccionDesasignarNota()
        Dim DtGrid As DataTable = Me.Grid.CheckedRecords
        If Not DtGrid Is Nothing AndAlso DtGrid.Rows.Count > 0 Then
            If DtGrid.Columns.Contains("Empresa") Then
                AccionDesasignarNotaEmpresas(DtGrid)
            Else
                AccionDesasignarNotaEmpresaActual(DtGrid)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.")
        End If
    End Sub

    Private Sub AccionDesasignarNotaEmpresaActual(ByVal DtGrid As DataTable)
        '** Removemos el nº de nota
        Dim IDAlbaranes() As String
        Dim intIndice As Integer
        ReDim IDAlbaranes(DtGrid.Rows.Count - 1)
        intIndice = 0


        ' Only rows that already have a note fill the array; the remaining slots stay Nothing.
        For Each DR As DataRow In DtGrid.Select("NotaTransportista IS not NULL")
            IDAlbaranes(intIndice) = CType(DR("IDAlbaran"), String)
            intIndice += 1
        Next

        Dim OBj As AlbaranVentaCabecera = New AlbaranVentaCabecera
        Dim DtAlbaranes As DataTable = OBj.Filter(New InListFilterItem("IDAlbaran", IDAlbaranes))
        ' The albaran headers are loaded before the user confirms; answering No discards them
        ' unsaved.
        If ExpertisApp.GenerateMessage("Va a eliminar el número de nota de todos los albaranes seleccionados. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            For Each DRAlbaran As DataRow In DtAlbaranes.Select
                ' DBNull clears the note so the albaran again counts as not delivered in the
                ' Entregados filter.
                DRAlbaran("NotaTransportista") = System.DBNull.Value
            Next

            OBj.Update(DtAlbaranes)

            Me.UnCheckAllRecords()
            Me.Execute()

            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub AccionDesasignarNotaEmpresas(ByVal DtGrid As DataTable)
        ' The multi-company routine works on the whole checked table without a confirmation
        ' prompt.
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf AlbaranVentaCabecera.DesAsignarNotasTransportistaMultiEmpresa, DtGrid)

        Me.UnCheckAllRecords()
        Me.Execute()

        ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' CheckNulls True, as used from the menu, prints only rows that already have a note; the
    ''' assignment paths pass False to print every checked row.
    ''' </summary>
    Private Sub AccionImprimirNota(Optional ByVal CheckNulls As Boolean = True)
        Dim DtGrid As DataTable = Me.Grid.CheckedRecords
        If Not DtGrid Is Nothing AndAlso DtGrid.Rows.Count > 0 Then
            ' Multi-company mode prints the checked rows as they are, with no grouping.
            If Not Me.ChkMultiEmpresa.Checked Then
                Dim IDAlbaranes() As String
                Dim intIndice As Integer
                Dim blnRecord As Boolean

                ReDim IDAlbaranes(DtGrid.Rows.Count - 1)
                intIndice = 0
                blnRecord = False
                ' An empty Select filter returns every checked row.
                For Each DR As DataRow In DtGrid.Select(IIf(CheckNulls, "NotaTransportista IS NOT NULL", String.Empty))
                    IDAlbaranes(intIndice) = CType(DR("IDAlbaran"), String)
                    intIndice += 1
                    blnRecord = True
                Next

                ' blnRecord is needed because the array length always equals the checked count,
                ' even when no row matched the filter.
                If (IDAlbaranes.Length > 0 AndAlso blnRecord <> False) OrElse Not CheckNulls Then
                    Dim ODB As DataEngine = New DataEngine
                    Dim Filter As New Filter
                    Filter.Add(New InListFilterItem("IDAlbaran", IDAlbaranes))
                    Dim Dt As DataTable = ODB.Filter("vRptNotaTransportistaAgrupada", Filter)
                    If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                        Dim DtAgrupado As DataTable = Dt.Clone
                        Dim Filtro As String
                        Dim blnExisteAgrupacion As Boolean

                        For Each Dr As DataRow In Dt.Select
                            blnExisteAgrupacion = False
                            ' Group key is customer, delivery address, carrier and note.
                            ' IDDireccion is compared without quotes and needs IS NULL for missing
                            ' values, because "=" never matches a null.
                            Filtro = "IDCliente='" & Dr("IDCliente") & "' AND " & IIf(Dr.IsNull("IDDireccion"), "IDDireccion IS NULL", "IDDireccion=" & Dr("IDDireccion")) & " AND IDFormaEnvio='" & Dr("IDFormaEnvio") & "' AND NotaTransportista='" & Dr("NotaTransportista") & "'"
                            Dim DrAgrupar() As DataRow = DtAgrupado.Select(Filtro)
                            Dim DrGrupo As DataRow
                            If DrAgrupar.Length = 0 Then
                                blnExisteAgrupacion = False
                                Dim DrNewRow As DataRow = DtAgrupado.NewRow
                                DtAgrupado.Rows.Add(DrNewRow)
                                DrGrupo = DrNewRow
                            Else
                                blnExisteAgrupacion = True
                                DrGrupo = DrAgrupar(0)
                            End If

                            For Each Col As DataColumn In Dt.Columns
                                ' Boxes and gross weight are summed per group, with nulls counted
                                ' as 0. For example, albaranes A1 (3 boxes, 10 kg) and A2 (2
                                ' boxes, 5 kg) sharing a key give one row with 5 boxes and 15 kg.
                                If Col.ColumnName = "totcajas" OrElse Col.ColumnName = "PesoBrutoTotal" Then
                                    If blnExisteAgrupacion Then
                                        DrGrupo.Item(Col.ColumnName) += Nz(Dr(Col.ColumnName), 0)
                                    Else
                                        DrGrupo.Item(Col.ColumnName) = Nz(Dr(Col.ColumnName), 0)
                                    End If
                                ElseIf Not Col.ColumnName = "IDAlbaranDesde" And _
                                    Not Col.ColumnName = "IDAlbaranHasta" And _
                                    Not Col.ColumnName = "FechaDesde" And _
                                    Not Col.ColumnName = "FechaHasta" Then
                                    DrGrupo.Item(Col.ColumnName) = Dr(Col.ColumnName)
                                End If
                            Next

                            'AJUSTES DE ALBARANES CON IDALBARANDESDE/HASTA Y FECHAS
                            If DrGrupo.IsNull("IDAlbaranDesde") Then DrGrupo.Item("IDAlbaranDesde") = Dr("IDAlbaran")
                            ' A new group row starts with nulls, so its first albaran seeds both
                            ' ends of the range.
                            If DrGrupo.IsNull("IDAlbaranHasta") Then DrGrupo.Item("IDAlbaranHasta") = Dr("IDAlbaran")
                            If DrGrupo.IsNull("FechaDesde") Then DrGrupo.Item("FechaDesde") = Dr("FechaAlbaran")
                            If DrGrupo.IsNull("FechaHasta") Then DrGrupo.Item("FechaHasta") = Dr("FechaAlbaran")

                            ' Widen the range with this row. For the A1/A2 example, IDAlbaranDesde
                            ' ends as A1 and IDAlbaranHasta as A2, and the dates span both
                            ' albaranes.
                            If DrGrupo.Item("IDAlbaranDesde") > Dr("IDAlbaran") Then DrGrupo.Item("IDAlbaranDesde") = Dr("IDAlbaran")
                            If DrGrupo.Item("IDAlbaranHasta") < Dr("IDAlbaran") Then DrGrupo.Item("IDAlbaranHasta") = Dr("IDAlbaran")
                            If DrGrupo.Item("FechaDesde") > Dr("FechaAlbaran") Then DrGrupo.Item("FechaDesde") = Dr("FechaAlbaran")
                            If DrGrupo.Item("FechaHasta") < Dr("FechaAlbaran") Then DrGrupo.Item("FechaHasta") = Dr("FechaAlbaran")

                        Next

                        ' NOTATRANSA is printed from the grouped table, one row per note,
                        ' customer, address and carrier. If the view returns nothing, no report
                        ' opens and no message appears.
                        Dim Report As Report = New Report("NOTATRANSA")
                        Report.DataSource = DtAgrupado
                        ExpertisApp.OpenReport(Report)
                    End If
                Else
                    ExpertisApp.GenerateMessage("Las lineas seleccionadas no tienen asignado el Nº de Nota de Transportista.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                '** Filtramos los que cumplen con el parámetro de entrada
                DtGrid.DefaultView.RowFilter = IIf(CheckNulls, "NotaTransportista IS NOT NULL", String.Empty)

                If DtGrid.DefaultView.Count > 0 Then
                    Dim Report As Report = New Report("NOTATRANSMULTI")
                    Report.DataSource = DtGrid.DefaultView
                    ExpertisApp.OpenReport(Report)

                    ' The row filter is removed after the report opens, so the checked table is no
                    ' longer filtered.
                    DtGrid.DefaultView.RowFilter = String.Empty
                Else
                    ExpertisApp.GenerateMessage("Las lineas seleccionadas no tienen asignado el Nº de Nota de Transportista.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.")
        End If
    End Sub

    Private Sub AccionGenerarDAA()
        Dim DtSelected As DataTable = CheckedRecords
        If DtSelected Is Nothing OrElse DtSelected.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.")
            Exit Sub
        End If
        ' Generation is refused if any selected albaran already has a DAA.
        If ValidarSeleccion(DtSelected) Then
            Dim frmDaa As New frmSelectDaa
            ' Customer and delivery address come from the first selected row only. The address is
            ' passed only when it is present and not 0.
            frmDaa.IDCliente = DtSelected.Rows(0).Item("IDCliente")
            If Length(DtSelected.Rows(0).Item("IDDireccion")) > 0 _
                AndAlso DtSelected.Rows(0).Item("IDDireccion") <> 0 Then
                frmDaa.IDDireccionEnvioAV = DtSelected.Rows(0).Item("IDDireccion")
            End If
            For Each dr As DataRow In DtSelected.Rows
                ' Each albaran is passed with the Guid of its database, so rows from several
                ' companies can go into one DAA.
                frmDaa.AñadirRegistro(CType(dr.Item("IDAlbaran"), String), New Guid(dr.Item("IDBaseDatos").ToString))
            Next
            frmDaa.ShowDialog()
        Else
            ExpertisApp.GenerateMessage("Compruebe que los albaranes seleccionados no tengan DAA.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Function ValidarSeleccion(ByVal dttOrigen As DataTable) As Boolean
        ' True only when none of the rows has an IDDAA.
        Dim drrFound() As DataRow = dttOrigen.Select("IDDAA IS NOT NULL")
        If drrFound.Length > 0 Then Return False
        Return True
    End Function

#End Region

#Region "Cierra Formulario"

#End Region

#End Region

#Region "Funcionalidad"

    Private Sub NotaTransportista_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Actions and combo sources are set up when the form loads, before any query runs.
        Me.LoadFormActions()
        Me.LoadGridActions()
        Me.LoadEnums()
        Me.LoadEmpresas()
    End Sub

    Private Sub NotaTransportista_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.Date)
        e.Filter.Add("IDAlbaran", FilterOperator.GreaterThanOrEqual, Me.AdvAlbaranDesde.Value)
        e.Filter.Add("IDAlbaran", FilterOperator.LessThanOrEqual, Me.AdvAlbaranHasta.Value)
        e.Filter.Add("NotaTransportista", FilterOperator.GreaterThanOrEqual, Me.TxtNotaDesde.Value)
        e.Filter.Add("NotaTransportista", FilterOperator.LessThanOrEqual, Me.TxtNotaHasta.Value)
        e.Filter.Add("IDFormaEnvio", FilterOperator.Equal, Me.AdvFormaEnvio.Text, FilterType.String)
        ' The gate uses the control's Value, while the filter just above uses its Text.
        MBlnFiltroEnvio = IIf(Length(Me.AdvFormaEnvio.Value) > 0, True, False)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advCliente.Value, FilterType.String)
        e.Filter.Add("CifCliente", FilterOperator.Equal, Me.advCifCliente.Text, FilterType.String)
        If Length(Me.AdvNDAA.Value) > 0 Then
            e.Filter.Add(New GuidFilterItem("IDDAA", Me.AdvNDAA.Value))
        End If
        If Me.CmbTieneDAA.Value <> enumBoolean.Todos Then
            ' Si keeps rows that have a DAA (IDDAA not null) and No keeps rows without one.
            e.Filter.Add(New IsNullFilterItem("IDDAA", IIf(Me.CmbTieneDAA.Value = enumBoolean.Si, False, True)))
        End If
        ' "Delivered" here means a carrier note has been assigned.
        If Me.CmbEntregados.Value = enumBoolean.Si Then
            e.Filter.Add(New IsNullFilterItem("NotaTransportista", False))
        ElseIf Me.CmbEntregados.Value = enumBoolean.No Then
            e.Filter.Add(New IsNullFilterItem("NotaTransportista", True))
        End If
        If Length(Me.CmbEmpresaNota.Value) > 0 Then
            ' These filter by the database that issued the note or the DAA, not by where the
            ' albaran lives.
            e.Filter.Add(New GuidFilterItem("NotaTransportistaBaseDatos", Me.CmbEmpresaNota.Value))
        End If
        If Length(Me.CmbEmpresaDAA.Value) > 0 Then
            e.Filter.Add(New GuidFilterItem("IDDAABaseDatos", Me.CmbEmpresaDAA.Value))
        End If

        ' A separate filter limits which databases are queried (IDBaseDatos); it is passed apart
        ' from the row filter in e.Filter.InnerFilter.
        Dim FLtFilter As New Filter

        If Length(Me.CmbEmpresaAlbaran.Value) > 0 Then
            FLtFilter.Add(New GuidFilterItem("IDBaseDatos", Me.CmbEmpresaAlbaran.Value))
        End If
        Dim OBE As BEGetQueryMultipleDB.DataGetQueryMultipleDB

        Dim DtMultiDB As New DataTable
        Dim ODBQueryMultiDB As New Cyrinex.Expertis.Application.ERP.CommonClasses.GetQueryMultipleDB
        Me.ViewName = "vfrmNotaTransportista"
        ' The last argument switches between querying only the current database and querying all
        ' the user's databases.
        OBE = New BEGetQueryMultipleDB.DataGetQueryMultipleDB(Me.ViewName, e.Filter.InnerFilter, FLtFilter, Me.ChkMultiEmpresa.Checked)

        DtMultiDB = ODBQueryMultiDB.Execute(OBE)

        ' The grid is unbound before the check column is added to the new table.
        Me.Grid.DataSource = Nothing
        Me.Grid.AddCheckColumnToDataSource(DtMultiDB)

        If Me.ChkMultiEmpresa.Checked = False Then
            If Me.Grid.RootTable.Groups.Count > 0 Then
                Me.Grid.RootTable.Groups.Clear()
            End If
            ' The Empresa column is hidden in single-database mode, and any leftover grouping is
            ' removed.
            Me.Grid.Columns("Empresa").Visible = False
        Else
            ' The Empresa group is added only when no grouping exists, so repeated queries do not
            ' stack groups.
            If Me.Grid.RootTable.Groups.Count = 0 Then
                '** Primer Agrupamos por Base de Datos si es Multiempresa
                Me.Grid.Columns("Empresa").Visible = True
                Me.Grid.RootTable.Groups.Clear()

                Dim GexGpo As New Janus.Windows.GridEX.GridEXGroup
                GexGpo.Column = Me.Grid.Columns("Empresa")
                GexGpo.GroupPrefix = "Empresa:"
                GexGpo.HeaderCaption = "Empresa"
                GexGpo.SortOrder = Janus.Windows.GridEX.SortOrder.Ascending
                Me.Grid.RootTable.Groups.Add(GexGpo)
            End If
        End If

        'Inicializamos los eventos para poder leer los datos
        Me.BindEditEvents(DtMultiDB)
        Me.Grid.DataSource = DtMultiDB

    End Sub

    Private Sub NotaTransportista_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.LimpiarFiltros()
    End Sub

    Private Sub CmbEntregados_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbEntregados.TextChanged
        Me.mblnFiltroPendiente = IIf(Me.CmbEntregados.Text.Length > 0, True, False)
    End Sub

    Private Sub ChkMultiEmpresa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMultiEmpresa.CheckedChanged
        Me.LblEmpresaAlbaran.Visible = Me.ChkMultiEmpresa.Checked
        Me.CmbEmpresaAlbaran.Visible = Me.ChkMultiEmpresa.Checked

        If Me.ChkMultiEmpresa.Checked = False Then
            Me.CmbEmpresaAlbaran.Text = String.Empty
            ' Clearing the value keeps QueryExecuting from adding an IDBaseDatos filter once
            ' multi-company mode is off.
            Me.CmbEmpresaAlbaran.Value = String.Empty
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                ' The database columns cannot be edited from the grid; other columns keep the
                ' grid's own edit settings.
                Case "IDDAABaseDatos", "NotaTransportistaBaseDatos"
                    e.Cancel = True
            End Select
        End With
    End Sub

#End Region


End Class
