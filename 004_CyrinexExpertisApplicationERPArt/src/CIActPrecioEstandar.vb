' Lets the user filter articles by article, type, family and subfamily, check grid rows, choose a
' price operation and optionally a percentage, and then run a standard-price update as a task. The
' toolbar action ActualizarPrecio validates the inputs, LeerGrid inspects the checked rows, and
' TratarMensajes asks for confirmation. The checks are then saved on the server, and the returned
' Guid goes to ActualizacionDePrecios inside DatosArtCalculo. QuitarMarcas then clears the checks
' and reruns the query. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio.Articulo
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE

Public Class CIActPrecioEstandar

    ''' <summary>
    ''' Result of LeerGrid, which TratarMensajes turns into the confirmation question shown to the
    ''' user.
    ''' </summary>
    Private Enum LeerGridMensajes
        Ok
        PreciosVacios
    End Enum

#Region "Eventos del formulario"

    ''' <summary>
    ''' Requires an operation, and for Incremento or Descuento a nonzero percentage. Only checked
    ''' rows are considered. The task receives the rows only through the Guid returned by
    ''' SaveServerChecks, not through dtLineas.
    ''' </summary>
    Private Sub ActualizarPrecio()
        Dim dtLineas As DataTable
        Dim bRetorno As Boolean
        Dim Datos As DatosArtCalculo
        Dim IDEjecucion As Guid
        Dim StrEjecucion As String

        If Length(cbOperacion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un tipo de operacion.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        Else
            Select Case CType(cbOperacion.Value, Integer)
                Case enumPrecioEstandar.Incremento, _
                        enumPrecioEstandar.Descuento
                    ' Appending String.Empty turns a Nothing value into an empty string so Len can
                    ' test it, and a percentage of 0 is treated as missing too.
                    If Len(txtPorcentaje.Value & String.Empty) = 0 OrElse txtPorcentaje.Value = 0 Then
                        ExpertisApp.GenerateMessage("Falta por rellenar el Porcentaje.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
            End Select
        End If

        If Grid.CheckedRecordsCount > 0 Then
            dtLineas = CheckedRecords 'Datatable con los registros marcados
            ' Only a Yes answer in the confirmation dialog continues; No shows the cancellation
            ' message and stops.
            bRetorno = TratarMensajes(LeerGrid(dtLineas))
            If bRetorno Then
                ' Persists the checked rows on the server and returns a Guid identifying them; its
                ' string form becomes Datos.IDProcess.
                IDEjecucion = Grid.SaveServerChecks
                StrEjecucion = IDEjecucion.ToString
                Cursor = Cursors.WaitCursor
                Datos = New DatosArtCalculo
                Datos.IDProcess = StrEjecucion
                Datos.Operacion = cbOperacion.Value
                Datos.Porcentaje = txtPorcentaje.Value
                ExpertisApp.ExecuteTask(Of DatosArtCalculo)(AddressOf ActualizacionDePrecios, Datos)
                Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'El proceso se realizo, y ahora tocaria quitar los Checks
                QuitarMarcas()
            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Adds one equality filter per search control to the query the form runs.
    ''' </summary>
    Private Sub CIActPrecioEstandar_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDArticulo", FilterOperator.Equal, advIdArticulo.Value, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, advIdTipo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, advIDFamilia.Value, FilterType.String)
        e.Filter.Add("IDSubFamilia", FilterOperator.Equal, advIdSubFamilia.Value, FilterType.String)
    End Sub

    Private Sub CIActPlazo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadToolbarActions()
        LoadDiseño()
        LoadEnums()
        LoadGridActions()
    End Sub

    ''' <summary>
    ''' Resets the operation, and sets the percentage to 0, which ActualizarPrecio treats as not
    ''' filled in.
    ''' </summary>
    Private Sub CIActPrecioEstandar_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        cbOperacion.Value = Nothing
        txtPorcentaje.Text = 0
    End Sub

    ''' <summary>
    ''' Restricts the subfamily search to the chosen family; with no family entered, no restriction
    ''' is added.
    ''' </summary>
    Private Sub advIdSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSubFamilia.SetPredefinedFilter
        ' Predefino los valores
        If Length(advIDFamilia.Text) > 0 Then
            e.Filter.Add("IDFamilia", FilterOperator.Equal, advIDFamilia.Text, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' Restricts the family search to the chosen type, completing the chain type, family,
    ''' subfamily.
    ''' </summary>
    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        ' Predefino los valores
        If Length(advIdTipo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, advIdTipo.Text, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' The percentage is shown only for Incremento and Descuento. CantidadMarca1 is editable only
    ''' for Nuevo_Precio, where it holds the new price that LeerGrid checks.
    ''' </summary>
    Private Sub cbOperacion_ValueChanged(sender As Object, e As System.EventArgs) Handles cbOperacion.ValueChanged
        Select Case CType(cbOperacion.Value, Integer)
            Case enumPrecioEstandar.Incremento, _
                enumPrecioEstandar.Descuento
                lblPorcentaje.Visible = True
                txtPorcentaje.Visible = True
            Case Else
                lblPorcentaje.Visible = False
                txtPorcentaje.Visible = False
        End Select

        If cbOperacion.Value <> enumPrecioEstandar.Nuevo_Precio Then
            Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Else
            Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.TextBox
        End If
    End Sub
#End Region

#Region "Construir Grid"
    Private Sub LoadGridActions()

        With Grid
            .Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo)
        End With

    End Sub
    ''' <summary>
    ''' Closes an already open MARTICULO form so it reopens filtered to the current row's article;
    ''' an empty IDArticulo does nothing.
    ''' </summary>
    Private Sub AccionAbrirArticulo()
        'Obtengo el IDArticulo
        Dim IDArticulo As String = CType(Grid.GetValue("IDArticulo"), String)

        If Length(IDArticulo) > 0 Then
            If (ExpertisApp.IsFormOpen("MARTICULO")) Then
                ExpertisApp.CloseForm("MARTICULO")
            End If

            ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, IDArticulo), Nothing, Nothing)
        End If
    End Sub
#End Region

#Region "ToolBar"

    Private Sub LoadToolbarActions()
        'Añadimos Botones
        FormActions.Add("Actualizar Precios", AddressOf ActualizarPrecio)
    End Sub

#End Region

#Region "Diseño"
    ''' <summary>
    ''' Starting state matches having no operation selected: percentage hidden and CantidadMarca1
    ''' read-only.
    ''' </summary>
    Private Sub LoadDiseño()
        Me.lblPorcentaje.Visible = False
        Me.txtPorcentaje.Visible = False
        Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.Grid.FrozenColumns = 3
    End Sub
#End Region

#Region "Otros métodos"
    ''' <summary>
    ''' The text is passed through Traslate before display. The function returns True only when the
    ''' user answers Yes.
    ''' </summary>
    Private Function TratarMensajes(ByVal TipoMensaje As LeerGridMensajes) As Boolean
        Dim StrCadena As String = String.Empty

        Select Case TipoMensaje
            Case LeerGridMensajes.PreciosVacios
                StrCadena = "Hay líneas a las que no se les ha dado valor al Nuevo Precio. Estas líneas no serán incluidas en el proceso de actualización."
            Case LeerGridMensajes.Ok
                StrCadena = "Se va a proceder a la actualización de los artículos seleccionados. ¿Desea continuar?"
        End Select

        If ExpertisApp.GenerateMessage(ExpertisApp.Traslate(StrCadena), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Order matters: rows are unchecked locally, then the checks saved by SaveServerChecks are
    ''' deleted, and Execute reloads the grid so updated prices appear.
    ''' </summary>
    Private Sub QuitarMarcas()
        'Quitar las marcas del grid
        UnCheckAllRecords()

        'Borrar las marcas del Log
        DeleteServerChecks()

        'Volver a ejecutar el formulario
        Execute()
    End Sub

    ''' <summary>
    ''' Only for Nuevo_Precio, the first row whose CantidadMarca1 is DBNull or empty returns
    ''' PreciosVacios. For example, with three rows where the second is empty, the scan stops at
    ''' that row. Other operations and an empty table return Ok.
    ''' </summary>
    Private Function LeerGrid(ByVal dt As DataTable) As LeerGridMensajes
        Dim I As Integer

        If cbOperacion.Value = enumPrecioEstandar.Nuevo_Precio Then
            Dim Filas() As DataRow = dt.Select()

            For I = 0 To Filas.Length - 1
                If Not IsDBNull(Filas(I)("CantidadMarca1")) AndAlso Length(Filas(I)("CantidadMarca1")) <> 0 Then
                    'Todo OK
                Else
                    Return LeerGridMensajes.PreciosVacios
                End If
            Next I
        End If

        Return LeerGridMensajes.Ok
    End Function

    ''' <summary>
    ''' Fills the combo from enumPrecioEstandar, so its values are the enum integers compared in
    ''' cbOperacion_ValueChanged and ActualizarPrecio.
    ''' </summary>
    Private Sub LoadEnums()
        cbOperacion.DataSource = New EnumData("enumPrecioEstandar")
    End Sub

#End Region

End Class
