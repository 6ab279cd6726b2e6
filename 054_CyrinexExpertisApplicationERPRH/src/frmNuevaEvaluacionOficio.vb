' A dialog that produces a new evaluation for the target IDEmpresa, IDSeccion, IDOficio and
' NumRev, which the caller sets before showing it. It can build the evaluation from a template
' chosen in advIdPlantilla, or copy it from another Empresa, Seccion and Oficio chosen in three
' chained lookups. The selected tab decides which path the Accept button runs, and each path hands
' a data object to ExpertisApp.ExecuteTask. mblnCancel records whether a copy finished, so closing
' the dialog any other way reports Cancel.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.RH.ProcesosEvaluacionRiesgos
Imports Cyrinex.Expertis.Business.RH.ProcesosPlantillaRiesgos
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Public Class frmNuevaEvaluacionOficio

#Region "Declaraciones"

    Private mIDEmpresa As String
    Private mIDSeccion As String
    Private mIDOficio As String
    Private mIDEvaluacionRev As Integer
    Private mNumRev As Integer
    ''' <summary>
    ''' Starts True and is cleared only after a copy task returns; the Closing handler reads it to
    ''' choose between keeping OK and forcing Cancel.
    ''' </summary>
    Private mblnCancel As Boolean = True


#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Public Property IDPlantilla() As String
        Get
            Return advIdPlantilla.Value
        End Get

        Set(ByVal value As String)
            ' The setter enables Accept at once and shows a message saying a default template
            ' exists, so a caller should set this only when the value really is that default.
            advIdPlantilla.Value = value
            Me.CmbAceptar.Enabled = True
            Me.lblMensaje.Text = "Existe una plantilla predeterminada para esta Sección y Oficio. Si desea asociar otra plantilla o traer los datos de una evaluación ya existente, realice ahora la selección."
        End Set
    End Property

    Public Property IDEmpresa() As String
        Get
            Return Me.mIDEmpresa
        End Get
        Set(ByVal value As String)
            Me.mIDEmpresa = value
        End Set
    End Property
    Public Property IDSeccion() As String
        Get
            Return Me.mIDSeccion
        End Get
        Set(ByVal value As String)
            Me.mIDSeccion = value
        End Set
    End Property
    Public Property IDOficio() As String
        Get
            Return Me.mIDOficio
        End Get
        Set(ByVal value As String)
            Me.mIDOficio = value
        End Set
    End Property
    Public Property IDEvaluacionRev() As Integer
        Get
            Return Me.mIDEvaluacionRev
        End Get
        Set(ByVal value As Integer)
            Me.mIDEvaluacionRev = value
        End Set
    End Property
    Public Property NumRev() As Integer
        Get
            Return Me.mNumRev
        End Get
        Set(ByVal value As Integer)
            Me.mNumRev = value
        End Set
    End Property

    Private Sub frmNuevaEvaluacionOficio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The source Seccion and Oficio lookups start disabled and are switched on one step at a
        ' time by the SelectionChanged handlers below.
        advIdSeccion.Enabled = False
        ulDescSeccion.Enabled = False
        advIdOficio.Enabled = False
        ulDescOficio.Enabled = False
        lblMensaje.ForeColor = Color.Red
    End Sub

    Private Sub advIdPlantilla_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIdPlantilla.SelectionChanged
        Me.CmbAceptar.Enabled = True
    End Sub

    Private Sub advIdEmpresa_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdEmpresa.SetPredefinedFilter
        ' Only companies whose Prevencion flag is true are offered as a copy source.
        e.Filter.Add(New Engine.BooleanFilterItem("Prevencion", True))
    End Sub

    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSeccion.SetPredefinedFilter
        ' The section list is narrowed by the text currently in the company lookup, so it depends
        ' on the company being picked first.
        e.Filter.Add(New Engine.StringFilterItem("IdEmpresa", advIdEmpresa.Text))
        e.Filter.Add(New Engine.BooleanFilterItem("Prevencion", True))
    End Sub

    Private Sub advIdOficio_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdOficio.SetPredefinedFilter
        ' Oficio is filtered by both earlier lookups but, unlike them, has no Prevencion filter.
        e.Filter.Add(New Engine.StringFilterItem("IdEmpresa", advIdEmpresa.Text))
        e.Filter.Add(New Engine.StringFilterItem("IdSeccion", advIdSeccion.Text))
    End Sub

    Private Sub advIdEmpresa_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIdEmpresa.SelectionChanged
        ' Enabling is one-way: clearing the company later does not disable the section lookup
        ' again.
        advIdSeccion.Enabled = True
        ulDescSeccion.Enabled = True
    End Sub

    Private Sub advIdSeccion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIdSeccion.SelectionChanged
        advIdOficio.Enabled = True
        ulDescOficio.Enabled = True
    End Sub

    Private Sub advIdOficio_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIdOficio.SelectionChanged
        Me.CmbAceptar.Enabled = True
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' Resetting to None keeps the dialog open when validation fails or nothing runs; only a
        ' completed copy sets OK.
        Me.DialogResult = Windows.Forms.DialogResult.None
        ' Under Option Compare Text the tab keys match without regard to case; a tab with any
        ' other key does nothing.
        Select Case Me.TabNuevaEvaluacion.SelectedTab.Key
            Case "Plantilla"
                Me.CopiaPlantilla()
            Case "Evaluacion"
                Me.CopiarEvaluacion()
        End Select
    End Sub

    Private Sub CopiaPlantilla()
        ' The template is the only required input here; the target IDs come from the properties,
        ' not from the lookups on the other tab.
        If Length(advIdPlantilla.Value) > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim dataCopiaPlantilla As New dataNuevaEvaluacionDesdePlantilla(advIdPlantilla.Value, Me.IDEmpresa, Me.IDSeccion, Me.IDOficio, Me.NumRev)
            ' If the task throws, the lines below do not run, so mblnCancel stays True and the
            ' dialog does not report OK.
            ExpertisApp.ExecuteTask(Of dataNuevaEvaluacionDesdePlantilla)(AddressOf NuevaEvaluacionDesdePlantilla, dataCopiaPlantilla)
            Me.Cursor = Cursors.Default
            mblnCancel = False
            ExpertisApp.GenerateMessage("Evaluación generada correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe introducir la Plantilla de la cual desea copiar los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub


    Private Sub CopiarEvaluacion()
        ' All three source values must be non-empty; for example, a company and section chosen
        ' with no Oficio shows the warning and copies nothing.
        If Length(advIdEmpresa.Text) > 0 And Length(advIdSeccion.Text) > 0 And Length(advIdOficio.Text) > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' The first three arguments are the source taken from the lookups; the next three plus
            ' NumRev are the target from the properties.
            Dim dataCopia As New dataCopiarRevision(advIdEmpresa.Text, advIdSeccion.Text, advIdOficio.Text, Me.IDEmpresa, Me.IDSeccion, Me.IDOficio, Me.NumRev)
            ExpertisApp.ExecuteTask(Of dataCopiarRevision)(AddressOf CopiarRevision, dataCopia)
            Me.Cursor = Cursors.Default
            mblnCancel = False
            ExpertisApp.GenerateMessage("Evaluación generada correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe introducir la Empresa - Sección - Oficio de la cual quiere copiar su evaluación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub frmNuevaEvaluacionOficio_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' This runs on every close, including after a successful copy; in that case mblnCancel is
        ' False and the OK result is kept.
        If mblnCancel Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
