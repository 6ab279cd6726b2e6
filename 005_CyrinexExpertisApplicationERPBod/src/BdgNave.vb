' Adds three actions to the grid when the form loads outside the designer, each working on the
' selected row. One asks for a date range and, on OK, runs the wine-cost-by-nave task. Another
' shows the cost history filtered to the row's nave. The third reopens the centre form filtered to
' the row's centre. Each action does nothing when its key value is empty.
#Region " Imports "

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega

#End Region

Public Class BdgNave

#Region " Eventos del Formulario "

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Añada cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub LoadGridActions()

        Grid.Actions.Add("Lanzar Coste Vino por estancia en Nave", AddressOf Me.AccionCosteVino, ExpertisApp.GetIcon("xPedidosVenta.ico", Nothing))
        Grid.Actions.Add("Histórico de Coste Vino por estancia en Nave", AddressOf Me.AccionVerHistoricoCosteNave, ExpertisApp.GetIcon("xPedidosVenta.ico", Nothing))

        Grid.AddSeparator()

        Grid.Actions.Add("Abrir Centro", AddressOf Me.AccionAbrirCentro, ExpertisApp.GetIcon("xCentroTrabajo.ico", Nothing))

    End Sub

    Private Sub AccionCosteVino()
        If Length(Me.Grid.GetValue("IdNave")) > 0 Then
            Dim f As New frmLanzarCosteVino

            f.Nave = CStr(Me.Grid.GetValue("IDNave"))
            If f.ShowDialog() = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                ' Nave, FechaDesde and FechaHasta are read back from the dialog once it has closed
                ' with OK.
                Dim p As New Business.Bodega.BdgNave.StCrearVinosCentro(f.Nave, f.FechaDesde, f.FechaHasta)
                ' The wait cursor and the success message wrap this call, so they show only once
                ' ExecuteTask returns.
                ExpertisApp.ExecuteTask(Of Business.Bodega.BdgNave.StCrearVinosCentro)(AddressOf Business.Bodega.BdgNave.CrearVinosCentro, p)
                Me.Cursor = Cursors.Arrow
                ExpertisApp.GenerateMessage("Operación realizada con éxito.")

            End If
        End If

    End Sub

    Private Sub AccionVerHistoricoCosteNave()
        If Length(Me.Grid.GetValue("IdNave")) > 0 Then

            Dim frm As New frmNaveHist

            frm.FilterCriteria = New StringFilterItem("IDNave", FilterOperator.Equal, Me.Grid.GetValue("IDNave"))

            frm.ShowDialog()

        End If
    End Sub

    Private Sub AccionAbrirCentro()

        If Length(Me.Grid.GetValue("IDCentro")) > 0 Then
            Dim sCod As String = "MC"
            ' Any open instance is closed first, so the form opens afresh with this row's filter.
            If ExpertisApp.IsFormOpen(sCod) Then
                ExpertisApp.CloseForm(sCod)
            End If
            ExpertisApp.OpenForm(sCod, New FilterItem("IDCentro", FilterOperator.Equal, Me.Grid.GetValue("IDCentro")), Nothing, Nothing)
        End If

    End Sub

    Private Sub BdgNave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Actions are registered only at run time, never in the designer.
        If Not Me.DesignMode Then
            LoadGridActions()
        End If
    End Sub

#End Region

End Class
