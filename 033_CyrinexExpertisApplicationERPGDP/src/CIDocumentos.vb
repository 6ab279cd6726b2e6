' Drives a document search form. On load it fills the entity combo from system data and adds a
' grid action that opens the selected document. Choosing an entity reloads the five field combos
' with that entity's fields. Before each query the form adds equality filters from the id, type,
' entity, field and date controls. Clicking the AbrirURL column opens the row's URL according to
' its state. Option Compare Text makes string comparisons, including the column key match,
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.GD
Public Class CIDocumentos

#Region "Variables"

#End Region

#Region "Events"

    Private Sub CargarEntidades()
        Dim mdt As DataTable

        ' Runs GetEntitys through ExecuteTask with an empty Object argument and binds the returned
        ' table to the combo with no data member.
        mdt = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosSistema.GetEntitys, New Object())
        cmbEntidades.SetDataBinding(mdt, String.Empty)
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Documento", New ActionProcedure(AddressOf AccionAbrirDocumento))
    End Sub

    Private Sub AccionAbrirDocumento()
        ' Opens the GDDOCU form filtered on the current row's IDDocumento, and only when that
        ' value is non-empty.
        If Length(Me.Grid.GetValue("IDDocumento")) > 0 Then
            ExpertisApp.OpenForm("GDDOCU", New FilterItem("IDDocumento", FilterOperator.Equal, Me.Grid.GetValue("IDDocumento")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' One field table feeds all five combos, so each filter slot can pick any field of the chosen
    ''' entity.
    ''' </summary>
    Private Sub CargarDropCampos(ByVal dtxCampos As DataTable)
        cmbCampo1.SetDataBinding(dtxCampos, String.Empty)
        cmbCampo2.SetDataBinding(dtxCampos, String.Empty)
        cmbCampo3.SetDataBinding(dtxCampos, String.Empty)
        cmbCampo4.SetDataBinding(dtxCampos, String.Empty)
        cmbCampo5.SetDataBinding(dtxCampos, String.Empty)
    End Sub

    Private Function CargarxCampos(ByVal strEntity As String) As DataTable
        Dim mdt As DataTable

        mdt = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf DatosSistema.GetCampos, strEntity)

        Return mdt

    End Function

    Private Sub CIDocumentos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargarEntidades()
        LoadGridActions()

    End Sub

    Private Sub CIDocumentos_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Each control value becomes an equality filter; the id and type are compared as strings,
        ' the date as DateTime, and the rest with automatic typing.
        e.Filter.Add("IDdocumento", FilterOperator.Equal, AdvIDDocumento.Value, FilterType.String)
        e.Filter.Add("IDTipoDocumento", FilterOperator.Equal, AdvTipoDocumento.Value, FilterType.String)
        e.Filter.Add("Entidad", FilterOperator.Equal, cmbEntidades.Value, FilterType.Auto)
        e.Filter.Add("Campo1", FilterOperator.Equal, cmbCampo1.Value, FilterType.Auto)
        e.Filter.Add("Campo2", FilterOperator.Equal, cmbCampo2.Value, FilterType.Auto)
        e.Filter.Add("Campo3", FilterOperator.Equal, cmbCampo3.Value, FilterType.Auto)
        e.Filter.Add("Campo4", FilterOperator.Equal, cmbCampo4.Value, FilterType.Auto)
        e.Filter.Add("Campo5", FilterOperator.Equal, cmbCampo5.Value, FilterType.Auto)
        e.Filter.Add("FechaDocumento", FilterOperator.Equal, ClbFechaDocumento.Value, FilterType.DateTime)

    End Sub


    Private Sub cmbEntidades_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEntidades.ValueChanged
        ' Each entity change replaces the data source of all five field combos with that entity's
        ' fields.
        CargarDropCampos(CargarxCampos(Me.cmbEntidades.Value))
    End Sub

    Private Sub grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' Only clicks on a cell or on the record navigator go further; other grid areas are
        ' ignored.
        Select Case Grid.HitTest
            Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.RecordNavigator
                Dim colHitTest As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint()
                If Not IsNothing(colHitTest) Then
                    Select Case colHitTest.Key
                        Case "AbrirURL"
                            Dim eEstadoDoc As enumEstadoDoc
                            If Length(Grid.GetValue("URL")) > 0 Then

                                ' Estado holds a number, cast straight to enumEstadoDoc.
                                eEstadoDoc = CType(Me.Grid.GetRow.DataRow("Estado"), enumEstadoDoc) 'Conversion de Numeric a Enum
                                ' The URL value is passed as both the second and third arguments.
                                AbrirDocumento(eEstadoDoc, Me.Grid.GetValue("URL"), Me.Grid.GetValue("URL"))

                            End If
                    End Select
                End If
        End Select
    End Sub

#End Region

End Class
