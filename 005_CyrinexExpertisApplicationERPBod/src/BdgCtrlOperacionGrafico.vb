Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

''' <summary>
''' The operation control of the side panels (deposits' diagram, planned operations' query, factory
''' situation). It has no host form: it shows one operation, read by its number or given by a
''' proposal, and saves it itself. A small bar over it adds a new operation and saves the shown one.
''' </summary>
Public Class BdgCtrlOperacionGrafico
    Inherits BdgCtrlOperacion
    ' It reads and saves its operation itself, so a screen that holds it leaves its grids out of its data manager.
    Implements Cyrinex.Expertis.Engine.UI.IOwnDataItems

    Private mDataManager As IDataManager
    Private WithEvents TsGrafico As System.Windows.Forms.ToolStrip
    Private WithEvents TsbAddOperacion As System.Windows.Forms.ToolStripButton
    Private WithEvents TsbGuardar As System.Windows.Forms.ToolStripButton
    Private ChkMultiple As System.Windows.Forms.CheckBox

    Public Sub New()
        MyBase.New()
        TsGrafico = New System.Windows.Forms.ToolStrip
        TsGrafico.Dock = System.Windows.Forms.DockStyle.Top
        TsGrafico.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        TsbAddOperacion = New System.Windows.Forms.ToolStripButton("Nueva Operación")
        TsbGuardar = New System.Windows.Forms.ToolStripButton("Guardar")
        ChkMultiple = New System.Windows.Forms.CheckBox
        ChkMultiple.Text = "Múltiple"
        TsGrafico.Items.Add(TsbAddOperacion)
        TsGrafico.Items.Add(TsbGuardar)
        TsGrafico.Items.Add(New System.Windows.Forms.ToolStripControlHost(ChkMultiple))
        Me.Controls.Add(TsGrafico)
    End Sub

    ''' <summary>Shows or hides the bar's "new operation" button.</summary>
    Public Property AddAddOperacionVisible() As Boolean
        Get
            Return TsbAddOperacion.Visible
        End Get
        Set(ByVal value As Boolean)
            TsbAddOperacion.Visible = value
        End Set
    End Property

    ''' <summary>Shows or hides the bar's "multiple" check.</summary>
    Public Property ChkMultipleVisible() As Boolean
        Get
            Return ChkMultiple.Visible
        End Get
        Set(ByVal value As Boolean)
            ChkMultiple.Visible = value
        End Set
    End Property

    ''' <summary>The screen that holds the control. It is set before any operation is shown.</summary>
    Public Property DataManager() As IDataManager
        Get
            Return mDataManager
        End Get
        Set(ByVal value As IDataManager)
            mDataManager = value
        End Set
    End Property

    ''' <summary>Shows the operation of the control's class with that number. An empty number shows nothing.</summary>
    Public Overridable Sub GoToRecord(ByVal NOperacion As String)
        If Length(NOperacion) = 0 Then Exit Sub
        Me.SettingEntidades()
        Dim f As New FilterItem(Me.FieldNOperacion, FilterOperator.Equal, NOperacion)
        Dim data As DataPrcPropuestaOperacionResult = Me.LeerOperacion(f)
        If data.OperacionCabecera.Rows.Count = 0 Then Exit Sub
        Me.MostrarPropuesta(data, True)
    End Sub

    ''' <summary>Shows a proposed operation (not saved yet); the bar's Guardar saves it.</summary>
    Public Overridable Sub GetDatosPropuestaOperacion(ByVal data As DataPrcPropuestaOperacionResult)
        If data Is Nothing Then Exit Sub
        Me.SettingEntidades()
        Me.MostrarPropuesta(data, False)
    End Sub

    ''' <summary>
    ''' Starts an operation of the given type and date. With CrearNuevaOperacion a new empty operation
    ''' is shown; otherwise the shown one takes the type and date.
    ''' </summary>
    Public Overridable Sub AddNew(ByVal ClaseOperacion As BdgClaseOperacion, ByVal IDTipoOperacion As String, ByVal FechaOperacion As Date, ByVal CrearNuevaOperacion As Boolean)
        Me.ClaseOperacion = ClaseOperacion
        If CrearNuevaOperacion OrElse Me.CurrentRow Is Nothing Then
            Me.SettingEntidades()
            Dim data As DataPrcPropuestaOperacionResult = Me.LeerOperacion(New NoRowsFilterItem)
            data.OperacionCabecera = BusinessHelper.CreateBusinessObject(Me.EntityName).AddNewForm()
            data.OperacionCabecera.Rows(0)("IDTipoOperacion") = IDTipoOperacion
            data.OperacionCabecera.Rows(0)("Fecha") = FechaOperacion
            ' A new plan starts planned, the state the planned operations' query lists.
            If Me.ClaseOperacion = BdgClaseOperacion.Plan AndAlso Length(data.OperacionCabecera.Rows(0)("Estado")) = 0 Then
                data.OperacionCabecera.Rows(0)("Estado") = BdgEstadoOperacionPlan.Planificado
            End If
            Me.MostrarPropuesta(data, False)
        Else
            Me.CurrentRow("IDTipoOperacion") = IDTipoOperacion
            Me.CurrentRow("Fecha") = FechaOperacion
        End If
        Me.IDTipoOperacion = IDTipoOperacion
        Me.FechaOperacion = FechaOperacion
    End Sub

    Private Sub TsbAddOperacion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbAddOperacion.Click
        Me.AddNew(Me.ClaseOperacion, Me.IDTipoOperacion, Today, True)
    End Sub

    Private Sub TsbGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbGuardar.Click
        Me.GuardarDatos()
    End Sub

    ''' <summary>
    ''' Saves the shown operation in one transaction, as the proposal process saves its own: the header
    ''' through its entity, then the changed lines of each grid, tied to it by the operation number,
    ''' and shows it again as saved.
    ''' Then the screen is told.
    ''' </summary>
    Protected Overrides Sub GuardarDatos()
        If Me.CurrentRow Is Nothing Then Exit Sub
        Me.BindingContext(Me.CurrentData).EndCurrentEdit()
        Dim ud As New UpdateData
        ud.EntityName = Me.EntityName
        ud.Data = Me.CurrentData
        ud.CreateTransaction = True
        Dim grids() As Grid = Me.GridsLineas()
        For i As Integer = 1 To grids.Length - 1
            Me.AddLineas(ud, Me.Entidad(i), Cambios(grids(i)))
        Next
        Call New DataEngine().Update(ud, Nothing)
        ' The saved header (with the number a new operation takes) is the table the update leaves in ud.Data.
        Dim NOperacion As String = ud.Data.Rows(0)(Me.FieldNOperacion) & String.Empty
        Me.GoToRecord(NOperacion)
        Me.OnRefrescarFormulario(NOperacion)
    End Sub

    Private Shared Function Cambios(ByVal g As Grid) As DataTable
        Dim dt As DataTable = TryCast(g.DataSource, DataTable)
        If dt Is Nothing Then Return Nothing
        Return dt.GetChanges()
    End Function

    Private Sub AddLineas(ByVal ud As UpdateData, ByVal Entidad As String, ByVal dt As DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Dim campos() As String = New String() {Me.FieldNOperacion}
        ud.UpdateDataInfo.Add(New UpdatedData(Entidad, Entidad, campos, campos, dt))
    End Sub

    ''' <summary>The grids in the order of Entidad/Vista: 0 is the header (none), 1 origin, 2 destination, then the charges.</summary>
    Private Function GridsLineas() As Grid()
        Return New Grid() {Nothing, GrdOperacionOrigen, GrdOperacionDestino, GrdOperacionMaterial, GrdOperacionMOD, GrdOperacionCentro, GrdOperacionVarios, _
                           GrdOperacionVinoMaterial, GrdOperacionVinoMOD, GrdOperacionVinoCentro, GrdOperacionVinoVarios}
    End Function

    ''' <summary>The entity of each line slot of GridsLineas, by the control's class (planned or real); the header's is EntityName.</summary>
    Private Function Entidad(ByVal i As Integer) As String
        If Me.ClaseOperacion = BdgClaseOperacion.Plan Then
            Return New String() {Nothing, OPERACION_PREVISTA.OperacionVino, OPERACION_PREVISTA.OperacionVino, _
                OPERACION_PREVISTA.OperacionMaterial, OPERACION_PREVISTA.OperacionMOD, OPERACION_PREVISTA.OperacionCentro, OPERACION_PREVISTA.OperacionVarios, _
                OPERACION_PREVISTA.OperacionVinoMaterial, OPERACION_PREVISTA.OperacionVinoMOD, OPERACION_PREVISTA.OperacionVinoCentro, OPERACION_PREVISTA.OperacionVinoVarios}(i)
        End If
        Return New String() {Nothing, OPERACION_REAL.OperacionVino, OPERACION_REAL.OperacionVino, _
            OPERACION_REAL.OperacionMaterial, OPERACION_REAL.OperacionMOD, OPERACION_REAL.OperacionCentro, OPERACION_REAL.OperacionVarios, _
            OPERACION_REAL.OperacionVinoMaterial, OPERACION_REAL.OperacionVinoMOD, OPERACION_REAL.OperacionVinoCentro, OPERACION_REAL.OperacionVinoVarios}(i)
    End Function

    ''' <summary>The view of each slot of GridsLineas, by the control's class (planned or real).</summary>
    Private Function Vista(ByVal i As Integer) As String
        If Me.ClaseOperacion = BdgClaseOperacion.Plan Then
            Return New String() {Nothing, OPERACION_PREVISTA.View_OperacionVinoOrigen, OPERACION_PREVISTA.View_OperacionVinoDestino, _
                OPERACION_PREVISTA.View_OperacionMaterial, OPERACION_PREVISTA.View_OperacionMOD, OPERACION_PREVISTA.View_OperacionCentro, OPERACION_PREVISTA.View_OperacionVarios, _
                OPERACION_PREVISTA.View_OperacionVinoMaterial, OPERACION_PREVISTA.View_OperacionVinoMOD, OPERACION_PREVISTA.View_OperacionVinoCentro, OPERACION_PREVISTA.View_OperacionVinoVarios}(i)
        End If
        Return New String() {Nothing, OPERACION_REAL.View_OperacionVinoOrigen, OPERACION_REAL.View_OperacionVinoDestino, _
            OPERACION_REAL.View_OperacionMaterial, OPERACION_REAL.View_OperacionMOD, OPERACION_REAL.View_OperacionCentro, OPERACION_REAL.View_OperacionVarios, _
            OPERACION_REAL.View_OperacionVinoMaterial, OPERACION_REAL.View_OperacionVinoMOD, OPERACION_REAL.View_OperacionVinoCentro, OPERACION_REAL.View_OperacionVinoVarios}(i)
    End Function

    ''' <summary>The header and the lines of the operations the filter picks, read from the views of the control's class.</summary>
    Private Function LeerOperacion(ByVal f As IFilter) As DataPrcPropuestaOperacionResult
        Dim de As New DataEngine
        Dim data As New DataPrcPropuestaOperacionResult
        data.OperacionCabecera = BusinessHelper.CreateBusinessObject(Me.EntityName).Filter(f)
        data.OperacionVinoOrigen = de.Filter(Vista(1), f)
        data.OperacionVinoDestino = de.Filter(Vista(2), f)
        data.OperacionMaterial = de.Filter(Vista(3), f)
        data.OperacionMOD = de.Filter(Vista(4), f)
        data.OperacionCentro = de.Filter(Vista(5), f)
        data.OperacionVarios = de.Filter(Vista(6), f)
        data.OperacionVinoMaterial = de.Filter(Vista(7), f)
        data.OperacionVinoMOD = de.Filter(Vista(8), f)
        data.OperacionVinoCentro = de.Filter(Vista(9), f)
        data.OperacionVinoVarios = de.Filter(Vista(10), f)
        Return data
    End Function

End Class
