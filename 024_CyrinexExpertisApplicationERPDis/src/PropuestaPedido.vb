Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Proposes purchase order lines from the sales order lines in DataSource and creates the orders
''' with the chosen counter.
''' </summary>
Public Class PropuestaPedido
    Inherits Engine.UI.FormBase

#Region " Windows Form Designer generated code "
    ' La tabla usada para generar la propuesta
    Private mDataSource As DataTable

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    ' Tabla de pedidos de compra
    Const ENTITY As String = "PedidoCompraCabecera"

    ' Indica si se gestiona la doble unidad
    Private mblnDobleUnidad As Boolean


    ''' <summary>
    ''' Must be set before the form loads, because Load binds and counts its rows.
    ''' </summary>
    Public Property DataSource() As DataTable
        Get
            Return mDataSource
        End Get

        Set(ByVal Value As DataTable)
            mDataSource = Value
        End Set
    End Property

    Private Sub PropuestaPedido_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Se va a gestionar el grid en función de lo que se ha parametrizado en gestión de doble unidad.
        SettingDobleUnidad()

        Dim obj As New Contador
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, ENTITY)
        Dim rsDefCounter As Contador.DefaultCounter = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, ENTITY)

        Me.cboContador.DataSource = dt
        If Not rsDefCounter Is Nothing Then
            Me.cboContador.Value = rsDefCounter.CounterID
            ' Validating the default counter fills in its description.
            ValidarContador()
        Else
            ExpertisApp.GenerateMessage("No existe ningún contador asociado a los pedidos de compra.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' Obtener los datos que vienen de la propuesta de pedidos de venta
        Grid1.SetData(DataProviderActions.AddNew, mDataSource)

        ' Comprobar si se han recibido líneas. En caso contrario se detalla el motivo
        If mDataSource.Rows.Count > 0 Then
            ' Seleccionar todas las filas permitidas por defecto
            Dim row As DataRow
            ' Every line starts checked, so the user unchecks the lines to leave out.
            For Each row In mDataSource.Rows
                Grid1.GetRow(row).IsChecked = True
            Next
        Else
            Dim sMensErr As String = "No hay resultados para la propuesta."
            sMensErr = sMensErr + ". Compruebe si los pedidos seleccionados ya han generado un pedido de compra"
            sMensErr = sMensErr + ", si están pendientes de servir"
            sMensErr = sMensErr + " o si el pedido de venta tiene asociado una almacén de envío."
            MessageBox.Show(sMensErr, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' With no lines there is nothing to propose, so the form closes right after the
            ' message.
            Me.Close()
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Obtener las filas seleccionadas
        Dim rows() As Janus.Windows.GridEX.GridEXRow = Grid1.GetCheckedRows
        If rows.Length > 0 Then
            ' Tiene que estar relleno el contador utilizado en los pedidos
            If Len(Me.cboContador.Text) > 0 Then
                ' Primero generar una tabla con las filas seleccionadas
                Dim tbl As DataTable = CType(Grid1.DataSource, DataTable).Clone
                Dim r As Janus.Windows.GridEX.GridEXRow
                For Each r In rows
                    Dim rNew As DataRow = tbl.NewRow
                    ' A DataRow can belong to only one table, so values are copied into a new row
                    ' of the schema-only clone. Only checked lines are passed on.
                    rNew.ItemArray = CType(r.DataRow, DataRowView).Row.ItemArray
                    tbl.Rows.Add(rNew)
                Next
                Dim d As New DataPrcCrearPedidoCompraDesdePedidoVenta(tbl, Me.cboContador.Text)
                Dim de As New DataEngine
                ' Llamar a la tarea para que genere los pedidos de compra
                Dim dRes As DataResultadoMultiempresaPC = de.RunProcess(GetType(PrcCrearPedidoCompraDesdePedidoVenta), d)
                ' Mostrar los pedidos generados
                Dim fmn As New PedidosGeneradosInfo
                fmn.Text = "Pedidos de compra generados"
                fmn.DataSource = dRes
                fmn.ShowDialog()
                ' Todo ha ido bien, se cierra el dialogo
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ExpertisApp.GenerateMessage("El contador es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    Private Sub Grid1_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid1.EditingCell
        Select Case e.Column.Key
            Case "Precio", "Dto1", "Dto2", "Dto3"
                ' Bloquear las edición cuandno se pide a una empresa del grupo
                e.Cancel = CBool(Grid1.Value("EmpresaGrupo"))
        End Select
    End Sub

    Private Sub cboContador_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboContador.Validating
        If Len(Me.cboContador.Text) > 0 Then
            ' Cancelling keeps focus on the combo until a valid counter is entered. Empty text is
            ' accepted here, but Aceptar then refuses it.
            e.Cancel = Not ValidarContador()
        Else
            Me.ulDescContador.Text = Nothing
        End If
    End Sub

    Private Function ValidarContador() As Boolean
        If Not Me.cboContador.DataSource Is Nothing Then
            Dim dtCnt As DataTable = CType(Me.cboContador.DataSource, DataTable)
            Dim dvCnt As New DataView(dtCnt)
            dvCnt.Sort = "IDContador"
            ' Find returns -1 when the value is not in the list of purchase order counters loaded
            ' in Load.
            Dim nIdx As Integer = dvCnt.Find(Me.cboContador.Value)
            If nIdx >= 0 Then
                Me.ulDescContador.Text = CType(dvCnt(nIdx).Row("DescContador"), String)
                Return True
            Else
                ExpertisApp.GenerateMessage("El contador no existe o no está asignado a los pedidos de compra.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        Else

        End If
    End Function

    Private Sub Grid1_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid1.UpdatingCell
        Dim bResult As Boolean
        Select Case e.Column.Key
            Case "IDProveedor"
                bResult = True
                Dim bp As New Negocio.Proveedor
                Dim dt As DataTable = bp.SelOnPrimaryKey(e.Value)
                ' A known supplier marks the line as delivered by the supplier. An unknown code
                ' clears the supplier data and turns that flag off.
                If dt.Rows.Count > 0 Then
                    Grid1.Value("DescProveedor") = dt.Rows(0).Item("DescProveedor")
                    Grid1.Value("EmpresaGrupo") = dt.Rows(0).Item("EmpresaGrupo")
                    Grid1.Value("BaseDatos") = dt.Rows(0).Item("BaseDatos")
                    Grid1.Value("EntregaProveedor") = True
                Else
                    Grid1.Value("DescProveedor") = DBNull.Value
                    Grid1.Value("EmpresaGrupo") = False
                    Grid1.Value("EntregaProveedor") = False
                    Grid1.Value("BaseDatos") = DBNull.Value
                End If
            Case "Precio", "Dto1", "Dto2", "Dto3", "EntregaProveedor"
                bResult = True
            Case "FechaEntrega"
                If IsDate(e.Value) Then
                    ' The row's original date is the sales order line's, kept through earlier
                    ' edits: with 10 March there, 12 March is rejected and 8 March accepted, also
                    ' after a move to 5 March. A non-date entry sets no flag, so no rules run.
                    If CDate(e.Value) > CDate(CType(Grid1.GetRow.DataRow, DataRowView).Row("FechaEntrega", DataRowVersion.Original)) Then
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("La fecha de entrega no puede ser posterior a la fecha del pedido de venta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        bResult = True
                    End If
                End If
        End Select

        If bResult Then
            ' CurrentData is built from the row as it stands, while the edited value is passed
            ' separately in NewData or Context.
            Dim dr As DataRow = CType(Grid1.GetRow.DataRow, DataRowView).Row
            Dim bcd As New BusinessCallData
            bcd.CurrentData = New BusinessData(dr)
            ' Changing the supplier or the delivery-by-supplier flag recalculates the line as a
            ' proposal, with the sales price as the reference price.
            If e.Column.Key = "IDProveedor" Then
                bcd.NewData("IDArticulo") = Grid1.Value("IDArticulo")
                bcd.Context("IDProveedor") = e.Value
                bcd.Context("EmpresaGrupo") = Grid1.Value("EmpresaGrupo")
                bcd.Context("EntregaProveedor") = Grid1.Value("EntregaProveedor")
                bcd.Context("Propuesta") = BusinessEnum.SINO.Si
                bcd.Context("PrecioPropuesta") = Grid1.Value("PrecioPedidoVenta")
            ElseIf e.Column.Key = "EntregaProveedor" Then
                bcd.NewData("IDArticulo") = Grid1.Value("IDArticulo")
                bcd.Context("IDProveedor") = Grid1.Value("IDProveedor")
                bcd.Context("EmpresaGrupo") = Grid1.Value("EmpresaGrupo")
                bcd.Context("EntregaProveedor") = e.Value
                bcd.Context("Propuesta") = BusinessEnum.SINO.Si
                bcd.Context("PrecioPropuesta") = Grid1.Value("PrecioPedidoVenta")
            Else
                bcd.NewData(e.Column.Key) = e.Value
                ' Other columns keep the supplier stored in the row.
                bcd.Context("IDProveedor") = bcd.CurrentData("IDProveedor")
                bcd.Context("EmpresaGrupo") = Grid1.Value("EmpresaGrupo")
            End If


            Dim result As BusinessData = CallBusinessRules("PedidoCompraLinea", bcd, Nothing)
            Dim sKey As String
            For Each sKey In result.Keys
                ' Result keys with no matching grid column are dropped.
                If Grid1.Columns.Contains(sKey) Then
                    Grid1.SetValue(sKey, result(sKey))
                End If
            Next

            ' The supplier is written back from the context, so it is set even when the rules
            ' return no IDProveedor.
            Grid1.SetValue("IDProveedor", bcd.Context("IDProveedor"))
            Grid1.UpdateData()
        End If
    End Sub

    Private Sub SettingDobleUnidad()
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' La instrucción, establece un valor sobre el atributo mblnDobleUnidad, que se usará como 
        ' marca para gestionar el grid, en base a lo que se ha parametrizado para la gestión de 
        ' doble unidad.
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Me.mblnDobleUnidad = (New Cyrinex.Expertis.Business.General.Parametro).GestionDobleUnidad
        ' The second-unit columns are shown only when double unit management is enabled.
        Me.Grid1.Columns("QInterna2").Visible = Me.mblnDobleUnidad
        Me.Grid1.Columns("IDUDInterna2").Visible = Me.mblnDobleUnidad
    End Sub

End Class
