''' <summary>
''' Asks what to copy when a project (obra) is copied into a new one: its jobs and sub-jobs and,
''' for each job, its materials, labour, centres, expenses, miscellaneous costs, measurements,
''' characteristics, trades, resources, tasks and analytic breakdown; and, when the caller shows
''' them, the counter and the number of the new project. The caller reads the choice from
''' ConfiguracionCopia (a Business.Obra.dataConfigCopiaObra, with the class of project given in
''' ClaseObra) after Aceptar and passes it to ObraCabecera.CopiarObra.
''' </summary>
Public Class FrmCopiaObra

    Private Const cnConfiguracionCopia As String = "Cyrinex.Expertis.Business.Obra.dataConfigCopiaObra"
    Private Const cnEntidadObra As String = "ObraCabecera"

    Private mintClaseObra As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        VerContador = False
        VerMediciones = False
    End Sub

#Region " Propiedades "

    ''' <summary>Shows the counter and number of the new project.</summary>
    Public Property VerContador() As Boolean
        Get
            Return Me.frmDestino.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.frmDestino.Visible = Value
        End Set
    End Property

    ''' <summary>Offers copying the measurements of the jobs (construction companies).</summary>
    Public Property VerMediciones() As Boolean
        Get
            Return Me.chkMediciones.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.chkMediciones.Visible = Value
            If Not Value Then Me.chkMediciones.Checked = False
        End Set
    End Property

    ''' <summary>The class of the new project (enumClaseObra), passed on in the configuration.</summary>
    Public Property ClaseObra() As Integer
        Get
            Return mintClaseObra
        End Get
        Set(ByVal Value As Integer)
            mintClaseObra = Value
        End Set
    End Property

    ''' <summary>
    ''' The copy options chosen, as a Business.Obra.dataConfigCopiaObra.
    ''' </summary>
    Public ReadOnly Property ConfiguracionCopia() As Object
        Get
            Dim cfg As Object = TiposNegocio.CrearInstancia(cnConfiguracionCopia)
            cfg.IDClase = mintClaseObra
            If Me.VerContador Then
                If [Global].Length(Me.advIDContador.Value) > 0 Then cfg.IDContador = CStr(Me.advIDContador.Value)
                If Me.txtNDestino.Text.Trim.Length > 0 Then cfg.NDestino = Me.txtNDestino.Text.Trim
            End If
            cfg.CopiarTrabajos = Me.chkTrabajos.Checked
            cfg.CopiarSubTrabajos = Me.chkSubTrabajos.Checked
            cfg.CopiarMateriales = Me.chkMateriales.Checked
            cfg.CopiarMod = Me.chkMod.Checked
            cfg.CopiarCentros = Me.chkCentros.Checked
            cfg.CopiarGastos = Me.chkGastos.Checked
            cfg.CopiarVarios = Me.chkVarios.Checked
            cfg.CopiarMediciones = Me.chkMediciones.Checked
            cfg.CopiarCaracteristicas = Me.chkCaracteristicas.Checked
            cfg.CopiarOficios = Me.chkOficios.Checked
            cfg.CopiarRecursos = Me.chkRecursos.Checked
            cfg.CopiarTareas = Me.chkTareas.Checked
            cfg.CopiarAnalitica = Me.chkAnalitica.Checked
            Return cfg
        End Get
    End Property

#End Region

#Region " Eventos "

    ''' <summary>The job contents can be copied only with the jobs.</summary>
    Private Sub chkTrabajos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTrabajos.CheckedChanged
        Dim bln As Boolean = Me.chkTrabajos.Checked
        For Each chk As Cyrinex.Expertis.Engine.UI.CheckBox In New Cyrinex.Expertis.Engine.UI.CheckBox() { _
                Me.chkSubTrabajos, Me.chkMateriales, Me.chkMod, Me.chkCentros, Me.chkGastos, Me.chkVarios, _
                Me.chkMediciones, Me.chkCaracteristicas, Me.chkOficios, Me.chkRecursos, Me.chkTareas, Me.chkAnalitica}
            chk.Enabled = bln
            If Not bln Then chk.Checked = False
        Next
    End Sub

    ''' <summary>Only the counters of projects are offered.</summary>
    Private Sub advIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDContador.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("Entidad", FilterOperator.Equal, cnEntidadObra))
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
