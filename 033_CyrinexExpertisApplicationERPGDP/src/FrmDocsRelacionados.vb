' Lists documents related to one business entity and to one of its records, in two grids, and lets
' the user open any listed document. A caller passes the record's key values and the entity name
' to AbrirDocsRelacionados, which stores them and shows the form modally. Loading the form then
' queries both grids from that stored state, attaches the state value lists, and registers a "Ver
' Documento" action on each grid. Clicking a row's "AbrirDoc" cell opens its URL, while the grid
' action opens the document form and closes this one.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.GD

Public Class FrmDocsRelacionados
    Inherits Engine.UI.FormBase

    ''' <summary>
    ''' Key values of the record, one column per key field; it must be set before the form loads
    ''' because the load queries read it.
    ''' </summary>
    Private mdtPK As DataTable
    Private mstrEntidad As String

    Private Sub LoadEnums()

        EnumData.PopulateValueList("enumEstadoDoc", Me.GridDocumentosRegistro.Columns("Estado"))
        EnumData.PopulateValueList("enumEstadoDoc", Me.GridDocumentosEntidad.Columns("Estado"))

    End Sub

    ''' <summary>
    ''' The upper grid gets every document whose Entidad equals the stored entity, while the lower
    ''' grid also needs one of the record's key values.
    ''' </summary>
    Private Sub LoadERPData()

        Dim fDoc As New Filter
        fDoc.Add("Entidad", FilterOperator.Equal, Me.mstrEntidad)

        Me.GridDocumentosEntidad.EntityName = "DcmMaestroDocumento"
        Me.GridDocumentosEntidad.ViewName = "vCIDocumentosSinValor"
        Me.GridDocumentosEntidad.ReQuery(fDoc)

        ' Each document has five name/value slot pairs, so every key column is tried against every
        ' slot and any single match qualifies the document.
        Dim fDocRel As New Filter(FilterUnionOperator.Or)
        Dim fAux As Filter

        For Each dr As DataRow In Me.mdtPK.Rows
            For Each dc As DataColumn In Me.mdtPK.Columns
                ' For example, one row with IdPedido = 42 adds five subfilters, Campo1 =
                ' "IdPedido" and Valor1 = "42" through Campo5 and Valor5, and two key columns
                ' would add ten.
                For i As Integer = 1 To 5
                    fAux = New Filter
                    fAux.Add("Campo" & i, FilterOperator.Equal, dc.ColumnName)
                    fAux.Add("Valor" & i, FilterOperator.Equal, CStr(dr(dc.ColumnName)))
                    fDocRel.Add(fAux)
                Next
            Next
        Next
        ' The same filter object is reused after the first query, so the record grid gets the
        ' entity condition together with the OR group.
        fDoc.Add(fDocRel)

        Me.GridDocumentosRegistro.EntityName = "DcmMaestroDocumento"
        Me.GridDocumentosRegistro.ViewName = "vCIDocumentosConAlgunValor"
        Me.GridDocumentosRegistro.ReQuery(fDoc)

    End Sub

    ''' <summary>
    ''' ShowDialog raises Load, so the fields must be assigned first.
    ''' </summary>
    Public Sub AbrirDocsRelacionados(ByVal dtPK As DataTable, ByVal strEntidad As String)

        Me.mdtPK = dtPK
        Me.mstrEntidad = strEntidad

        Me.ShowDialog()

    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipping this in the designer avoids running queries when mdtPK is still unset.
        If Not Me.DesignMode Then
            LoadERPData()
            LoadEnums()
            LoadGridActions()
        End If
    End Sub

    Private Sub LoadGridActions()
        GridDocumentosEntidad.Actions.Add("Ver Documento", AddressOf AccionAbrirDocumentoEntidad)
        GridDocumentosRegistro.Actions.Add("Ver Documento", AddressOf AccionAbrirDocumentoRegistro)
    End Sub

    Private Sub AccionAbrirDocumentoEntidad()
        ' A row without an IdDocumento does nothing, and the form closes only after the document
        ' form has been requested.
        If Length(GridDocumentosEntidad.GetValue("IdDocumento")) > 0 Then
            ExpertisApp.OpenForm("GDDOCU", New NumberFilterItem("IdDocumento", GridDocumentosEntidad.GetValue("IdDocumento")), Nothing, Nothing)
            Me.Close()
        End If
    End Sub

    Private Sub AccionAbrirDocumentoRegistro()
        If Length(GridDocumentosRegistro.GetValue("IdDocumento")) > 0 Then
            ExpertisApp.OpenForm("GDDOCU", New NumberFilterItem("IdDocumento", GridDocumentosRegistro.GetValue("IdDocumento")), Nothing, Nothing)
            Me.Close()
        End If
    End Sub

    Private Sub GridDocumentosRegistro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDocumentosRegistro.Click
        Dim gr As Grid = Me.GridDocumentosRegistro
        Dim area As Janus.Windows.GridEX.GridArea = gr.HitTest()

        ' Only clicks on a cell or record are handled, and ColumnFromPoint may still return no
        ' column.
        If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.RecordArea Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = gr.ColumnFromPoint()

            If Not IsNothing(col) Then
                ' Option Compare Text makes this key match regardless of case.
                Select Case col.Key
                    Case "AbrirDoc"
                        If Length(gr.GetValue("URL")) > 0 Then
                            Dim estado As enumEstadoDoc = DirectCast(gr.GetValue("Estado"), enumEstadoDoc)
                            AbrirDocumento(estado, gr.GetValue("URL"), gr.GetValue("URL"))
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the record grid's click handler for the entity grid.
    ''' </summary>
    Private Sub GridDocumentosEntidad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDocumentosEntidad.Click
        Dim gr As Grid = Me.GridDocumentosEntidad
        Dim area As Janus.Windows.GridEX.GridArea = gr.HitTest()

        If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.RecordArea Then
            Dim col As Janus.Windows.GridEX.GridEXColumn = gr.ColumnFromPoint()

            If Not IsNothing(col) Then
                Select Case col.Key
                    Case "AbrirDoc"
                        If Length(gr.GetValue("URL")) > 0 Then
                            Dim estado As enumEstadoDoc = DirectCast(gr.GetValue("Estado"), enumEstadoDoc)
                            AbrirDocumento(estado, gr.GetValue("URL"), gr.GetValue("URL"))
                        End If
                End Select
            End If
        End If
    End Sub
End Class
