' Batch form that applies one chosen operation to the checked grid rows: a percentage price
' update, a per-line new price (typed into CantidadMarca1), or a ledger account assignment. The
' grid is filtered by article, type, family and supplier. LanzarOperacion validates the input for
' the chosen operation, then asks for confirmation through LeerGrid and TratarMensajes. It then
' saves the checks on the server and hands a DatosArtCalculo to a background task. QuitarMarcas
' then clears the checks, reloads the data and returns the cursor to the row saved in Row.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio.Articulo
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Primitivas
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class CIActPrecioEstandarSubcProv

    ''' <summary>
    ''' Result of LeerGrid, which TratarMensajes turns into a Yes/No dialog; Yes lets the operation
    ''' proceed.
    ''' </summary>
    Private Enum LeerGridMensajes As Integer
        Ok
        PlazosVacios
        ProveedorUltDif
    End Enum

    ''' <summary>
    ''' Grid row that was current when the operation started, restored by QuitarMarcas after the
    ''' reload.
    ''' </summary>
    Private Row As Integer

    Private Sub LanzarOperacion()
        Me.Row = Me.Grid.Row

        ' With no operation chosen there is nothing to validate or dispatch, so the method stops
        ' here.
        If Length(Me.cbOperacion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un tipo de operación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Select Case CInt(Me.cbOperacion.Value)
            Case enumPrecioSubcProv.normal
                ' The percentage must be non-empty and non-zero; a value of 0 is rejected just
                ' like an empty box.
                If Not (Len(txtValor.Value & String.Empty) <> 0 AndAlso txtValor.Value <> 0) Then
                    ExpertisApp.GenerateMessage("Falta por rellenar el Porcentaje.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

            Case enumPrecioSubcProv.contable
                If Len(Me.AdvCContable.Value) = 0 Then
                    ExpertisApp.GenerateMessage("Falta por rellenar la cuenta contable.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

            Case enumPrecioSubcProv.actJanto
                ' In per-line mode every checked row needs a new price; the first null
                ' CantidadMarca1 aborts the whole run.
                For Each oRow As DataRow In Me.CheckedRecords.Select
                    If oRow("CantidadMarca1") Is System.DBNull.Value Then
                        ExpertisApp.GenerateMessage("Falta por rellenar el Nuevo Precio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Next
        End Select

        If Me.Grid.CheckedRecordsCount > 0 Then
            If TratarMensajes(LeerGrid(Me.CheckedRecords)) Then
                ' The Guid returned for the checks saved on the server becomes IDProcess, which
                ' tells the task which rows to process.
                Dim IdAccion As Guid = Me.Grid.SaveServerChecks()
                Dim ProcessId As String = IdAccion.ToString
                Me.Cursor = Cursors.WaitCursor
                Dim dArtCalculo As New DatosArtCalculo

                With dArtCalculo
                    .IDProcess = ProcessId
                    .Operacion = CType(Me.cbOperacion.Value, enumPlazo)
                    ' Only the input visible for the chosen operation is copied, so a value left
                    ' in a hidden control is not sent.
                    If Me.AdvCContable.Visible Then
                        .Contable = Me.AdvCContable.Value
                    End If
                    If Me.txtValor.Visible Then
                        .Valor = Me.txtValor.Value
                    End If
                End With

                Try
                    ' The percentage and per-line operations share
                    ' ActualizacionPreciosPorSubcProveedor; the account operation uses
                    ' AsignarContable.
                    If Me.cbOperacion.Value = enumPrecioSubcProv.actJanto OrElse Me.cbOperacion.Value = enumPrecioSubcProv.normal Then
                        ExpertisApp.ExecuteTask(Of DatosArtCalculo)(AddressOf ActualizacionPreciosPorSubcProveedor, dArtCalculo)
                    Else
                        ExpertisApp.ExecuteTask(Of DatosArtCalculo)(AddressOf AsignarContable, dArtCalculo)
                    End If
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ExpertisApp.GenerateMessage("Proceso finalizado con errores:||", MessageBoxButtons.OK, MessageBoxIcon.Information, Environment.NewLine, ex.Message)
                Finally
                    ' Runs after success or failure, so checks are always cleared and the cursor
                    ' reset, even when the task throws.
                    QuitarMarcas()
                    Me.Cursor = Cursors.Default
                End Try
            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub CIActPrecioEstandar_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advIdArticulo.Value, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advIdTipo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.advIdFamilia.Value, FilterType.String)
        ' The supplier filter reads the control's Text rather than Value, unlike the three lookups
        ' above.
        e.Filter.Add("IdProveedor", FilterOperator.Equal, Me.FwiIDProveedor.Text, FilterType.String)

    End Sub

    ''' <summary>
    ''' Order matters: actions are registered and the input controls hidden before the operation
    ''' combo receives its data.
    ''' </summary>
    Private Sub CIActPlazo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadToolbarActions()
        LoadGridActions()
        LoadDiseño()
        LoadEnums()

    End Sub

    Private Sub CIActPlazo_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing

        ' Clearing the filter also resets the operation choice and sets the percentage back to 0.
        Me.cbOperacion.Value = Nothing
        Me.txtValor.Text = 0
    End Sub

    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIdFamilia.SetPredefinedFilter

        ' When a type is entered, the family lookup offers only families of that type.
        If Length(Me.advIdTipo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advIdTipo.Text, FilterType.String)
        End If

    End Sub

    Private Sub cbOperacion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOperacion.ValueChanged

        ' Shows only the input that the chosen operation needs: the percentage box for normal, the
        ' account lookup for contable, and neither for actJanto.
        Select Case CInt(Me.cbOperacion.Value)

            Case enumPrecioSubcProv.normal
                Me.txtValor.Visible = True
                Me.lblValor.Visible = True
                Me.lblContable.Visible = False
                Me.AdvCContable.Visible = False

                Me.lblValor.Text = "Porcentaje"

            Case enumPrecioSubcProv.actJanto
                Me.lblContable.Visible = False
                Me.AdvCContable.Visible = False
                Me.txtValor.Visible = False
                Me.lblValor.Visible = False

            Case enumPrecioSubcProv.contable
                Me.txtValor.Visible = False
                Me.lblValor.Visible = False
                Me.lblContable.Visible = True
                Me.AdvCContable.Visible = True

                Me.lblContable.Text = "C. Contable"

        End Select

        ' The new-price column can be edited only in actJanto mode, where prices are typed per
        ' line; every other mode locks it.
        If Me.cbOperacion.Value <> enumPrecioSubcProv.actJanto Then
            Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Else
            Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.TextBox
        End If

    End Sub

    Private Sub LoadToolbarActions()

        Me.FormActions.Add("Lanzar operación", AddressOf LanzarOperacion)

    End Sub

    Private Sub LoadGridActions()

        Me.Grid.Actions.Add("Ver Proveedor", AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico"))
        Me.Grid.Actions.Add("Ver Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))

    End Sub

    Private Sub AccionAbrirProveedor()

        ' An open instance is closed first so the form reopens filtered on the current row's
        ' IDProveedor.
        If ExpertisApp.IsFormOpen("MPROV") Then
            ExpertisApp.CloseForm("MPROV")
        End If
        Dim filter As FilterItem = New FilterItem("IDProveedor", FilterOperator.Equal, Me.Grid.GetValue("IDProveedor"))
        ExpertisApp.OpenForm("MPROV", filter)

    End Sub

    Private Sub AccionAbrirArticulo()

        ' Same close-and-reopen approach as AccionAbrirProveedor, filtered on the current row's
        ' IDArticulo.
        If ExpertisApp.IsFormOpen("MARTICULO") Then
            ExpertisApp.CloseForm("MARTICULO")
        End If
        Dim filter As FilterItem = New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo"))
        ExpertisApp.OpenForm("MARTICULO", filter)

    End Sub

    ''' <summary>
    ''' Starts with every operation input hidden until cbOperacion_ValueChanged shows the right one;
    ''' the first three grid columns stay fixed while scrolling.
    ''' </summary>
    Private Sub LoadDiseño()

        Me.lblValor.Visible = False
        Me.txtValor.Visible = False
        Me.lblContable.Visible = False
        Me.AdvCContable.Visible = False

        Me.Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.Grid.FrozenColumns = 3
    End Sub

    ''' <summary>
    ''' Returns True only when the user answers Yes. PlazosVacios and ProveedorUltDif show their own
    ''' dialog and return at once. Ok falls through to a translated generic confirmation.
    ''' </summary>
    Private Function TratarMensajes(ByVal TipoMensaje As LeerGridMensajes) As Boolean

        Dim Mensaje As String = String.Empty

        Select Case TipoMensaje
            Case LeerGridMensajes.PlazosVacios
                If ExpertisApp.GenerateMessage("Hay líneas a las que no se les ha indicado nuevo Precio. Estas líneas no seran incluidas en el proceso de actualización.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Return True
                Else
                    Return False
                End If
            Case LeerGridMensajes.Ok
                Mensaje = "Se va a proceder a la actuaización de los artículos seleccionados. ¿Desea continuar?."

            Case LeerGridMensajes.ProveedorUltDif
                If ExpertisApp.GenerateMessage("Hay líneas seleccionadas que tienen diferente el Proveedor principal y el proveedor de última compra." & "|¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, Chr(13) & Chr(10)) = Windows.Forms.DialogResult.Yes Then
                    Return True
                Else
                    Return False
                End If

        End Select

        If ExpertisApp.GenerateMessage(ExpertisApp.Traslate(Mensaje), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Unchecks locally, deletes the server-side checks, re-runs the query and refreshes, then
    ''' moves back to the row saved in Row. If the reload returns fewer rows, that index may no
    ''' longer point at the same record.
    ''' </summary>
    Private Sub QuitarMarcas()

        Me.UnCheckAllRecords()
        Me.DeleteServerChecks()
        Me.Execute()

        Me.UpdateData(True)
        Me.Grid.Row = Me.Row
    End Sub

    ''' <summary>
    ''' Only actJanto is inspected; the other modes return Ok. LanzarOperacion has already stopped
    ''' on null prices, so here a row is flagged PlazosVacios only when its value has zero length,
    ''' for example an empty string.
    ''' </summary>
    Private Function LeerGrid(ByVal dt As DataTable) As LeerGridMensajes

        If Me.cbOperacion.Value = enumPrecioSubcProv.actJanto Then
            ' Se verifica que todas las casillas de nuevo 
            ' precio tengan poner algo.
            For Each oRow As DataRow In dt.Select
                If Not IsDBNull(oRow("CantidadMarca1")) AndAlso Length(oRow("CantidadMarca1")) <> 0 Then
                Else
                    Return LeerGridMensajes.PlazosVacios
                End If
            Next
        End If

        Return LeerGridMensajes.Ok

    End Function

    Private Sub LoadEnums()
        ' The combo lists the members of enumPrecioSubcProv, whose integer values LanzarOperacion
        ' and cbOperacion_ValueChanged switch on.
        Me.cbOperacion.DataSource = New EnumData("enumPrecioSubcProv")
    End Sub

    Private Sub AdvCContable_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvCContable.SetPredefinedFilter
        ' Restricts the account lookup to the fiscal year whose IdEjercicio equals the current
        ' calendar year as text.
        e.Filter.Add("IdEjercicio", FilterOperator.Equal, Today.Year.ToString)
    End Sub

End Class
