' Runs a modal dialog for copying a quality plan: the user picks a source article, plus a route
' and operation for inspection plans, the matching plan characteristics appear in a grid, and they
' are copied to a destination set beforehand by the caller. The caller fills the public properties
' and then calls AbrirFrmCopiaPauta, which sets control visibility and shows the form. Search-box
' events feed DatosArticulo and DatosOperacion, which both lead into FiltrarCaracteristicas to
' refresh the grid. DatosOperacion stores the matched source route-operation id in MIntIDRutaOp
' for CmdCopiar_Click, which checks the inputs, runs PautaCalidad.CopiarPauta and sets
' DialogResult to OK.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Calidad.PautaCalidad
Imports Cyrinex.Expertis.Business.Calidad.AuditoriaCalidad
Imports Cyrinex.Expertis.Engine.UI


#End Region
Public Class frmCopiaPauta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' The destination article, route and route-operation id come from the caller through the
    ''' public properties and are passed unchanged to the copy; the form itself never edits them.
    ''' </summary>
    Private MStrArticuloDestino As String
    Private MStrRutaDestino As String
    Private MIntIDRutaOpDestino As Integer
    ''' <summary>
    ''' The plan type set by the caller chooses both the grid filter in FiltrarCaracteristicas and
    ''' which checks CmdCopiar_Click applies.
    ''' </summary>
    Private MTipoPauta As enumTipoPautaCalidad
    ''' <summary>
    ''' Source route-operation id, reset to zero and refilled by DatosOperacion on each route or
    ''' operation change; CmdCopiar_Click needs it above zero for inspection plans.
    ''' </summary>
    Private MIntIDRutaOp As Integer

    ''' <summary>
    ''' Only CargarDatos reads this, so setting ObjetosVisible after AbrirFrmCopiaPauta has run no
    ''' longer changes the controls.
    ''' </summary>
    Private MBlnVisibleCopia As Boolean

    Public Property IDRutaOpDestino() As Integer
        Get
            Return Me.MIntIDRutaOpDestino
        End Get
        Set(ByVal Value As Integer)
            Me.MIntIDRutaOpDestino = Value
        End Set
    End Property

    Public Property TipoPauta() As enumTipoPautaCalidad
        Get
            Return Me.MTipoPauta
        End Get
        Set(ByVal Value As enumTipoPautaCalidad)
            Me.MTipoPauta = Value
        End Set
    End Property

    Public Property ArticuloDestino() As String
        Get
            Return Me.MStrArticuloDestino
        End Get
        Set(ByVal Value As String)
            Me.MStrArticuloDestino = Value
        End Set
    End Property

    Public Property RutaDestino() As String
        Get
            Return Me.MStrRutaDestino
        End Get
        Set(ByVal Value As String)
            Me.MStrRutaDestino = Value
        End Set
    End Property

    Public Property ObjetosVisible() As Boolean
        Get
            Return Me.MBlnVisibleCopia
        End Get
        Set(ByVal Value As Boolean)
            Me.MBlnVisibleCopia = Value
        End Set
    End Property

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        ' Llamada exigida por el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregar cualquier inicialización después de la llamada InitializeComponent()

    End Sub

#End Region

#Region "Métodos Generados por el Asistente"

#End Region

#Region "Declaraciones"

#End Region

    ''' <summary>
    ''' Applies the visibility state before the modal display; afterwards the caller can read
    ''' DialogResult, which this form sets to OK only after a copy task has run.
    ''' </summary>
    Public Sub AbrirFrmCopiaPauta()
        Me.CargarDatos()
        Me.ShowDialog()
    End Sub

#Region "Carga de Datos"

    ''' <summary>
    ''' Shows or hides the route and operation search boxes and their labels as a single group,
    ''' following ObjetosVisible.
    ''' </summary>
    Private Sub CargarDatos()

        If Me.MBlnVisibleCopia Then
            AdvRuta.Visible = True
            AdvOperacion.Visible = True
            LblRuta.Visible = True
            ULblRuta.Visible = True
            LblOperacion.Visible = True
            ULblOperacion.Visible = True
        Else
            AdvRuta.Visible = False
            AdvOperacion.Visible = False
            LblRuta.Visible = False
            ULblRuta.Visible = False
            LblOperacion.Visible = False
            ULblOperacion.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from vFrmPautaCalidad. Article and plan type always filter; inspection
    ''' plans add route and operation, and if either is missing the grid is cleared. Example: an
    ''' inspection plan with route and operation chosen yields four conditions: IDArticulo,
    ''' TipoPauta, IDRuta and IDRutaOp.
    ''' </summary>
    Private Sub FiltrarCaracteristicas()
        Dim objFilter As Filter
        Dim dtCaracteristicas As DataTable
        Dim dt As DataTable

        objFilter = New Filter
        Dim objDN As DataEngine = New DataEngine

        objFilter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value, FilterType.String)
        objFilter.Add("TipoPauta", FilterOperator.Equal, CInt(Me.MTipoPauta), FilterType.Numeric)

        If Me.MTipoPauta = enumTipoPautaCalidad.PautaInspeccion Then
            ' Appending String.Empty turns a Nothing value into an empty string before the length
            ' test.
            If Length(AdvRuta.Value & String.Empty) > 0 AndAlso _
               Length(AdvOperacion.Value & String.Empty) > 0 Then

                objFilter.Add("IDRuta", FilterOperator.Equal, AdvRuta.Value)

                If Length(AdvOperacion.Value) > 0 Then
                    objFilter.Add("IDRutaOp", FilterOperator.Equal, AdvOperacion.Value)
                End If

                dtCaracteristicas = objDN.Filter("vFrmPautaCalidad", objFilter)

                Me.GridPauta.DataSource = dtCaracteristicas
            Else
                Me.GridPauta.DataSource = Nothing
            End If
        Else
            ' Plans other than inspection ignore route and operation, so article and type alone
            ' select the rows.
            dt = objDN.Filter("vFrmPautaCalidad", objFilter)
            Me.GridPauta.DataSource = dt

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Looks up the selected source article; returns Nothing when no article is chosen, and callers
    ''' check for that before reading columns.
    ''' </summary>
    Private Function ObtenerDtArticulos() As DataTable

        If Length(AdvArticulo.Value & String.Empty) > 0 Then
            Dim objArticulo As Articulo = New Articulo
            Return objArticulo.Filter(New FilterItem("IDArticulo", FilterOperator.Equal, AdvArticulo.Value))
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Reconfigures the route search box from the article's TipoRuta flag, then refreshes the grid.
    ''' For a route-type article the box searches tbTipoRuta and the operation box is enabled only
    ''' once a route value exists; otherwise it searches the article's own routes.
    ''' </summary>
    Private Sub DatosArticulo()
        Dim dt As DataTable

        dt = ObtenerDtArticulos()

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If CBool(dt.Rows(0)("TipoRuta")) Then
                'Es tipo de ruta
                Me.AdvRuta.EntityName = "TipoRuta"
                Me.AdvRuta.ViewName = "tbTipoRuta"
                Me.AdvRuta.SecondaryDataFields = "IDTipoRuta"
                Me.AdvOperacion.Enabled = Length(Me.AdvRuta.Value) > 0
            Else
                Me.AdvRuta.EntityName = "ArticuloRuta"
                Me.AdvRuta.ViewName = "tbArticuloRuta"
                Me.AdvRuta.SecondaryDataFields = "IDRuta"
            End If
        End If

        FiltrarCaracteristicas()
    End Sub

    ''' <summary>
    ''' Resolves the source route-operation id by querying Ruta with article, route and operation;
    ''' all three must be filled.
    ''' </summary>
    Private Sub DatosOperacion()
        Dim objFilter As Filter
        Dim objRuta As Ruta
        Dim dt As DataTable

        ' Clearing first means an id from an earlier selection can never reach the copy when the
        ' new lookup finds nothing or a field is empty.
        Me.MIntIDRutaOp = 0
        If Length(AdvOperacion.Value & String.Empty) > 0 Then
            objFilter = New Filter

            If Length(AdvArticulo.Value) > 0 AndAlso _
               Length(AdvRuta.Value) > 0 AndAlso _
               Length(AdvOperacion.Value) > 0 Then

                objFilter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
                objFilter.Add("IDRuta", FilterOperator.Equal, AdvRuta.Value)
                ' The operation condition takes the search box's Text, while the article and route
                ' conditions take Value.
                objFilter.Add("IDOperacion", FilterOperator.Equal, AdvOperacion.Text)

                objRuta = New Ruta
                dt = objRuta.Filter(objFilter)

                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ' The field is set only when a row is found. On no match it stays at
                    ' zero.
                    Me.MIntIDRutaOp = CInt(dt.Rows(0)("IDRutaOp"))
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Limits the route search: a route-type article is limited to the IDTipoRuta read from its
    ''' row, and any other article to its own routes. With no article chosen, no condition is added.
    ''' </summary>
    Private Sub AdvRuta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvRuta.SetPredefinedFilter
        Dim dt As DataTable

        dt = ObtenerDtArticulos()

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If CBool(dt.Rows(0)("TipoRuta")) Then
                'Es tipo de ruta
                e.Filter.Add("IDTipoRuta", FilterOperator.Equal, dt.Rows(0)("IDTipoRuta"))
            Else
                e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
            End If
        End If
    End Sub

    Private Sub AdvArticulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvArticulo.Validated
        DatosArticulo()

    End Sub

    Private Sub AdvArticulo_SelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvArticulo.SelectionChanged
        DatosArticulo()
    End Sub

    Private Sub AdvOperacion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOperacion.Validated
        DatosOperacion()
        FiltrarCaracteristicas()
    End Sub

    Private Sub AdvOperacion_SelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOperacion.SelectionChanged
        DatosOperacion()
        FiltrarCaracteristicas()
    End Sub

    ''' <summary>
    ''' Re-evaluates whether the operation box is enabled only for route-type searches, then
    ''' recomputes the source operation id before refreshing the grid, so MIntIDRutaOp and the grid
    ''' describe the same selection. Option Compare Text makes the EntityName comparison
    ''' case-insensitive.
    ''' </summary>
    Private Sub AdvRuta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvRuta.Validated
        If Me.AdvRuta.EntityName = "TipoRuta" Then Me.AdvOperacion.Enabled = Length(Me.AdvRuta.Value) > 0
        DatosOperacion()
        FiltrarCaracteristicas()
    End Sub

    Private Sub AdvRuta_SelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvRuta.SelectionChanged
        If Me.AdvRuta.EntityName = "TipoRuta" Then Me.AdvOperacion.Enabled = Length(Me.AdvRuta.Value) > 0
        DatosOperacion()
        FiltrarCaracteristicas()
    End Sub

    ''' <summary>
    ''' Requires a source article, and every failed check shows the same warning and leaves the
    ''' dialog open. A plan type other than inspection, audit or cycle does nothing and shows no
    ''' message. The table returned by CopiarPauta is not read here.
    ''' </summary>
    Private Sub CmdCopiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCopiar.Click
        If Length(AdvArticulo.Value) > 0 Then
            Dim objCopiaPauta As DataCopiaPauta
            Dim dtDestino As DataTable

            objCopiaPauta = New DataCopiaPauta
            objCopiaPauta.ArticuloOrigen = CStr(AdvArticulo.Value)
            objCopiaPauta.ArticuloDestino = Me.MStrArticuloDestino
            objCopiaPauta.TipoPauta = Me.MTipoPauta

            If Me.MTipoPauta = enumTipoPautaCalidad.PautaInspeccion Then
                ' Inspection plans copy between route operations, so the source route, destination
                ' route and a destination operation above zero are all required. The source
                ' operation is the one DatosOperacion matched for the current route and must be above zero.
                If Length(AdvRuta.Value) > 0 AndAlso Length(Me.MStrRutaDestino) > 0 AndAlso Me.MIntIDRutaOpDestino > 0 AndAlso Me.MIntIDRutaOp > 0 Then
                    ' An empty grid means there are no characteristics to copy, so the task is not
                    ' run.
                    If Me.GridPauta.RecordCount > 0 Then
                        objCopiaPauta.RutaOrigen = CStr(AdvRuta.Value)
                        objCopiaPauta.RutaOpOrigen = Me.MIntIDRutaOp
                        objCopiaPauta.RutaDestino = Me.MStrRutaDestino
                        objCopiaPauta.RutaOpDestino = Me.MIntIDRutaOpDestino
                        dtDestino = ExpertisApp.ExecuteTask(Of DataCopiaPauta, DataTable)(AddressOf PautaCalidad.CopiarPauta, objCopiaPauta)
                        Me.DialogResult = DialogResult.OK
                    Else
                        ExpertisApp.GenerateMessage("No hay información suficiente para ejecutar el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    ExpertisApp.GenerateMessage("No hay información suficiente para ejecutar el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            ElseIf Me.MTipoPauta = enumTipoPautaCalidad.PautaAuditoriaPauta OrElse Me.MTipoPauta = enumTipoPautaCalidad.PautaCiclo Then
                If Me.GridPauta.RecordCount > 0 Then
                    dtDestino = ExpertisApp.ExecuteTask(Of DataCopiaPauta, DataTable)(AddressOf PautaCalidad.CopiarPauta, objCopiaPauta)
                    Me.DialogResult = DialogResult.OK
                Else
                    ExpertisApp.GenerateMessage("No hay información suficiente para ejecutar el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("No hay información suficiente para ejecutar el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Restricts operations to the chosen article plus either its route type or its route,
    ''' following the EntityName that DatosArticulo set. If the article or route is empty, no
    ''' condition is added.
    ''' </summary>
    Private Sub AdvOperacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvOperacion.SetPredefinedFilter
        If Length(AdvArticulo.Value) > 0 AndAlso _
           Length(AdvRuta.Value) > 0 Then

            e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value, FilterType.String)

            If Me.AdvRuta.EntityName = "TipoRuta" Then
                e.Filter.Add("IDTipoRuta", FilterOperator.Equal, AdvRuta.Value)
            Else
                If Me.AdvRuta.EntityName = "ArticuloRuta" Then
                    e.Filter.Add("IDRuta", FilterOperator.Equal, AdvRuta.Value)
                End If
            End If
        End If
    End Sub

End Class
