' Filters customer/article price rows, lets the user choose a price-update operation and value,
' and sends the checked rows to a server-side batch task. On load it registers one toolbar action
' and two grid actions, hides the value field, locks CantidadMarca1 and fills the operation combo.
' Changing the operation shows or hides the value field and unlocks CantidadMarca1 only for
' ValorAbs. ActualizarPrecios validates input, runs LeerGrid and TratarMensajes, saves the checks
' on the server and passes that id to ActualizacionPreciosPorCliente; QuitarMarcas then clears
' marks, requeries and restores the grid row kept in the shared Row field. Option Compare Text
' makes string comparisons case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio.Articulo

Public Class CIActPrecioEstandarClte
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Grid row index captured when ActualizarPrecios starts, so QuitarMarcas can put the cursor
    ''' back there after Execute reloads the grid.
    ''' </summary>
    Private Row As Integer

#Region "Windows Form"

    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        Me.txtQDesde.Value = DBNull.Value
        Me.txtQHasta.Value = DBNull.Value

    End Sub

    ''' <summary>
    ''' Code and customer fields match by prefix (StartByString), so typing "A1" also returns "A10"
    ''' and "A1X".
    ''' </summary>
    Private Sub CIActPrecioEstandar_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDArticulo", , Me.advIdArticulo.Value, FilterType.StartByString)
        e.Filter.Add("IDTipo", , Me.advIdTipo.Value, FilterType.StartByString)
        e.Filter.Add("IDFamilia", , Me.advIdFamilia.Value, FilterType.StartByString)
        e.Filter.Add("IDSubFamilia", , Me.advIdSubFamilia.Value, FilterType.StartByString)
        e.Filter.Add("IdCliente", , Me.FwiIDCliente.Text, FilterType.StartByString)
        ' Both bounds apply to the QDesde column: with Desde 10 and Hasta 50 only rows whose
        ' QDesde is from 10 to 50 inclusive remain.
        e.Filter.Add("QDesde", FilterOperator.GreaterThanOrEqual, Me.txtQDesde.Text)
        e.Filter.Add("QDesde", FilterOperator.LessThanOrEqual, Me.txtQHasta.Text)
    End Sub

    Private Sub CIActPlazo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadGridActions()
        LoadDiseño()
        LoadEnums()
    End Sub

    ''' <summary>
    ''' Operation and value are not query filters, so clearing the filter resets them here;
    ''' assigning Nothing to the combo leaves SelectedIndex at -1.
    ''' </summary>
    Private Sub CIActPlazo_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Me.cbOperacion.Value = Nothing
        Me.txtValor.Text = 0
    End Sub

    ''' <summary>
    ''' Limits the subfamily lookup to the family already typed, giving a type → family → subfamily
    ''' cascade together with the next handler.
    ''' </summary>
    Private Sub advIdSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSubFamilia.SetPredefinedFilter
        If Length(advIdFamilia.Text) > 0 Then
            e.Filter.Add("IDFamilia", , advIdFamilia.Text, Cyrinex.Expertis.Engine.FilterType.StartByString)
        End If
    End Sub

    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdFamilia.SetPredefinedFilter
        If Length(advIdTipo.Text) > 0 Then
            e.Filter.Add("IDTipo", , advIdTipo.Text, Cyrinex.Expertis.Engine.FilterType.StartByString)
        End If
    End Sub

    ''' <summary>
    ''' The -1 guard ignores a cleared combo. Because ActualizarPrecios sends Valor only when
    ''' txtValor is visible, the three operations that hide it send no value at all.
    ''' </summary>
    Private Sub cbOperacion_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbOperacion.ValueChanged
        If cbOperacion.SelectedIndex <> -1 Then
            Select Case CInt(Me.cbOperacion.Value)
                Case enumPrecioClte.Porcentaje_, enumPrecioClte.Incremento, enumPrecioClte.Decremento
                    Me.txtValor.Visible = True
                    Me.lblValor.Visible = True
                    Me.lblValor.Text = "Porcentaje"
                Case enumPrecioClte.DescuentoTarifa, enumPrecioClte.DescuentoAdicional, enumPrecioClte.DescuentoGnrtc
                    Me.txtValor.Visible = True
                    Me.lblValor.Visible = True
                    Me.lblValor.Text = "Descuento"
                Case enumPrecioClte.UltimaCompra, enumPrecioClte.UltimaVenta, enumPrecioClte.ValorAbs
                    Me.txtValor.Visible = False
                    Me.lblValor.Visible = False
            End Select
            ' Only ValorAbs lets the user type a per-row value in CantidadMarca1; LeerGrid then
            ' requires it on every checked row.
            If Me.cbOperacion.Value <> enumPrecioClte.ValorAbs Then
                Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Else
                Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.TextBox
            End If
        End If
    End Sub

#End Region

#Region "Toolbar Actions"

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Actualizar Precios", AddressOf ActualizarPrecios)
    End Sub

#End Region

#Region "Grid Actions"

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Ver Cliente", AddressOf AccionAbrirCliente, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xClientes.ico", Nothing))
        Me.Grid.Actions.Add("Ver Artículo", AddressOf AccionAbrirArticulo, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    ''' <summary>
    ''' An open customer form is closed first so the one opened next carries the filter for the
    ''' current grid row.
    ''' </summary>
    Private Sub AccionAbrirCliente()
        If ExpertisApp.IsFormOpen("MCLIENTE") Then
            ExpertisApp.CloseForm("MCLIENTE")
        End If
        ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

    Private Sub AccionAbrirArticulo()
        If ExpertisApp.IsFormOpen("MARTICULO") Then
            ExpertisApp.CloseForm("MARTICULO")
        End If
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

#End Region

#Region "Diseño"

    Private Sub LoadDiseño()
        Me.lblValor.Visible = False
        Me.txtValor.Visible = False
        Me.Grid.Columns.Item("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        ' Keeps the first three columns fixed while scrolling horizontally.
        Me.Grid.FrozenColumns = 3
    End Sub

#End Region

#Region "Proceso"

    ''' <summary>
    ''' Result of LeerGrid, turned into a yes/no decision by TratarMensajes.
    ''' </summary>
    Private Enum LeerGridMensajes
        Ok
        PlazosVacios
    End Enum

    Private Sub ActualizarPrecios()
        Row = Grid.Row
        If Length(Me.cbOperacion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un tipo de operacion.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Select Case CInt(Me.cbOperacion.Value)
            Case enumPrecioClte.DescuentoGnrtc, enumPrecioClte.DescuentoAdicional, enumPrecioClte.DescuentoTarifa
                ' For discount operations an empty or zero value asks for confirmation; Yes
                ' proceeds with zero, No aborts.
                If Len(Me.txtValor.Value & String.Empty) = 0 OrElse Me.txtValor.Value = 0 Then
                    If Not ExpertisApp.GenerateMessage("Ha dejado el campo Descuento con valor 0. " & vbCrLf & "¿Desea aplicar ese valor al Descuento?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                    Else
                        Exit Sub
                    End If
                End If
            Case enumPrecioClte.Incremento, enumPrecioClte.Decremento, enumPrecioClte.Porcentaje_
                ' Percentage-type operations reject an empty or zero value outright; ValorAbs and
                ' the last purchase/sale operations get no value check.
                If Len(Me.txtValor.Value & String.Empty) = 0 OrElse Me.txtValor.Value = 0 Then
                    ExpertisApp.GenerateMessage("Falta por rellenar el Porcentaje.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
        End Select
        'marcas
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.CheckedRecords
            ' A false answer from either the row check or the confirmation cancels the whole run.
            Dim bResp As Boolean = TratarMensajes(LeerGrid(dt))
            If bResp Then
                ' The checks are stored server-side under a Guid, and its string becomes
                ' IDProcess, so the server task is identified by this id rather than by the local
                ' DataTable.
                Dim idChecks As Guid = Me.Grid.SaveServerChecks
                Dim id As String = idChecks.ToString
                Me.Cursor = Cursors.WaitCursor

                Dim DatosActualizacionPrecios As New Cyrinex.Expertis.Business.Negocio.Articulo.DatosArtCalculo
                DatosActualizacionPrecios.IDProcess = id
                DatosActualizacionPrecios.Operacion = CInt(Me.cbOperacion.Value)
                If Me.txtValor.Visible Then DatosActualizacionPrecios.Valor = Me.txtValor.Value

                Try
                    ' Any exception from the task is shown to the user and not rethrown.
                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.Articulo.DatosArtCalculo)(AddressOf Cyrinex.Expertis.Business.Negocio.Articulo.ActualizacionPreciosPorCliente, DatosActualizacionPrecios)

                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch ex As Exception
                    ExpertisApp.GenerateMessage("Proceso finalizado con errores:||", MessageBoxButtons.OK, MessageBoxIcon.Information, Environment.NewLine, ex.Message)
                Finally
                    ' Runs on success and failure, so marks are always cleared and the grid is
                    ' reloaded.
                    QuitarMarcas()
                    Me.Cursor = Cursors.Default
                End Try
            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If

    End Sub

    ''' <summary>
    ''' PlazosVacios asks its own question and returns at once; only Ok reaches the translated
    ''' confirmation below. Either way Yes means continue.
    ''' </summary>
    Private Function TratarMensajes(ByVal TipoMensaje As LeerGridMensajes) As Boolean
        Dim Mensaje As String = String.Empty
        Select Case TipoMensaje
            Case LeerGridMensajes.PlazosVacios
                Dim msgRdo As Boolean = ExpertisApp.GenerateMessage("Hay líneas a las que no se les ha dado un Plazo. Estas líneas no seran incluidas en el proceso de actualización.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
                If msgRdo Then
                    Return True
                Else
                    Return False
                End If
            Case LeerGridMensajes.Ok
                Mensaje = "Se va a proceder a la actualización de los artículos seleccionados. ¿Desea continuar?."
        End Select
        Dim rdo As Boolean = ExpertisApp.GenerateMessage(ExpertisApp.Traslate(Mensaje), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
        If rdo Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Clears local and server checks, then requeries; Row is restored after Execute because the
    ''' reload moves the current row.
    ''' </summary>
    Private Sub QuitarMarcas()

        ' quitar marcas en checkedrecords
        Me.UnCheckAllRecords()
        ' quitar marcas del grid
        Me.DeleteServerChecks()
        Me.Execute()
        Me.Grid.Row = Row
    End Sub

    ''' <summary>
    ''' Only for ValorAbs, each checked row must have a non-null, non-empty CantidadMarca1; the
    ''' first row without one returns PlazosVacios. With three checked rows where the second is
    ''' null, the result is PlazosVacios. Other operations, or an empty table, give Ok.
    ''' </summary>
    Private Function LeerGrid(ByVal dt As DataTable) As LeerGridMensajes
        Dim dr As DataRow
        If Me.cbOperacion.Value = enumPrecioClte.ValorAbs Then
            For Each dr In dt.Select
                If Not IsDBNull(dr.Item("CantidadMarca1")) AndAlso Length(dr.Item("CantidadMarca1")) <> 0 Then
                Else
                    Return LeerGridMensajes.PlazosVacios
                End If
            Next
        End If
        Return LeerGridMensajes.Ok
    End Function

    Private Sub LoadEnums()
        ' The combo values are the enumPrecioClte members, compared as integers in
        ' cbOperacion_ValueChanged and ActualizarPrecios.
        Me.cbOperacion.DataSource = New EnumData("enumPrecioClte")
    End Sub

#End Region

End Class
