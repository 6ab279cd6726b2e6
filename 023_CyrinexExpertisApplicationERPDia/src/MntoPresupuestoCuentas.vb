Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class MntoPresupuestoCuenta

#Region "Eventos"

    Private Sub MntoPresupuestoCont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid stays hidden until a query returns data.
        Grid.Visible = False
        LoadFormActions()
        SettingSAAS()
    End Sub

#End Region


#Region "Constructor y variables generales del mantenimiento"
    Public Sub New()

        ' Llamada necesaria para el l Diseñador de Windows Forms
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.mintTipoPresupuesto = enumTipoPresup.Ninguno
        Me.HideAdditionalPanel = True

    End Sub

#End Region

#Region "Procedimientos privados del mantenimiento"
    Private Sub SettingSAAS()
        Dim bInstalacionSaaS As Boolean = New Parametro().ExpertisSAAS()
        If bInstalacionSaaS Then
            ' SaaS installations hide the budget toggle command.
            Me.Toolbar.Commands.Item("TogglePresupuesto").Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Private Sub LoadFormActions()
        ' Clearing first leaves exactly these three actions, even if the list already held
        ' entries.
        Me.FormActions.Clear()
        Me.FormActions.Add("Alta de Cuentas Presupuestarias", New ActionProcedure(AddressOf Me.AccionAltaCuentas))
        Me.FormActions.Add("Copia de Cuentas Presupuestarias", New ActionProcedure(AddressOf Me.AccionCopiarCuentas))
        Me.FormActions.Add("Baja de Cuentas Presupuestarias", New ActionProcedure(AddressOf Me.AccionBajaCuentas))
    End Sub

    Protected Overrides Sub QueryExecutingBaseCuentas()

        ' Appending String.Empty turns a Nothing text into "" so the length test is always valid.
        If Len(Me.FwiEjercicio.Text & String.Empty) > 0 Then
            'Cargo el array con los periodos para el Ejercicio selecionado
            CargarPeriodos()

            Me.Cursor = Cursors.WaitCursor
            ' Busco los datos de la BBDD y si existen, hago las columnas para cada uno de los meses 
            If CargarDataTableGrid() Then
                ' Si ha mostrado datos,configuro el Grid
                ConfigurarGrid()
                Me.Grid.Visible = True

            Else
                'Si no hay presupuesto no mostrara el grip y limpiara el campo de la  cuenta contable
                Grid.Visible = False
                ' Clears the description so it does not show an account from a previous fiscal
                ' year.
                fwiDescCuenta.Text = String.Empty
            End If
            Me.Cursor = Cursors.Default
        Else
            Me.Grid.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Con este procedimineto cargo en un DataTable los periodos de cierre existentes en la configuracion  para l Ejercicio selecionado
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CargarPeriodos()
        Dim objFilter As New Filter
        objFilter.Add(New StringFilterItem("IDEjercicio", Me.FwiEjercicio.Text))
        objFilter.Add(New IsNullFilterItem("FechaDesde", False))
        ' Only periods with a start date are loaded. Ordering by Secuencia fixes the left-to-right
        ' order of the month columns.
        Me.mdtCierre = (New Cierre).Filter(objFilter, "Secuencia")
    End Sub

    Private mdtCierre As DataTable
    ''' <summary>
    ''' Con este procedmiento cargo los datos de la cuetna presupuestaria en un DataTable 
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Function CargarDataTableGrid() As Boolean


        Dim hayDatos As Boolean = False
        ' The sort order here drives the grouping loop below, so it must keep IDCContable ahead of
        ' the centre columns.
        Dim dtPres As DataTable = New DataEngine().Filter("vMntoPresupuestoCont", New StringFilterItem("IDEjercicio", Me.FwiEjercicio.Text), , "IDEjercicio,IDCContable,IDCentroCoste,IDCentroGestion")
        If dtPres.Rows.Count > 0 Then
            Dim dtGrid As DataTable
            dtGrid = Me.CrearDTGrid

            Dim desCCont As String = String.Empty
            Dim drNew As DataRow
            Dim drPres As DataRow
            ' Rows must arrive sorted by account, as the sort in the query above ensures. A new
            ' grid row is started only when IDCContable differs from the previous row, so every
            ' cost and management centre of one account falls into the same grid row.
            For Each drPres In dtPres.Rows
                If desCCont <> drPres("IDCContable") Then
                    drNew = dtGrid.NewRow
                    drNew("IdEjercicio") = Me.FwiEjercicio.Text
                    drNew("IDCContable") = drPres("IDCContable") & String.Empty
                    drNew("DescCContable") = drPres("DescCContable") & String.Empty
                End If

                ' Month columns start right after "Presupuesto" because CrearDTGrid adds four
                ' fixed columns first. Each month column is named after its IDMesCierre, and that
                ' name is what gets matched here.
                For col As Integer = dtGrid.Columns("Presupuesto").Ordinal + 1 To dtGrid.Columns.Count - 1
                    If drPres("IDMesCierre") = dtGrid.Columns(col).ColumnName Then
                        ' Amounts of the same account and month are added together. For example,
                        ' two centres with 100 and 50 for period 1 give 150. The Nz on the grid
                        ' cell covers the first amount, when the cell is still DBNull.
                        drNew(col) = Nz(drPres("ImporteA"), 0) + Nz(drNew(col), 0)
                    End If
                Next

                ' The row is added on the first source row of each account. Later amounts still
                ' reach it because drNew refers to the same DataRow object.
                If desCCont <> drPres("IDCContable") Then
                    dtGrid.Rows.Add(drNew)
                    desCCont = drPres("IDCContable") & String.Empty
                End If
            Next

            Me.grid.DataSource = dtGrid.Copy
            ' RetrieveStructure rebuilds the grid columns from the new table, so ConfigurarGrid
            ' must run after this to restore widths, captions and hidden columns.
            Me.Grid.RetrieveStructure()
        Else
            Me.grid.DataSource = Nothing
        End If


        ' Data is reported only when the grid has at least one row. An empty result hides the
        ' grid.
        If Not Me.Grid.DataSource Is Nothing AndAlso CType(Me.Grid.DataSource, DataTable).Rows.Count > 0 Then
            hayDatos = True
        End If

        Return hayDatos
    End Function

    ''' <summary>
    ''' Con esta funcion creo el datatable donde se vuelcan los datos obtenidos para presentar en el Grid,
    ''' es muy similar a la tabla virtual
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CrearDTGrid() As DataTable
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow

        With dt.Columns

            .Clear()
            .Add("IDEjercicio", GetType(String))
            .Add("IDCContable", GetType(String))
            .Add("DescCContable", GetType(String))
            .Add("Presupuesto", GetType(Double))
            'Por cada mes de cierre del ejercicio creo su columna y una cabecera para identificarla 
            If mdtCierre IsNot Nothing AndAlso mdtCierre.Rows.Count > 0 Then
                For Each dr In mdtCierre.Rows
                    .Add(dr("IDMesCierre"), GetType(Double))
                Next
            End If

        End With
        Return dt.Copy()
    End Function

    ''' <summary>
    ''' Una vez creada la tabla virtual vuelco los datos obtenidos de la BBDD y hago los cambios oportunos para configurar el Grid respecto al 
    ''' texto de las cabeceras y formato 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ConfigurarGrid()

        Dim anchoColumnas, colCount, anchoTotal, areaTotal As Integer
        With Me.Grid
            .ForeColor = Color.DarkBlue

            .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True

            ' Fijo las primeras columnas 
            .FrozenColumns = 2

            ' Columna con el Identificador de Cuenta Contable
            .Columns("IdCContable").Width = 100
            ' All visible columns are NoEdit. Budget amounts change only through the dialog opened
            ' from the "Presupuesto" column.
            .Columns("IdCContable").EditType = Janus.Windows.GridEX.EditType.NoEdit
            .Columns("IDCContable").Position = 1
            .Columns("IDCContable").Caption = "C. Contable"

            ' Columna Identificador de presupuesto
            .Columns("Presupuesto").Width = 20
            .Columns("Presupuesto").ColumnType = Janus.Windows.GridEX.ColumnType.Image
            .Columns("Presupuesto").Image = Me.ImageList1.Images.Item(0)
            .Columns("Presupuesto").ImageIndex = 0
            .Columns("Presupuesto").Position = 2

            ' Ocultar columnas 
            .Columns("DescCContable").Visible = False
            .Columns("IdEjercicio").Visible = False

            ' Counts only the month columns, those after "Presupuesto".
            colCount = .Columns.Count - (.Columns("Presupuesto").Index + 1)

            ' Columna Identificador de Cuentas contables y columna de presupuesto
            anchoTotal = .Columns("IdCContable").Width + .Columns("Presupuesto").Width

            areaTotal = .Width - 100 - anchoTotal

            ' Example: with a grid width of 448, areaTotal = 448 - 100 - 120 = 228. With 12
            ' periods each column gets 19, which is raised to the 100 minimum, so the months
            ' scroll while the two frozen columns stay visible.
            If colCount > 0 Then anchoColumnas = areaTotal / colCount
            If anchoColumnas < 100 Then anchoColumnas = 100

            For col As Integer = .Columns("Presupuesto").Index + 1 To .Columns.Count - 1
                .Columns(col).Width = anchoColumnas
                .Columns(col).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
                .Columns(col).TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                ' Asigno el formato definido para valores numericos en el proyecto
                .Columns(col).FormatString = Settings.NumericFormat
                .Columns(col).EditType = Janus.Windows.GridEX.EditType.NoEdit

                'Muestro la cabecera segun la configuracion del presupeusto
                Dim objFiltre As New Filter
                objFiltre.Add(New NumberFilterItem("IDMesCierre", .Columns(col).Key))
                ' If no closing period matches the column key, the header keeps the key as its
                ' caption.
                Dim dr As DataRow() = mdtCierre.Select(objFiltre.Compose(New AdoFilterComposer))
                If Not dr Is Nothing AndAlso dr.Length > 0 Then
                    .Columns(col).Caption = dr(0)("DescMesCierre")
                End If
            Next

        End With

    End Sub

    ''' <summary>
    ''' Lanza la pantalla de copiar, baja o alta de presupuestos
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AccionCopiarCuentas()
        ' All three bulk actions need a fiscal year and reload the grid only when the dialog ends
        ' with OK.
        If Me.FwiEjercicio.Text & String.Empty <> String.Empty Then
            Dim frmOpPresupuesto As New frmOperacionesCContables
            frmOpPresupuesto.Ejercicio = Me.FwiEjercicio.Text
            frmOpPresupuesto.OperacionCContable = frmOperacionesCContables.enumTipoOperacion.Copia

            If frmOpPresupuesto.ShowDialog = DialogResult.OK Then
                ' Si se termino con éxito, visualizar
                Me.QueryExecutingBaseCuentas()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe introducir el Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub AccionBajaCuentas()
        If Me.FwiEjercicio.Text & String.Empty <> String.Empty Then
            Dim frmOpPresupuesto As New frmOperacionesCContables
            frmOpPresupuesto.Ejercicio = Me.FwiEjercicio.Text
            frmOpPresupuesto.OperacionCContable = frmOperacionesCContables.enumTipoOperacion.Baja

            If frmOpPresupuesto.ShowDialog = DialogResult.OK Then
                ' Si se termino con éxito, visualizar
                Me.QueryExecutingBaseCuentas()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe introducir el Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub AccionAltaCuentas()
        If Me.FwiEjercicio.Text & String.Empty <> String.Empty Then
            Dim frmOpPresupuesto As New frmOperacionesCContables
            frmOpPresupuesto.Ejercicio = Me.FwiEjercicio.Text
            frmOpPresupuesto.OperacionCContable = frmOperacionesCContables.enumTipoOperacion.Alta

            If frmOpPresupuesto.ShowDialog = DialogResult.OK Then
                ' Si se termino con éxito, visualizar
                Me.QueryExecutingBaseCuentas()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe introducir el Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
#End Region

#Region "Grid"
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim col As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint()
        If Not col Is Nothing Then
            Dim area As Janus.Windows.GridEX.GridArea = Me.Grid.HitTest
            ' Only a click on a data cell of the "Presupuesto" column opens the account budget.
            ' Header and empty-area clicks are ignored.
            If area = Janus.Windows.GridEX.GridArea.Cell Then
                Dim key As String = col.Key
                Select Case key
                    Case "Presupuesto"
                        If Len(Me.FwiEjercicio.Text & Nothing) > 0 Then

                            Dim frmPres As New frmPresupuestoCuenta()
                            frmPres.Ejercicio = Me.FwiEjercicio.Text
                            frmPres.DescEjercicio = lblcFwiEjercicio.Text
                            ' Account and description are read from the current row, which
                            ' includes the hidden DescCContable column.
                            frmPres.IDCContable = Me.Grid.Value(Me.Grid.Columns("IdCContable").Index)
                            frmPres.DescCContable = Me.Grid.Value(Me.Grid.Columns("DescCContable").Index)
                            ' Reloads only on OK, so a cancelled dialog keeps the current grid.
                            If frmPres.ShowDialog() = DialogResult.OK Then
                                ' Si ha cambiado los datos, recargamos los datos
                                Me.QueryExecutingBaseCuentas()
                            End If
                        End If
                End Select
            End If
        End If
    End Sub

    Private Sub Grid_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged

        If Length(Me.FwiEjercicio.Text) > 0 Then
            ' Row below zero means no data row is current, so the description is left unchanged.
            If Me.Grid.Visible AndAlso Not Me.grid.DataSource Is Nothing AndAlso Me.Grid.Row >= 0 Then
                Me.fwiDescCuenta.Text = Me.Grid.Value("DescCContable")
            End If
        End If
    End Sub
#End Region


End Class
End Namespace
