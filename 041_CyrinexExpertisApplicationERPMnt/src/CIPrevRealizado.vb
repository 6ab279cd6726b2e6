' A query form that requires a valid year before it searches and then filters on year, counter,
' type and index. On load, outside the designer, it fills the index combo from an enumeration,
' fetches the entity's default counter and places it in the counter box. Clearing the filter puts
' that default back. Before each query the year is checked; a bad or empty year shows a message
' and cancels the query.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

Public Class CIPrevRealizado

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Eventos del formulario"

    ''' <summary>
    ''' LoadContador must run before LoadInitFilterCriteria, because the latter reads the counter ID
    ''' that the former stores.
    ''' </summary>
    Private Sub CIPrevRealizado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            AgregarEnumerados()
            LoadContador()
            LoadInitFilterCriteria()
        End If
    End Sub

    Private Sub CIPrevRealizado_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AgregarFiltros(e)
    End Sub

    Private Sub CIPrevRealizado_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Limits the counter search to counters whose Entidad equals this form's entity name.
    ''' </summary>
    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        e.Filter.Add("Entidad", FilterOperator.Equal, EntityName)
    End Sub

    Private Sub TxtAnoFiltro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAnoFiltro.KeyDown
        ' Disallowed keys are swallowed. Digits, navigation keys, Delete, function keys and any
        ' Ctrl or Alt combination pass through.
        If Not (Char.IsNumber(Chr(e.KeyValue)) OrElse Char.IsControl(Chr(e.KeyValue)) _
        OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9) _
        OrElse (e.KeyCode >= Keys.PageUp AndAlso e.KeyCode <= Keys.Down) OrElse e.KeyCode = Keys.Delete _
        OrElse (e.KeyCode >= Keys.F1 AndAlso e.KeyCode <= Keys.F24) OrElse e.Control OrElse e.Alt) Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Default counter ID, fetched once on load and reused each time the filter is cleared.
    ''' </summary>
    Dim MStrContador As String

    Private Sub AgregarEnumerados()
        CmbIndice.DataSource = EnumData.EnumView("enumtoTipoOT")
    End Sub

    Private Sub AgregarFiltros(ByRef e As QueryExecutingEventArgs)
        If Length(Me.TxtAnoFiltro.Text) > 0 Then
            Dim intAno As Integer
            ' Both bounds are exclusive, so 1500 passes while 1000, 9999 and 999 are rejected.
            If Integer.TryParse(Me.TxtAnoFiltro.Text, intAno) AndAlso intAno > 1000 AndAlso intAno < 9999 Then
                ' The four criteria are added only when the year is valid.
                e.Filter.Add("AñoOT", FilterOperator.Equal, Me.TxtAnoFiltro.Text, FilterType.Formatted)
                e.Filter.Add("IDContador", FilterOperator.Equal, Me.AdvContador.Text, FilterType.NotFormatted)
                e.Filter.Add("IDTipoOT", FilterOperator.Equal, Me.AdvTipoTrabajo.Text, FilterType.NotFormatted)
                e.Filter.Add("Indice", FilterOperator.Equal, Me.CmbIndice.Value, FilterType.Formatted)
            Else
                ExpertisApp.GenerateMessage("El campo Año introducido no es correcto.")
                e.Cancel = True
            End If
        Else
            ExpertisApp.GenerateMessage("El Campo Año es obligatorio.")
            e.Cancel = True
        End If

    End Sub

    Private Sub LoadContador()
        ' Runs the default-counter lookup through ExecuteTask, passing this form's entity name as
        ' input.
        Dim dc As Contador.DefaultCounter = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, Me.EntityName)
        Me.MStrContador = dc.CounterID
    End Sub
    Private Sub LoadInitFilterCriteria()
        Me.AdvContador.Value = Me.MStrContador
    End Sub


End Class
