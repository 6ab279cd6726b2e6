Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

''' <summary>
''' Formulario que muestra la evolución de la disponibilidad
''' </summary>
''' <remarks> 
''' Los parámetros para el funcionamiento esperado son
''' <list type="bullet">
'''     <listheader>
'''     <item> BaseCalculo: enumerado que especifica el tipo de entidad que se toma como base para el cálculo: pedido de venta, pedido de compra, material a expedir. Ver <see cref="BaseCalculoEvolucionDisponibilidad"/> </item>        
'''     <item> IDArticulo: identificador del artículo</item>
'''     <item> IDAlmacen: identificador del almacen</item>
'''     <item> Fecha: fecha final del tiempo considerado para el cálculo</item></listheader>
''' </list>
''' </remarks>
Public Class EvolucionDisponibilidad
    Inherits Engine.UI.CIMntoBase

#Region "Atributos"
    Private mBaseCalculo As BaseCalculoEvolucionDisponibilidad
    Private mIDArticulo As String
    Private mIDAlmacen As String
    Private mAlmacenes As DataTable
#End Region

    Public Sub New()

        ' Llamada necesaria para el Diseñador de formularios Windows Forms.
        InitializeComponent()
        ' The screen is filled from Params rather than from a query, so the base filter,
        ' actions and query commands are hidden.
        ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.False
        ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        ExecuteQuery.Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

#Region "Eventos del formulario"
    ''' <summary>
    ''' Muestra la evolución de la disponibilidad
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento</param>
    ''' <param name="e">Argumento del evento</param>
    ''' <remarks>Rellena el control Grid con el calculo de la disponibilidad por períodos</remarks>
    Private Sub EvolucionDisponibilidad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the placeholder texts set in the designer, such as "<IDArticulo>", so that an
        ' aborted load shows empty labels.
        lblArticulo.Text = Nothing
        lblStockFisico.Text = Nothing
        ullinfo.Text = Nothing

        ' Params are only read when they are a DatosEvolucionDisponibilidad. Otherwise the
        ' form stays blank and no calculation runs.
        If Not Me.Params Is Nothing AndAlso TypeOf Me.Params Is DatosEvolucionDisponibilidad Then
            Dim mDatos As DatosEvolucionDisponibilidad = CType(Me.Params, DatosEvolucionDisponibilidad)
            Me.mBaseCalculo = mDatos.BaseCalculo
            ' Len returns 0 for both Nothing and an empty string, so a missing article stops
            ' the load. RecordsState then never becomes Modified, so date and warehouse
            ' changes do nothing.
            If Len(mDatos.IDArticulo) = 0 Then
                ExpertisApp.GenerateMessage("El artículo es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                Me.mIDArticulo = mDatos.IDArticulo
                Me.lblArticulo.Text = Me.mIDArticulo
                Dim mbeArticulo As New Cyrinex.Expertis.Business.Negocio.Articulo
                Dim mArticulo As DataTable = mbeArticulo.SelOnPrimaryKey(Me.mIDArticulo)
                ' An unknown article leaves the description blank, but the calculation still
                ' runs.
                If mArticulo.Rows.Count > 0 Then ulDescArticulo.Text = CType(mArticulo.Rows(0).Item("DescArticulo"), String)

                ' Nothing here means the default Date, 01/01/0001.
                If mDatos.Fecha = Nothing Then
                    ExpertisApp.GenerateMessage("La fecha no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    Me.clbFecha.Value = mDatos.Fecha
                End If

                Dim mFiltroArticulo As New Filter
                mFiltroArticulo.Add(New StringFilterItem("IDArticulo", mDatos.IDArticulo))
                Me.mAlmacenes = New DataEngine().Filter("vDisponibilidadArticuloAlmacen", mFiltroArticulo, "IDAlmacen,DescAlmacen", Nothing, False, False)
                Dim rowAlmacen As DataRow = Me.mAlmacenes.NewRow
                ' An empty IDAlmacen is the "all warehouses" entry. The same empty value is
                ' passed on to Calcular.
                rowAlmacen("IDAlmacen") = String.Empty
                rowAlmacen("DescAlmacen") = "Todos los almacenes"
                ' Position 1 puts the row after the first warehouse. If the table has no rows,
                ' it is appended instead.
                Me.mAlmacenes.Rows.InsertAt(rowAlmacen, 1)
                Me.cboAlmacen.DataSource = Me.mAlmacenes
                If Len(mDatos.IDAlmacen) = 0 Then
                    For Each mRowView As DataRowView In Me.mAlmacenes.DefaultView
                        If mRowView.Row Is rowAlmacen Then Me.cboAlmacen.SelectedItem = mRowView
                    Next
                    Me.mIDAlmacen = CStr(rowAlmacen("IDAlmacen"))
                    Me.ulAlmacen.Text = CStr(rowAlmacen("DescAlmacen"))
                Else
                    ' DataView.Find needs the view sorted on the searched column. It returns
                    ' -1 when no row matches.
                    Me.mAlmacenes.DefaultView.Sort = "IDAlmacen"
                    Dim mp As Integer = mAlmacenes.DefaultView.Find(mDatos.IDAlmacen)
                    If mp >= 0 Then
                        Me.cboAlmacen.SelectedItem = Me.mAlmacenes.DefaultView(mp)
                        Me.mIDAlmacen = Me.mAlmacenes.DefaultView(mp).Item("IDAlmacen")
                        Me.ulAlmacen.Text = Me.mAlmacenes.DefaultView(mp).Item("DescAlmacen")
                    Else
                        Me.mIDAlmacen = CStr(rowAlmacen("IDAlmacen"))
                        Me.ulAlmacen.Text = CStr(rowAlmacen("DescAlmacen"))
                    End If
                End If

                Select Case mDatos.BaseCalculo
                    Case BaseCalculoEvolucionDisponibilidad.PedidoVenta
                        ' The basis is appended to the designer caption.
                        Me.Text &= " - Base del deglose: pedidos de venta pendientes."
                    Case BaseCalculoEvolucionDisponibilidad.PedidoCompra
                        Me.Text &= " - Base del deglose: pedidos de compra pendientes."
                    Case BaseCalculoEvolucionDisponibilidad.Obra
                        Me.Text &= " - Base del deglose: materiales pendientes de expedir."
                End Select
                ' This first Calcular sets RecordsState to Modified. That is why the
                ' ValueChanged events raised above by setting clbFecha.Value, DataSource and
                ' SelectedItem do not recalculate.
                Calcular(mBaseCalculo, mIDArticulo, mIDAlmacen, clbFecha.Value)
            End If
        End If
    End Sub

#End Region

#Region "Métodos privados y funciones de ayuda"

    ''' <summary>
    ''' Realiza el cálculo de la evolución de la disponibilidad
    ''' </summary>
    ''' <param name="BaseCalculo">Enumerado que determina si la base del cálculo son pedidos de venta, pedidos de compra o materiales expedidos</param>
    ''' <param name="IDArticulo">Identificador del artículo</param>
    ''' <param name="IDAlmacen">Identificador del almacen</param>
    ''' <param name="Fecha">Fecha final del tiempo considerado para el cálculo</param>
    ''' <remarks>Para cada fecha de entrega resultado del calculo se obtiene el incremento de proyección y la disponibilidad</remarks>
    Private Sub Calcular( _
        ByVal BaseCalculo As BaseCalculoEvolucionDisponibilidad, _
        ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal Fecha As Date)
        Dim mDatos As New Lornezo.Business.Negocio.Disponibilidad.DataEvolDisp(IDArticulo, Fecha, IDAlmacen)

        Dim mEvolDispInfo As Lornezo.Business.Negocio.EvolucionDisponibilidadInfo
        ' Any other BaseCalculo value leaves mEvolDispInfo as Nothing, and the guard below
        ' then leaves the screen unchanged.
        Select Case BaseCalculo
            Case BaseCalculoEvolucionDisponibilidad.PedidoVenta
                mEvolDispInfo = ExpertisApp.ExecuteTask(Of Lornezo.Business.Negocio.Disponibilidad.DataEvolDisp, Lornezo.Business.Negocio.EvolucionDisponibilidadInfo) _
                    (AddressOf Lornezo.Business.Negocio.Disponibilidad.EvolucionDisponibilidadPedidoVenta, mDatos)
            Case BaseCalculoEvolucionDisponibilidad.PedidoCompra
                mEvolDispInfo = ExpertisApp.ExecuteTask(Of Lornezo.Business.Negocio.Disponibilidad.DataEvolDisp, Lornezo.Business.Negocio.EvolucionDisponibilidadInfo) _
                    (AddressOf Lornezo.Business.Negocio.Disponibilidad.EvolucionDisponibilidadPedidoCompra, mDatos)
            Case BaseCalculoEvolucionDisponibilidad.Obra
                mEvolDispInfo = ExpertisApp.ExecuteTask(Of Lornezo.Business.Negocio.Disponibilidad.DataEvolDisp, Lornezo.Business.Negocio.EvolucionDisponibilidadInfo) _
                    (AddressOf Lornezo.Business.Negocio.Disponibilidad.EvolucionDisponibilidadObras, mDatos)
        End Select

        If Not mEvolDispInfo Is Nothing Then
            ' Thousands separator, at least one and at most four decimals. For example, 1234.5
            ' shows as "1,234.5", 1234.56789 as "1,234.5679" and 0 as "0.0", with separators
            ' taken from the current culture.
            lblStockFisico.Text = Format(mEvolDispInfo.StockFisico, "#,0.0###")
            Me.grxDatos.DataSource = mEvolDispInfo.Datos
            ' Marking the form Modified is what enables recalculation from the date and
            ' warehouse handlers.
            Me.RecordsState = Engine.UI.RecordsState.Modified
        End If

    End Sub


    ''' <summary>
    ''' Evento que formatea filas en el control grid
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento</param>
    ''' <param name="e">Argumento del evento</param>
    ''' <remarks>Aplica el estilo positivo o negativo (según corresponda) al campo Disponibilidad</remarks>
    Private Sub _formattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxDatos.FormattingRow
        ' Zero availability also gets the "Negativo" style.
        If e.Row.Cells("QDisponible").Value <= 0 Then
            e.Row.Cells("QDisponible").FormatStyle = Me.grxDatos.FormatStyles("Negativo")
        Else
            e.Row.Cells("QDisponible").FormatStyle = Me.grxDatos.FormatStyles("Positivo")
        End If
    End Sub

#End Region

#Region "Manejadores de eventos de los controles"

    ''' <summary>
    ''' Controla el cambio de la fecha final del tiempo considerado para el calculo
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento</param>
    ''' <param name="e">Argumento del evento</param>
    Private Sub clbFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbFecha.ValueChanged
        ' Skipped until the first calculation has succeeded, so setting the date during Load
        ' does not trigger it.
        If Me.RecordsState = Engine.UI.RecordsState.Modified Then
            Calcular(mBaseCalculo, mIDArticulo, mIDAlmacen, clbFecha.Value)
        End If
    End Sub

    ''' <summary>
    ''' Verifica si el contro clbFecha contiene una fecha válida
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento</param>
    ''' <param name="e">Datos del evento</param>
    Private Sub clbFecha_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles clbFecha.Validating
        If Not IsDate(Me.clbFecha.Value) Then
            ' Cancelling keeps focus on the date box until a valid date is entered.
            e.Cancel = True
            ExpertisApp.GenerateMessage("La fecha no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Controla el cambio de almacén
    ''' </summary>
    ''' <param name="sender">Objeto que genera el evento</param>
    ''' <param name="e">Datos del evento</param>
    ''' <remarks>Calcula la evolución de la disponibilidad</remarks>
    Private Sub cboAlmacen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAlmacen.ValueChanged
        If Me.RecordsState = Engine.UI.RecordsState.Modified Then
            ' SelectedIndex is -1 while nothing is selected. Reading SelectedItem then would
            ' give no row.
            If Not (Me.cboAlmacen.SelectedIndex < 0) Then
                ' The items are DataRowViews of mAlmacenes, because the combo is bound to that
                ' table.
                Dim mRowView As DataRowView = CType(Me.cboAlmacen.SelectedItem, DataRowView)
                Me.mIDAlmacen = CStr(mRowView.Item("IDAlmacen"))
                Me.ulAlmacen.Text = CStr(mRowView.Item("DescAlmacen"))
                Calcular(mBaseCalculo, mIDArticulo, mIDAlmacen, clbFecha.Value)
            End If
        End If
    End Sub

#End Region

End Class
