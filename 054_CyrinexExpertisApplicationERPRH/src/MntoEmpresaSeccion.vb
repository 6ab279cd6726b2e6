' Maintains companies in the upper grid and their sections in the lower grid, which is linked to
' the selected company through IDEmpresa. Each change of company row re-queries the sections, and
' cancelling a record discards section edits and reloads them the same way. A form action opens
' the organisation chart rooted at the parent company. Before each business call for the section
' entity, the context carries the company's PredeterminadaBaja value and how many of its loaded
' sections are flagged PredeterminadaBaja.
Option Compare Text
Option Strict Off
Option Explicit On 
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoEmpresaSeccion
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' Makes the section grid a child of the company grid, with IDEmpresa on both sides of the
        ' link.
        GridSeccion.ParentData = Grid
        GridSeccion.LinkFields = New String() {"IDEmpresa"}
        GridSeccion.ParentLinkFields = New String() {"IDEmpresa"}

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Sub MntoEmpresaSeccion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormActions()
    End Sub

    Private Sub LoadFormActions()
        Me.FormActions.Add("Ver Organigrama de Empresas", New ActionProcedure(AddressOf VerOrganigramaEmpresas), ExpertisApp.GetIcon("branch_element.ico"))
    End Sub

    Private Sub VerOrganigramaEmpresas()
        Dim FrmOrg As New OrgEmpresa
        Dim aDr() As DataRow

        ' Uses the first company flagged EmpresaMatriz = 1 among the loaded rows; with none,
        ' the chart has no root company to draw, so it is not opened.
        aDr = CType(Me.Grid.DataSource, DataTable).Select("EmpresaMatriz = 1")
        If aDr.Length = 0 Then
            ExpertisApp.GenerateMessage("No existe ninguna empresa matriz.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The first matching row is used even when several companies carry the flag.
        FrmOrg.IDEmpresa = CType(aDr(0).Item("IDEmpresa"), String)
        FrmOrg.ShowDialog()
    End Sub

    Private Sub MntoEmpresaSeccion_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ConfigResize()
    End Sub

    Private Sub ConfigResize()
        ' Height / 2 yields a Double that is converted back to an integer, so a form 601 high
        ' gives 300.5, which is rounded to 300.
        Me.Grid.Height = Me.Height / 2
    End Sub

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        ' With no current company row, or a row without IDEmpresa, the section grid is emptied
        ' rather than queried.
        If Not Me.Grid.Row = -1 And Length(Me.Grid.Value("IDEmpresa")) > 0 Then
            Dim aFil As New Filter
            aFil.Add(New StringFilterItem("IDEmpresa", Grid.GetValue("IDEmpresa")))
            Me.GridSeccion.ReQuery(aFil)
        Else
            Me.GridSeccion.DataSource = Nothing
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IDEmpresa"
                    ' Once a company row exists and has an IDEmpresa, its key can no longer be
                    ' edited; only new or empty rows accept it.
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub GridSeccion_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridSeccion.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDEmpresa"
                ' The advanced search is restricted to the IDEmpresa of the current section row.
                e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.GridSeccion.GetValue("IDEmpresa"))
        End Select
    End Sub

    Private Sub GridSeccion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridSeccion.EditingCell
        With Me.GridSeccion
            Select Case e.Column.Key
                Case "IdSeccion"
                    e.Cancel = Not .Row = -1 And Length(.Value(e.Column.Key)) > 0
            End Select
        End With
    End Sub

    Private Sub MntoEmpresaSeccion_RecordCanceling(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordCanceling
        GridSeccion.CancelData()
        ' Re-running the selection handler reloads the sections of the current company after the
        ' pending edits are thrown away.
        Grid_SelectionChanged(Grid, New System.EventArgs)
    End Sub

    Private Sub MntoEmpresaSeccion_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        ' Cleared first so values set for one entity do not carry over into calls for another.
        e.Data.Context.Clear()
        Select Case e.EntityName
            Case Me.gridseccion.EntityName
                e.Data.Context.Item("EmpresaPredeterminadaBaja") = Grid.Value("PredeterminadaBaja")
                ' A copy is filtered so the RowFilter does not change what the section grid
                ' displays; unsaved rows are counted too.
                With New DataView(CType(GridSeccion.DataSource, DataTable).Copy)
                    Dim fBaja As New Filter
                    fBaja.Add(New StringFilterItem("IDEmpresa", Grid.Value("IDEmpresa")))
                    fBaja.Add(New BooleanFilterItem("PredeterminadaBaja", True))
                    .RowFilter = fBaja.Compose(New AdoFilterComposer)
                    ' For example, two loaded sections of this company with PredeterminadaBaja set
                    ' give a count of 2.
                    e.Data.Context.Item("TotalSecionBaja") = .Count
                End With
        End Select
    End Sub

End Class
