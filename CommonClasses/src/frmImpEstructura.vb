''' <summary>
''' Imports the structure of the article of a material line of a project (obra, entity ObraMaterial)
''' or of a budget (presupuesto, entity ObraPresupMaterial) as material lines hanging from that line
''' (IDLineaMaterialPadre). The dialog lists the components of the article (ArticuloEstructura) with
''' the quantity each job unit takes (the component's quantity per article times the line's units per
''' job unit); the user ticks the components to import and may change their quantities. Each new line
''' takes the job, the billing type and flags of the parent line and goes through the business rules of
''' the material and of the quantities (prices, planned quantity from the job's quantity), so it is
''' saved as if typed in the screen.
''' </summary>
Public Class frmImpEstructura

    Private Const cnEntidadMaterialObra As String = "ObraMaterial"
    Private Const cnEntidadMaterialPresup As String = "ObraPresupMaterial"
    Private Const cnVistaEstructura As String = "tbArticuloEstructura"

    Private mstrIDCliente As String
    Private mobjIDObra As Object = DBNull.Value
    Private mobjIDPresup As Object = DBNull.Value
    Private mobjIDTrabajo As Object = DBNull.Value
    Private mstrIDArticulo As String
    Private mobjIDLineaMaterial As Object = DBNull.Value
    Private mobjTipoFacturacion As Object = DBNull.Value
    Private mobjExpedible As Object = DBNull.Value
    Private mobjFacturable As Object = DBNull.Value
    Private mdblQPrevTrabajo As Double
    Private mdblQPresupTrabajo As Double
    Private mdblQUnidad As Double = 1
    Private mdtmFechaInicioTrabajo As Date = Date.MinValue
    Private mdtComponentes As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "

    ''' <summary>The budget's customer (budgets), for the prices of the new lines.</summary>
    Public Property IDCliente() As String
        Get
            Return mstrIDCliente
        End Get
        Set(ByVal Value As String)
            mstrIDCliente = Value
        End Set
    End Property

    ''' <summary>The project whose line is expanded (projects).</summary>
    Public Property IDObra() As Object
        Get
            Return mobjIDObra
        End Get
        Set(ByVal Value As Object)
            mobjIDObra = Value
        End Set
    End Property

    ''' <summary>The budget whose line is expanded (budgets).</summary>
    Public Property IDPresup() As Object
        Get
            Return mobjIDPresup
        End Get
        Set(ByVal Value As Object)
            mobjIDPresup = Value
        End Set
    End Property

    Public Property IDTrabajo() As Object
        Get
            Return mobjIDTrabajo
        End Get
        Set(ByVal Value As Object)
            mobjIDTrabajo = Value
        End Set
    End Property

    Public Property IDArticulo() As String
        Get
            Return mstrIDArticulo
        End Get
        Set(ByVal Value As String)
            mstrIDArticulo = Value
            Me.txtIDArticulo.Text = Value & String.Empty
        End Set
    End Property

    Public Property DescArticulo() As String
        Get
            Return Me.lblDescArticulo.Text
        End Get
        Set(ByVal Value As String)
            Me.lblDescArticulo.Text = Value & String.Empty
        End Set
    End Property

    ''' <summary>The line the imported lines hang from.</summary>
    Public Property IDLineaMaterial() As Object
        Get
            Return mobjIDLineaMaterial
        End Get
        Set(ByVal Value As Object)
            mobjIDLineaMaterial = Value
        End Set
    End Property

    Public Property TipoFacturacion() As Object
        Get
            Return mobjTipoFacturacion
        End Get
        Set(ByVal Value As Object)
            mobjTipoFacturacion = Value
        End Set
    End Property

    Public Property Expedible() As Object
        Get
            Return mobjExpedible
        End Get
        Set(ByVal Value As Object)
            mobjExpedible = Value
        End Set
    End Property

    Public Property Facturable() As Object
        Get
            Return mobjFacturable
        End Get
        Set(ByVal Value As Object)
            mobjFacturable = Value
        End Set
    End Property

    ''' <summary>The planned quantity of the project's job.</summary>
    Public Property QPrevTrabajo() As Double
        Get
            Return mdblQPrevTrabajo
        End Get
        Set(ByVal Value As Double)
            mdblQPrevTrabajo = Value
        End Set
    End Property

    ''' <summary>The budgeted quantity of the budget's job.</summary>
    Public Property QPresupTrabajo() As Double
        Get
            Return mdblQPresupTrabajo
        End Get
        Set(ByVal Value As Double)
            mdblQPresupTrabajo = Value
        End Set
    End Property

    ''' <summary>The units of the article per job unit in the parent line.</summary>
    Public Property QUnidad() As Double
        Get
            Return mdblQUnidad
        End Get
        Set(ByVal Value As Double)
            mdblQUnidad = Value
        End Set
    End Property

    ''' <summary>The start of the job (Date.MinValue when it has none): the new lines' planned date.</summary>
    Public Property FechaInicioTrabajo() As Date
        Get
            Return mdtmFechaInicioTrabajo
        End Get
        Set(ByVal Value As Date)
            mdtmFechaInicioTrabajo = Value
        End Set
    End Property

#End Region

#Region " Eventos "

    Private Sub frmImpEstructura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        Me.ntxQUnidad.Value = mdblQUnidad
        CargarComponentes()
    End Sub

    Private Sub jngComponentes_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngComponentes.UpdatingCell
        If e.Column.Key = "QUnidad" AndAlso Not IsNumeric(e.Value) Then
            ExpertisApp.GenerateMessage("Campo no numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub btnMarcarTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarcarTodos.Click
        Marcar(True)
    End Sub

    Private Sub btnDesmarcarTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesmarcarTodos.Click
        Marcar(False)
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.jngComponentes.UpdateData()
        If mdtComponentes.Select("Importar = True").Length = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado ningún componente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim intLineas As Integer = ImportarComponentes()
            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("Se han importado | línea/s.", MessageBoxButtons.OK, MessageBoxIcon.Information, intLineas)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Métodos privados "

    Private ReadOnly Property EsPresupuesto() As Boolean
        Get
            Return [Global].Length(mobjIDPresup) > 0
        End Get
    End Property

    ''' <summary>The components of the article, all ticked, with their quantity per job unit.</summary>
    Private Sub CargarComponentes()
        Dim dtEstructura As DataTable = New DataEngine().Filter(cnVistaEstructura, New StringFilterItem("IDArticulo", FilterOperator.Equal, mstrIDArticulo & String.Empty), Nothing, "IDComponente")
        mdtComponentes = New DataTable
        mdtComponentes.Columns.Add("Importar", GetType(Boolean))
        mdtComponentes.Columns.Add("IDComponente", GetType(String))
        mdtComponentes.Columns.Add("DescComponente", GetType(String))
        mdtComponentes.Columns.Add("Cantidad", GetType(Double))
        mdtComponentes.Columns.Add("QUnidad", GetType(Double))
        Dim bhArticulo As New Articulo
        For Each drEstructura As DataRow In dtEstructura.Select("IDComponente <> ''")
            Dim dr As DataRow = mdtComponentes.NewRow
            dr("Importar") = True
            dr("IDComponente") = drEstructura("IDComponente")
            Dim dtArticulo As DataTable = bhArticulo.SelOnPrimaryKey(drEstructura("IDComponente"))
            If dtArticulo.Rows.Count > 0 Then dr("DescComponente") = dtArticulo.Rows(0)("DescArticulo")
            dr("Cantidad") = CDbl([Global].Nz(drEstructura("Cantidad"), 0))
            dr("QUnidad") = CDbl(dr("Cantidad")) * mdblQUnidad
            mdtComponentes.Rows.Add(dr)
        Next
        Me.jngComponentes.DataSource = mdtComponentes
        If mdtComponentes.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("El Artículo | no tiene estructura.", MessageBoxButtons.OK, MessageBoxIcon.Information, mstrIDArticulo)
        End If
    End Sub

    Private Sub Marcar(ByVal blnValor As Boolean)
        If mdtComponentes Is Nothing Then Exit Sub
        For Each dr As DataRow In mdtComponentes.Rows
            dr("Importar") = blnValor
        Next
    End Sub

    ''' <summary>
    ''' One new material line per ticked component, child of the line, saved together; returns how
    ''' many.
    ''' </summary>
    Private Function ImportarComponentes() As Integer
        Dim bh As BusinessHelper = BusinessHelper.CreateBusinessObject(If(EsPresupuesto, cnEntidadMaterialPresup, cnEntidadMaterialObra))
        Dim contexto As New BusinessData
        If EsPresupuesto Then
            contexto("QPresupTrabajo") = mdblQPresupTrabajo
            If [Global].Length(mstrIDCliente) > 0 Then contexto("IDCliente") = mstrIDCliente
        Else
            contexto("QPrevTrabajo") = mdblQPrevTrabajo
        End If

        Dim dtLineas As DataTable = Nothing
        For Each drComp As DataRow In mdtComponentes.Select("Importar = True")
            Dim dtNueva As DataTable = bh.AddNewForm()
            Dim dr As DataRow = dtNueva.Rows(0)
            If EsPresupuesto Then
                AsignarSiExiste(dr, "IDPresup", mobjIDPresup)
                If dr.Table.Columns.Contains("IDTrabajoPresup") Then AsignarSiExiste(dr, "IDTrabajoPresup", mobjIDTrabajo) Else AsignarSiExiste(dr, "IDTrabajo", mobjIDTrabajo)
            Else
                AsignarSiExiste(dr, "IDObra", mobjIDObra)
                AsignarSiExiste(dr, "IDTrabajo", mobjIDTrabajo)
                If mdtmFechaInicioTrabajo <> Date.MinValue Then AsignarSiExiste(dr, "FechaPrevista", mdtmFechaInicioTrabajo)
                AsignarSiExiste(dr, "Expedible", mobjExpedible)
                AsignarSiExiste(dr, "Facturable", mobjFacturable)
            End If
            AsignarSiExiste(dr, "IDLineaMaterialPadre", mobjIDLineaMaterial)
            AsignarSiExiste(dr, "TipoFacturacion", mobjTipoFacturacion)
            bh.ApplyBusinessRule("IDMaterial", drComp("IDComponente"), dr, contexto)
            If dr.Table.Columns.Contains("DescMaterial") AndAlso [Global].Length(dr("DescMaterial")) = 0 Then dr("DescMaterial") = drComp("DescComponente")
            bh.ApplyBusinessRule("QUnidad", drComp("QUnidad"), dr, contexto)
            If dtLineas Is Nothing Then dtLineas = dtNueva.Clone()
            dtLineas.ImportRow(dr)
        Next
        If dtLineas Is Nothing Then Return 0
        bh.Update(dtLineas)
        Return dtLineas.Rows.Count
    End Function

    Private Shared Sub AsignarSiExiste(ByVal dr As DataRow, ByVal strColumna As String, ByVal valor As Object)
        If dr.Table.Columns.Contains(strColumna) AndAlso Not valor Is Nothing Then dr(strColumna) = valor
    End Sub

#End Region

End Class
