' A maintenance form that lists article prices per supplier, filtered by article, type, family,
' subfamily, supplier and a range on QDesde, and updates the prices of the checked rows. The user
' picks an operation in cbOperacion, which decides whether txtValor is shown and whether the
' CantidadMarca1 column can be edited. The "Actualizar Precios" action checks the inputs and asks
' for confirmation through LeerGrid and TratarMensajes. It then saves the checked rows on the
' server and runs Articulo.ActualizacionPreciosPorProveedor with that process id. QuitarMarcas
' always runs afterwards, clearing the checks, re-querying and restoring the grid row saved in
' Row. Option Compare Text makes string comparisons case-insensitive, including the supplier
' comparison in LeerGrid.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio

Public Class CIActPrecioEstandarProv
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Sets both quantity range boxes to DBNull so the form opens with no QDesde bounds filled in.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        txtQDesde.Value = DBNull.Value
        txtQHasta.Value = DBNull.Value
    End Sub
#End Region

#Region " Enumerados "
    ''' <summary>
    ''' Results of LeerGrid, turned into a yes/no confirmation by TratarMensajes.
    ''' </summary>
    Private Enum LeerGridMensajes
        Ok = 0
        PlazosVacios = 1
        ProveedorUltDif = 2
    End Enum
#End Region

    ''' <summary>
    ''' Grid row remembered when an update starts, so QuitarMarcas can return to it after the grid
    ''' is re-queried.
    ''' </summary>
    Private Row As Integer

    Private Sub ActualizarPrecios()
        'Marcamos la primera fila de nuevo
        Row = Grid.Row

        'Comprobar que se haya introducido el descuento o porcentaje a aplicar y el precio.
        If Length(cbOperacion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un tipo de operacion.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The Length check above ensures a value exists before CInt converts it.
        Select Case CInt(cbOperacion.Value)
            Case enumPrecioProv.Descuento1, enumPrecioProv.Descuento1y2y3, enumPrecioProv.Descuento2
                ' Appending String.Empty makes a null or DBNull value measure as length 0, and
                ' OrElse compares with 0 only when there is a value. A zero discount is allowed
                ' after a Yes, while a zero percentage stops the process.
                If Len(txtValor.Value & String.Empty) = 0 OrElse txtValor.Value = 0 Then
                    If ExpertisApp.GenerateMessage("Ha dejado el campo Descuento con valor 0. " & vbCrLf & "¿Desea aplicar ese valor al Descuento?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then Exit Sub
                End If
            Case enumPrecioProv.Porcentaje, enumPrecioProv.PorcentajeIVA, enumPrecioProv.PorcentajeYRedondeo
                If Len(txtValor.Value & String.Empty) = 0 OrElse txtValor.Value = 0 Then
                    ExpertisApp.GenerateMessage("Falta por rellenar el Porcentaje.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Case enumPrecioProv.Manual
                ' For Manual, the new price is typed into CantidadMarca1, and the first checked
                ' row without one cancels the update.
                For Each dr As DataRow In CheckedRecords.Select
                    If dr("CantidadMarca1") Is DBNull.Value Then
                        ExpertisApp.GenerateMessage("Falta por rellenar el Nuevo Precio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Next
        End Select

        If Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = CheckedRecords
            Dim res As Boolean
            res = TratarMensajes(LeerGrid(dt))
            If res Then
                Dim idproceso As Guid
                Dim id As String
                ' The returned Guid identifies the set of checked rows stored on the server, and
                ' its string is the IDProcess the update task reads.
                idproceso = Me.Grid.SaveServerChecks()
                id = idproceso.ToString
                Cursor = Cursors.WaitCursor
                Dim oDatosPreciosProv As New Articulo.DatosArtCalculo
                oDatosPreciosProv.IDProcess = id
                oDatosPreciosProv.Operacion = CType(cbOperacion.Value, enumPlazo)
                ' txtValor is visible only for the percentage and discount operations, so Valor
                ' stays unset for the formula and manual operations.
                If txtValor.Visible Then oDatosPreciosProv.Valor = txtValor.Value

                Try
                    'llamada a la tarea de actualizacion
                    ExpertisApp.ExecuteTask(Of Articulo.DatosArtCalculo)(AddressOf Articulo.ActualizacionPreciosPorProveedor, oDatosPreciosProv)
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ' The extra arguments fill the | markers in the message, putting a line break
                    ' and the exception text after the prefix.
                    ExpertisApp.GenerateMessage("Proceso finalizado con errores:||", MessageBoxButtons.OK, MessageBoxIcon.Information, Environment.NewLine, ex.Message)
                Finally
                    ' Runs whether the task succeeded or failed, so server checks are removed and
                    ' the grid is refreshed in both cases.
                    QuitarMarcas()
                    Cursor = Cursors.Default
                End Try
            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Every filter box is added as an equality filter, and both range boxes filter the same QDesde
    ''' column, from txtQDesde up to txtQHasta.
    ''' </summary>
    Private Sub CIActPrecioEstandar_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDArticulo", FilterOperator.Equal, advIdArticulo.Value, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, advIdTipo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, advIdFamilia.Value, FilterType.String)
        e.Filter.Add("IDSubFamilia", FilterOperator.Equal, advIdSubFamilia.Value, FilterType.String)
        e.Filter.Add("IdProveedor", FilterOperator.Equal, FwiIDProveedor.Text, FilterType.String)
        e.Filter.Add("QDesde", FilterOperator.GreaterThanOrEqual, txtQDesde.Text, FilterType.Numeric)
        e.Filter.Add("QDesde", FilterOperator.LessThanOrEqual, txtQHasta.Text, FilterType.Numeric)
    End Sub

    Private Sub CIActPlazo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadGridActions()
        LoadDiseño()
        LoadEnums()
    End Sub

    ''' <summary>
    ''' Clearing the filters also resets the chosen operation and the value box.
    ''' </summary>
    Private Sub CIActPlazo_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        cbOperacion.Value = Nothing
        txtValor.Text = 0
    End Sub

    ''' <summary>
    ''' Restricts the subfamily lookup to the family already entered, when one is entered.
    ''' </summary>
    Private Sub advIdSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSubFamilia.SetPredefinedFilter
        If Length(advIdFamilia.Text) > 0 Then
            e.Filter.Add("IDFamilia", FilterOperator.Equal, advIdFamilia.Text, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' Restricts the family lookup to the type already entered, when one is entered.
    ''' </summary>
    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdFamilia.SetPredefinedFilter
        If Length(advIdTipo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, advIdTipo.Text, FilterType.String)
        End If
    End Sub

    Private Sub cbOperacion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOperacion.ValueChanged
        Select Case CInt(cbOperacion.Value)
            Case enumPrecioProv.Porcentaje, enumPrecioProv.PorcentajeIVA, enumPrecioProv.PorcentajeYRedondeo
                txtValor.Visible = True
                lblValor.Visible = True
                lblValor.Text = "Porcentaje"
            Case enumPrecioProv.Descuento1, enumPrecioProv.Descuento1y2y3, enumPrecioProv.Descuento2
                txtValor.Visible = True
                lblValor.Visible = True
                lblValor.Text = "Descuento"
            ' Formula and manual operations take no value, so txtValor and its label are hidden.
            Case enumPrecioProv.Formula1, enumPrecioProv.Formula3, enumPrecioProv.Manual
                txtValor.Visible = False
                lblValor.Visible = False
        End Select
        ' Only Manual lets the user type into CantidadMarca1, and every other operation makes it
        ' read-only again.
        If cbOperacion.Value <> enumPrecioProv.Manual Then
            Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Else
            Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.TextBox
        End If
    End Sub

#Region " Acciones de Barra de Herramientas "
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Actualizar Precios", AddressOf ActualizarPrecios)
    End Sub
#End Region

#Region " Acciones de Grid "
    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Proveedor", AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
        Grid.Actions.Add("Ver Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    Private Sub AccionAbrirProveedor()
        ' An open form is closed first so it reopens filtered on the current grid row.
        If ExpertisApp.IsFormOpen("MPROV") Then
            ExpertisApp.CloseForm("MPROV")
        End If
        ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub

    Private Sub AccionAbrirArticulo()
        If ExpertisApp.IsFormOpen("MARTICULO") Then
            ExpertisApp.CloseForm("MARTICULO")
        End If
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub
#End Region

#Region " Metodos de Diseño "

    Private Sub LoadDiseño()
        lblValor.Visible = False
        txtValor.Visible = False
        Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        ' Keeps the first three columns in place while the grid scrolls sideways.
        Grid.FrozenColumns = 3
    End Sub
#End Region

#Region "Tratados de Mensajes"
    ''' <summary>
    ''' Returns True only when the user answers Yes. PlazosVacios and ProveedorUltDif return their
    ''' own question at once, and Ok falls through to the translated general confirmation.
    ''' </summary>
    Private Function TratarMensajes(ByVal TipoMensaje As LeerGridMensajes) As Boolean
        Dim Msg As String = String.Empty
        Select Case TipoMensaje
            Case LeerGridMensajes.PlazosVacios
                Return ExpertisApp.GenerateMessage("Hay líneas a las que no se les ha indicado nuevo Precio. Estas líneas no seran incluidas en el proceso de actualización.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
            Case LeerGridMensajes.Ok
                Msg = "Se va a proceder a la actuaización de los artículos seleccionados. ¿Desea continuar?."
            Case LeerGridMensajes.ProveedorUltDif
                Return ExpertisApp.GenerateMessage("Hay líneas seleccionadas que tienen diferente el Proveedor principal y el proveedor de última compra.|¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.Yes
        End Select
        Return ExpertisApp.GenerateMessage(ExpertisApp.Traslate(Msg), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
    End Function
#End Region

    ''' <summary>
    ''' Order matters here. Local checks are cleared, then the server copy is deleted, and the query
    ''' is run again before the saved row is restored, since Execute reloads the grid.
    ''' </summary>
    Private Sub QuitarMarcas()
        UnCheckAllRecords()
        DeleteServerChecks()
        Execute()
        Me.Grid.Row = Me.Row
    End Sub

    ''' <summary>
    ''' Stops at the first problem found and returns Ok for every operation other than Manual and
    ''' Formula3.
    ''' </summary>
    Private Function LeerGrid(ByVal dt As DataTable) As LeerGridMensajes
        Dim dr As DataRow

        ' Si la operación es igual a Manual(8) miramos que se haya rellenado precio
        If cbOperacion.Value = enumPrecioProv.Manual Then
            For Each dr In dt.Select()
                ' A row counts as empty if its price is DBNull or has zero length.
                If IsDBNull(dr("CantidadMarca1")) OrElse Length(dr("CantidadMarca1")) = 0 Then
                    Return LeerGridMensajes.PlazosVacios
                End If
            Next
        ElseIf cbOperacion.Value = enumPrecioProv.Formula3 Then
            Dim r As DataRow
            For Each r In dt.Select()
                ' Rows with no last-purchase supplier are skipped. Under Option Compare Text,
                ' IDProveedor "P01" with IDProveedorUltimaCompra "p01" passes, while "P02" returns
                ' ProveedorUltDif.
                If Length(r("IDProveedorUltimaCompra")) > 0 AndAlso r("IDProveedorUltimaCompra") <> r("IDProveedor") Then
                    Return LeerGridMensajes.ProveedorUltDif
                End If
            Next
        End If
        Return LeerGridMensajes.Ok
    End Function

    ''' <summary>
    ''' The operation combo lists the values of enumPrecioProv, which the Select Case blocks above
    ''' compare against.
    ''' </summary>
    Private Sub LoadEnums()
        cbOperacion.DataSource = New EnumData("enumPrecioProv")
    End Sub
End Class
