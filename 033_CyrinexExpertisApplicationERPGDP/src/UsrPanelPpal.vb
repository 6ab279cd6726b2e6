' Option Compare Text makes string comparisons case-insensitive, including the tab and column keys
' matched below. The control's Load handler fills the user lists, adds an "Abrir Documento" grid
' action and sets panel captions, and it skips all of this in the designer. When the main grid's
' selection changes, only the active tab is refreshed: either the related-documents grid or the
' web preview. Changing tabs replays that handler so the new tab matches the current row. Clicking
' the "AbrirDoc" column in either grid opens the document. Choosing a document type in the
' advanced search loads that type's properties into the search grid.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses


Public Class UsrPanelPpal


    Private Sub LoadERPData()
        ' The same DataTable feeds the combo and the grid's "Usuario" dropdown, so both offer the
        ' same users.
        Me.cmbUser.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.GD.DcmMaestroDocumento.GetxUser, Nothing)
        Me.Grid.DropDowns("Usuario").SetDataBinding(Me.cmbUser.DataSource, Nothing)
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Documento", AddressOf Me.AccionAbrirDoc, ExpertisApp.GetIcon("xDocumentos.ico", Nothing))
    End Sub

    Private Sub AccionAbrirDoc()
        ' The current row's IdDocumento becomes a numeric filter, so form "GDDOCU" opens on that
        ' one document.
        Dim f As New NumberFilterItem("IdDocumento", Me.Grid.GetValue("IdDocumento"))
        ExpertisApp.OpenForm("GDDOCU", f, Nothing, Nothing)
    End Sub

    Private Sub CargarGridDocuRelacionado()
        ' With no current document id, the related grid is cleared instead of being requeried with
        ' an empty value.
        If Length(Me.Grid.GetValue("IdDocumento")) = 0 Then
            Me.GridDocsRelacionados.DataSource = Nothing
        Else
            Dim fil As New Filter
            fil.Add("IdDocumento", Me.Grid.GetValue("IdDocumento"))
            Me.GridDocsRelacionados.ReQuery(fil)
        End If
    End Sub

    Private Sub VistaPreviaDocumento()
        Dim url As String = Me.Grid.GetValue("URL")
        ' An empty URL falls back to a blank page, so the preview does not keep showing the
        ' previous row's document.
        If Length(url) = 0 Then
            url = "about:blank"
        End If
        Me.VistaPrevia.Navigate(url)
    End Sub
    Private Sub AbrirDoc(ByVal grid1 As Cyrinex.Expertis.Engine.UI.Grid)
        With grid1
            ' Only clicks on a cell or a group row count; clicks on headers or empty space do
            ' nothing.
            Select Case .HitTest()
                Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.GroupRow
                    Dim columna As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()

                    If IsNothing(columna) = False Then
                        Select Case columna.Key
                            Case "AbrirDoc"
                                AbrirDocumento(DirectCast(.GetValue("Estado"), enumEstadoDoc), .GetValue("URL"), .GetValue("URL"))
                        End Select
                    End If
            End Select
        End With
    End Sub

    Private Sub UsrPanelPpal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadERPData()
            LoadGridActions()
            LoadCaptions()
        End If
    End Sub


    Private Sub LoadCaptions()
        Me.uiPanel2.Text = ExpertisApp.Traslate("Documentos Relacionados")
        Me.uiPanel3.Text = ExpertisApp.Traslate("Criterios de Selección")
    End Sub

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        ' The inactive tab is left stale until it is selected;
        ' TabDocsRelacionados_SelectedTabChanged then brings it up to date.
        Select Case Me.TabDocsRelacionados.SelectedTab.Key
            Case "DocusRel"
                CargarGridDocuRelacionado()
            Case "VistaPrevia"
                VistaPreviaDocumento()
        End Select
    End Sub

    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.Click
        AbrirDoc(Me.Grid)
    End Sub

    Private Sub TabDocsRelacionados_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabDocsRelacionados.SelectedTabChanged
        ' Replaying the selection logic refreshes the newly shown tab for the row that is already
        ' selected.
        Me.Grid_SelectionChanged(Me.Grid, New EventArgs)
    End Sub

    Private Sub GridDocsRelacionados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDocsRelacionados.Click
        AbrirDoc(Me.GridDocsRelacionados)
    End Sub

    Private Sub AdvIDTipoDocumento2_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDTipoDocumento2.SelectionChanged
        Dim tabla As DataTable = Nothing
        ' Only the first selected row is read. An empty IDTipoDocumento leaves tabla as Nothing,
        ' which clears the properties grid.
        If Length(e.Selected.Rows(0)("IDTipoDocumento")) > 0 Then
            Dim doc As New Business.GD.DcmTipoDocumento.DataGetDatosTipoDoc(CInt(e.Selected.Rows(0)("IDTipoDocumento")), "vFrmGDSearchDocusPropiedades")
            tabla = ExpertisApp.ExecuteTask(Of Business.GD.DcmTipoDocumento.DataGetDatosTipoDoc, DataTable)(AddressOf Business.GD.DcmTipoDocumento.GetDatosTipoDocumento, doc)
        End If
        Me.GridPropiedadesSearch.DataSource = tabla
    End Sub
End Class
