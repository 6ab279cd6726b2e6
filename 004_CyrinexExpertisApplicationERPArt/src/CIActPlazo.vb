' Updates article lead times in bulk from a grid. The user picks an operation in cbOperacion,
' narrows the grid with the article, type, family and subfamily searches, checks rows and runs one
' of two toolbar actions. Both actions funnel into ActualizarPlazo. It validates the input and
' asks for confirmation through IsGridDataOk and TratarMensajes. It then packs the selection into
' a DatosArtCalculo and runs ActualizacionDePlazo as a task. The operation choice also controls
' whether the plazo box is shown and whether CantidadMarca1 is editable.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.Articulo
Imports System.Data

Public Class CIActPlazo

Inherits Cyrinex.Expertis.Engine.UI.CIMnto

Public Sub New()
    MyBase.New()
    InitializeComponent()
End Sub

#Region "Propiedades"

Protected Overridable Sub LoadEnums()
    Me.cbOperacion.DataSource = New EnumData(GetType(enumPlazo).Name)
End Sub

#End Region

Protected Overridable Sub LoadToolbarActions()
    Me.FormActions.Add("Actualizar Plazo Compra", AddressOf ActualizarPlazoCompra)
    Me.FormActions.Add("Actualizar Plazo Fabrica", AddressOf ActualizarPlazoFabrica)
End Sub

Protected Overridable Sub ActualizarPlazoCompra()

    ' Compra is refused only for DiasFabrica; any other selected operation, Normal and DiasCalidad
    ' included, goes through.
    If [Global].Length(cbOperacion.Value) > 0 Then
        'Para comprobar coherencia del tipo de articulo con la operacion seleccionada.
        If cbOperacion.Value <> enumPlazo.DiasFabrica Then
            ActualizarPlazo(enumacsTipoArticulo.Compra)
        Else
            ExpertisApp.GenerateMessage("La accion no es adecuada para el tipo de operacion seleccionada.")
        End If
    Else
        ExpertisApp.GenerateMessage("Debe elegir un tipo de operacion.")
    End If

End Sub

Protected Overridable Sub ActualizarPlazoFabrica()

    ' This mirrors ActualizarPlazoCompra: Fabricación is refused only for DiasCalidad.
    If [Global].Length(cbOperacion.Value) > 0 Then
        'Para comprobar coherencia del tipo de articulo con la operacion seleccionada.
        If cbOperacion.Value <> enumPlazo.DiasCalidad Then
            ActualizarPlazo(enumacsTipoArticulo.Fabricación)
        Else
            ExpertisApp.GenerateMessage("La accion no es adecuada para el tipo de operacion seleccionada.")
        End If

    Else
        ExpertisApp.GenerateMessage("Debe elegir un tipo de operacion.")
    End If

End Sub


Protected Overridable Sub ActualizarPlazo(ByVal TipoAccion As enumacsTipoArticulo)

    Dim Operacion As Integer = Me.cbOperacion.Value
    Dim dt As DataTable
    ' Only an operation whose value is 1 needs a plazo; an empty box or 0 stops here, before the
    ' checked rows are looked at.
    If Operacion = 1 Then
        If [Global].Length(Me.txtPlazo.Value) = 0 OrElse Me.txtPlazo.Value = 0 Then
            ExpertisApp.GenerateMessage("Falta por rellenar el Plazo.", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Asterisk)
            Exit Sub
        End If
    End If

    If Me.Grid.CheckedRecordsCount > 0 Then
        dt = Me.CheckedRecords
        ' IsGridDataOk returns False when a Normal run has a checked row with CantidadMarca1 null
        ' or 0; negated, that makes TratarMensajes show the missing-plazo wording. A No answer
        ' cancels without running the task.
        If TratarMensajes(Not IsGridDataOk(dt)) Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim datos As New DatosArtCalculo
            ' The task receives the checked rows through this id from SaveServerChecks, not
            ' through dt.
            datos.IDProcess = Me.Grid.SaveServerChecks.ToString
            datos.Operacion = CType(Me.cbOperacion.Value, enumPlazo)
            datos.Tipo = TipoAccion
            ' txtPlazo is visible only for DiasCompra, so other operations leave plazo unset.
            If Me.txtPlazo.Visible Then datos.plazo = Me.txtPlazo.Value
            ExpertisApp.ExecuteTask(Of DatosArtCalculo)(AddressOf ActualizacionDePlazo, datos)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ExpertisApp.GenerateMessage("Proceso finalizado correctamente.")
            QuitarMarcas()
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.")
        End If
    Else
        ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End If
End Sub


''' <summary>
''' existError starts True and only a Normal operation can set it False, so every other operation
''' passes whatever CantidadMarca1 holds. Example: with Normal and checked rows holding 5 and NULL,
''' this returns False.
''' </summary>
Protected Overridable Function IsGridDataOk(ByVal dt As DataTable) As Boolean
    Dim existError As Boolean
    existError = True

    If Me.cbOperacion.Value = enumPlazo.Normal Then
        If dt.Select("CantidadMarca1 IS NULL OR CantidadMarca1 = 0").Length > 0 Then existError = False
    End If
    
    Return existError
End Function

Protected Overridable Function TratarMensajes(ByVal existError As Boolean) As Boolean
    Dim mensaje As String
    mensaje = "Se va a proceder a la actualización de los artículos seleccionados. ¿Desea continuar?."
    If existError Then mensaje = "Hay líneas a las que no se les ha dado un Plazo. Estas líneas no seran incluidas en el proceso de actualización. ¿Desea continuar?."
    ' The chosen text is passed through Traslate before it is shown; only a Yes answer returns
    ' True.
    If ExpertisApp.GenerateMessage(Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate(mensaje), MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
        Return True
    Else
        Return False
    End If
End Function

''' <summary>
''' Checks are cleared on the grid, then on the server, and then the query reruns so the grid is
''' reloaded.
''' </summary>
Protected Overridable Sub QuitarMarcas()
    UncheckAll.InvokeOnClick()
    DeleteServerChecks()
    ExecuteQuery.InvokeOnClick()
End Sub

Protected Overridable Sub LoadFormConfig()
    ' The form starts with the plazo box hidden and CantidadMarca1 read-only until
    ' cbOperacion_ValueChanged changes them; the first three columns stay frozen.
    Me.lblPlazo.Visible = False : Me.txtPlazo.Visible = False
    Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
    Me.Grid.FrozenColumns = 3
End Sub

Protected Overridable Sub CIActPlazo_Load(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles Me.Load
    ' These steps are skipped in the designer, so the enum data and toolbar actions load only at
    ' run time.
    If Not Me.DesignMode Then
        LoadEnums()
        LoadToolbarActions()
        LoadFormConfig()
   End If
End Sub

Protected Overridable Sub CIActPrecioEstandar_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    ' Each search box adds an equality filter on its own column to every grid query.
    e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advArticulo.Value, FilterType.String)
    e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advTipo.Value, FilterType.String)
    e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.advFamilia.Value, FilterType.String)
    e.Filter.Add("IDSubFamilia", FilterOperator.Equal, Me.advSubFamilia.Value, FilterType.String)
End Sub

Protected Overridable Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advFamilia.SetPredefinedFilter
    ' Family lookups are limited to the entered type, if any; ForcePredefinedFilter is set either
    ' way.
    If [Global].Length(Me.advTipo.Text) > 0 Then
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advTipo.Text, FilterType.String)
    End If
    e.ForcePredefinedFilter = True
End Sub

Protected Overridable Sub advIdSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advSubFamilia.SetPredefinedFilter
    If [Global].Length(Me.advTipo.Text) > 0 Then
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advTipo.Text, FilterType.String)
    End If
    ' Subfamily lookups are narrowed by both type and family when each is entered.
    If [Global].Length(Me.advFamilia.Text) > 0 Then
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.advFamilia.Text, FilterType.String)
    End If
    e.ForcePredefinedFilter = True
End Sub


Protected Overridable Sub cbOperacion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOperacion.ValueChanged
    Dim iOperacion As Integer = CInt(Me.cbOperacion.Value)
    If iOperacion = enumPlazo.DiasCompra Then
        Me.lblPlazo.Visible = True : Me.txtPlazo.Visible = True
    Else
        Me.lblPlazo.Visible = False : Me.txtPlazo.Visible = False
    End If

    ' Only Normal makes CantidadMarca1 typeable, which is the case IsGridDataOk checks.
    If Me.cbOperacion.Value <> enumPlazo.Normal Then
        Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
    Else
        Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.TextBox
    End If

End Sub
End Class
