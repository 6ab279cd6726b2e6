' Lets the user apply a stock reorder-point ("punto pedido") update to the article rows checked in
' the grid. The operation chosen in cbOperacion decides which input is required: operation 1 needs
' a nonzero value in txtPuntoPedido, and operation 0 needs a CantidadMarca1 value on every checked
' row. ActualizarPuntoPedido validates these inputs and asks for confirmation through LeerGrid and
' TratarMensajes. It then runs ArticuloAlmacen.ActualizacionDePuntoPedido as a task and calls
' QuitarMarcas to clear the checks and requery. The query handler and the advanced-search handlers
' narrow the grid and the lookups by article, type, family and subfamily.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIActPuntoPedido
    Inherits CIMnto

    ''' <summary>
    ''' Grid row captured at the start of ActualizarPuntoPedido; QuitarMarcas restores it after the
    ''' requery so the cursor returns to the same row index.
    ''' </summary>
    Private Row As Integer


    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de windows forms.
        InitializeComponent()
    End Sub

#Region "Declaraciones para el uso del posible mensaje"
    ''' <summary>
    ''' LeerGrid returns one of these, and TratarMensajes turns it into the matching confirmation
    ''' prompt.
    ''' </summary>
    Private Enum LeerGridMensajes
        Ok = 0
        PlazosVacios = 1
    End Enum

#End Region

    Private Sub ActualizarPuntoPedido()
        Dim dt As DataTable
        Dim Retorno As Boolean

        Row = Grid.Row

        If Length(cbOperacion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe elegir un tipo de operacion.")
            Exit Sub
        Else
            Select Case CType(cbOperacion.Value, Integer)
                Case 1
                    ' An empty value and a value of 0 both stop the process, so operation 1 always
                    ' sends a nonzero PuntoPedido.
                    If Len(txtPuntoPedido.Value & String.Empty) = 0 Then
                        ExpertisApp.GenerateMessage("Falta por rellenar el Punto Pedido.")
                        Exit Sub
                    ElseIf txtPuntoPedido.Value = 0 Then
                        ExpertisApp.GenerateMessage("Falta por rellenar el Punto Pedido.")
                        Exit Sub
                    End If

                Case 0
                    Dim rowchecked As DataRow
                    ' For operation 0, a single checked row with a null CantidadMarca1 aborts the
                    ' process before any prompt, so such rows never reach LeerGrid.
                    For Each rowchecked In CheckedRecords.Select()
                        If rowchecked("CantidadMarca1") Is DBNull.Value Then
                            ExpertisApp.GenerateMessage("Falta por rellenar el Nuevo Precio.")
                            Exit Sub
                        End If
                    Next
            End Select
        End If

        ' Validation above runs first, so a missing operation is reported even when no rows are
        ' checked.
        If Grid.CheckedRecordsCount > 0 Then
            dt = Me.CheckedRecords
            Retorno = TratarMensajes(LeerGrid(dt))
            If Retorno Then
                Dim DT2 As New Business.Negocio.DataArtAlmAct
                With DT2
                    ' The process is identified by the value of Grid.SaveServerChecks;
                    ' QuitarMarcas later calls DeleteServerChecks once the task has run.
                    .IDProcess = Grid.SaveServerChecks.ToString
                    .OperacionPP = CType(cbOperacion.Value, enumPuntoPedido)
                    Cursor = Cursors.WaitCursor
                    ' The text box is visible only for operation 1 (see cbOperacion_ValueChanged),
                    ' so other operations leave PuntoPedido unset.
                    If txtPuntoPedido.Visible Then .PuntoPedido = CType(txtPuntoPedido.Value, Double)
                End With
                Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(AddressOf Business.Negocio.ArticuloAlmacen.ActualizacionDePuntoPedido, DT2)
                Cursor = Cursors.Default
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
    ''' Each advanced-search field adds an equality filter on its column to the main grid query.
    ''' </summary>
    Private Sub CIActPrecioEstandar_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDArticulo", FilterOperator.Equal, advIdArticulo.Value, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, advIdTipo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, advIDFamilia.Value, FilterType.String)
        e.Filter.Add("IDSubFamilia", FilterOperator.Equal, advIdSubFamilia.Value, FilterType.String)

    End Sub

    ''' <summary>
    ''' Order matters: LoadDiseño hides the point-order input and locks CantidadMarca1, and
    ''' LoadEnums then fills the operation combo.
    ''' </summary>
    Private Sub CIActPlazo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadDiseño()
        LoadEnums()
    End Sub

    Private Sub CIActPlazo_FilterClearing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        cbOperacion.Value = Nothing
        ' Clearing filters also clears the operation and resets the point-order value to 0.
        txtPuntoPedido.Text = 0
    End Sub

    ''' <summary>
    ''' Cascading lookup: when a family is entered, subfamily searches only offer that family's
    ''' subfamilies.
    ''' </summary>
    Private Sub advIdSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIdSubFamilia.SetPredefinedFilter
        If Length(advIDFamilia.Text) > 0 Then
            e.Filter.Add("IDFamilia", FilterOperator.Equal, advIDFamilia.Text, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' When a type is entered, family searches are limited to that type.
    ''' </summary>
    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        If Length(advIdTipo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, advIdTipo.Text, FilterType.String)
        End If
    End Sub

    Private Sub cbOperacion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOperacion.ValueChanged
        Dim Operaciones As Integer = CType(cbOperacion.Value, Integer)
        ' Only operation 1 shows the point-order input.
        If Operaciones = 1 Then
            lblPuntoPedido.Visible = True
            txtPuntoPedido.Visible = True
        Else
            lblPuntoPedido.Visible = False
            txtPuntoPedido.Visible = False
        End If

        ' CantidadMarca1 can be edited only when the operation is 0, the only case that reads
        ' per-row values.
        If cbOperacion.Value <> 0 Then
            Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Else
            Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.TextBox
        End If
    End Sub

    Private Sub LoadToolbarActions()
        MyBase.FormActions.Add("Actualizar Punto Pedido", AddressOf ActualizarPuntoPedido)
    End Sub

    Private Sub LoadDiseño()
        lblPuntoPedido.Visible = False
        txtPuntoPedido.Visible = False
        Grid.Columns("CantidadMarca1").EditType = Janus.Windows.GridEX.EditType.NoEdit
        ' The first three columns stay visible while scrolling horizontally.
        Grid.FrozenColumns = 3
    End Sub

    Private Function TratarMensajes(ByVal TipoMensaje As LeerGridMensajes) As Boolean
        Dim str As String = String.Empty

        Select Case TipoMensaje
            ' This case returns directly from its own Yes/No prompt, so the generic confirmation
            ' below is skipped.
            Case LeerGridMensajes.PlazosVacios
                'La fila está marcada, existe en BBDD, pero no tiene el valor del plazo cumplimentado.
                If ExpertisApp.GenerateMessage("Hay líneas a las que no se les ha dado un Plazo. Estas líneas no seran incluidas en el proceso de actualización.", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Return True
                Else
                    Return False
                End If
            Case LeerGridMensajes.Ok
                str = "Se va a proceder a la actuaización de los artículos seleccionados. ¿Desea continuar?."
        End Select

        ' For Ok, the translated confirmation is shown; answering Yes returns True and lets the
        ' update run.
        If ExpertisApp.GenerateMessage(ExpertisApp.Traslate(str), System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Order: uncheck locally, delete the server-side checks, re-run the query, then restore the
    ''' saved row index.
    ''' </summary>
    Private Sub QuitarMarcas()
        Me.UnCheckAllRecords()

        Me.DeleteServerChecks()
        Me.Execute()

        Grid.Row = Row

    End Sub

    Private Function LeerGrid(ByVal dt As DataTable) As LeerGridMensajes
        Dim Fila As DataRow

        ' Only operation 0 inspects rows; the first row whose CantidadMarca1 fails the check
        ' returns PlazosVacios, and every other operation returns Ok.
        If cbOperacion.Value = 0 Then
            For Each Fila In dt.Select()
                If (Not IsDBNull(Fila("CantidadMarca1"))) AndAlso Length(Fila("CantidadMarca1")) Then
                Else
                    Return LeerGridMensajes.PlazosVacios
                End If
            Next
        End If
        Return LeerGridMensajes.Ok
    End Function

    Private Sub LoadEnums()
        ' The combo values come from enumPuntoPedido, which ActualizarPuntoPedido casts back to
        ' that enum for OperacionPP.
        cbOperacion.DataSource = New EnumData("enumPuntoPedido")
    End Sub
End Class
