' Maintains chart definitions in a grid. On load it may restrict rows by statement type, binds the
' enum and entity dropdowns and sets defaults for new rows. Clicking statement cells, or the
' description and comment buttons, passes the cell text through
' ClsConsultaGrafico.ProcesarTextoSentencia. Clicking the run column checks the statement and
' opens the CIGRAPH form with a GraphicInfo for the current row. Edits to the first filter's
' parameter type reject the enumerated type and switch the filter entity column between an entity
' combo and a read-only, cleared cell.
Option Compare Text

Imports Infragistics.Windows.Chart
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class GridGrafico

#Region " Métodos Privados "

    Private Sub LoadFilter()

        ' A fresh ParamServerBDInfo is read; the TipoSentencia = 1 filter is applied only when
        ' both its database and server values are empty, otherwise no filter criteria are set
        ' here.
        Dim ObjServer As New ParamServerBDInfo

        If [Global].Length(ObjServer.BaseDatos) = 0 AndAlso [Global].Length(ObjServer.Servidor) = 0 Then
            Dim Filtro As New Filter
            Filtro.Add("TipoSentencia", FilterOperator.Equal, 1)
            FilterCriteria = Filtro
        End If

    End Sub

    Private Sub LoadEnums()

        Me.Grid.Columns("TipoGrafico").DropDown.SetDataBinding(EnumData.EnumView("enumTipoGrafico"), String.Empty)
        Me.Grid.Columns("TipoSentencia").DropDown.SetDataBinding(EnumData.EnumView("enumTipoSentencia"), String.Empty)
        Me.Grid.Columns("TipoAreaGrafico").DropDown.SetDataBinding(EnumData.EnumView("enumTipoAreaGrafico"), String.Empty)
        Me.Grid.Columns("TipoRegistro").DropDown.SetDataBinding(EnumData.EnumView("enumTipoRegistro"), String.Empty)
        Me.Grid.Columns("UDMedidaNums").DropDown.SetDataBinding(EnumData.EnumView("enumUDMedidaNums"), String.Empty)
        Me.Grid.Columns("TipoCampoFiltro1").DropDown.SetDataBinding(EnumData.EnumView("enumprtTipoParametro"), String.Empty)

    End Sub

    Private Sub LoadEntidades()

        ' The entity list is fetched once at load through Graficos.GetEntitys, so later entity
        ' changes only show after the form is reloaded.
        Me.Grid.Columns("Entidad").DropDown.SetDataBinding(ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Graficos.GetEntitys, Nothing), String.Empty)

    End Sub

    Private Sub LoadDefaultValues()

        ' These only prefill new rows; Grid_Click later runs a chart only when TipoRegistro is
        ' still NoDefault.
        Me.Grid.Columns("TipoSentencia").DefaultValue = enumTipoSentencia.tsStore
        Me.Grid.Columns("TipoGrafico").DefaultValue = enumTipoGrafico.tgSerie
        Me.Grid.Columns("TipoRegistro").DefaultValue = enumTipoRegistro.NoDefault
        Me.Grid.Columns("Predeterminado").DefaultValue = False

    End Sub

    Private Sub LoadFormActions()

        Me.FormActions.Add("Parámetros", New ActionProcedure(AddressOf VerParametros), ExpertisApp.GetIcon("certificate.ico", Nothing))

    End Sub

    Private Sub VerParametros()

        Dim frm As New frmParamGrafico

        ' Modal: the grid stays blocked until the parameter dialog closes.
        frm.ShowDialog()

    End Sub

    Private Sub TratarTexto(ByVal StrIDKey As String)

        ' A null cell becomes an empty string before processing.
        Dim strTxt As String = CStr([Global].Nz(Grid.GetValue(StrIDKey), String.Empty))

        ' The cell is rewritten only when ProcesarTextoSentencia returns True; otherwise it keeps
        ' its old value.
        If ClsConsultaGrafico.ProcesarTextoSentencia(strTxt) Then
            Grid.SetValue(StrIDKey, strTxt)
        End If

    End Sub

    Private Sub EjecutarGrafico()

        If ExpertisApp.GenerateMessage("¿Desea visualizar el gráfico seleccionado?", _
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Dim MinfoGrafico As New GraphicInfo(CInt(Me.Grid.GetValue("IDGrafico")), False)
            ' With OptionsEnabled True, a form reading these params as CIGrafico.LoadParams does
            ' leaves its first command bar enabled.
            MinfoGrafico.FilterOptions.OptionsEnabled = True
            ' A False result means the statement needs parameters entered, so no form is opened.
            If ExpertisApp.ExecuteTask(Of GraphicInfo, Boolean)(AddressOf Graficos.ComprobarEjecucionSentencia, MinfoGrafico) Then
                ' Any open CIGRAPH form is closed first, so the new one opens with these params.
                ExpertisApp.CloseForm("CIGRAPH")
                ExpertisApp.OpenForm("CIGRAPH", Nothing, MinfoGrafico, Nothing)
            Else
                ExpertisApp.GenerateMessage("La Sentencia del Grafico a ejecutar, necesita de Introducción de parámetros.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

#End Region

#Region " Ciclo de vida del Formulario "

    Private Sub GridGrafico_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Only Export and Print are hidden here; Search stays visible.
        UiCommandManager1.CommandBars(0).Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    Private Sub GridGrafico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadFilter()
        LoadEnums()
        LoadEntidades()
        LoadFormActions()
        LoadDefaultValues()

    End Sub

    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick

        Select Case e.Column.Key
            ' The column buttons of Descripcion and Comentario share the same text processing as
            ' the statement cells.
            Case "Descripcion", "Comentario"
                TratarTexto(e.Column.Key)
        End Select

    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        ' Only clicks on a cell or its editor are handled; headers and empty areas fall through.
        Select Case Grid.HitTest()
            Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.CellEditorControl
                Dim oCol As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint
                If Not IsNothing(oCol) Then
                    Select Case oCol.Key
                        Case "Sentencia", "SentenciaFiltro1"
                            TratarTexto(oCol.Key)
                        Case "EjecutarGrafico"
                            ' The chart runs only when the row has a statement and its
                            ' TipoRegistro is NoDefault; otherwise the click does nothing.
                            If [Global].Length(Grid.GetValue("Sentencia")) > 0 AndAlso Grid.GetValue("TipoRegistro") = enumTipoRegistro.NoDefault Then
                                EjecutarGrafico()
                            End If
                    End Select
                End If
        End Select

    End Sub

    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell

        Select Case e.Column.Key
            Case "TipoCampoFiltro1"
                ' Cancelling keeps the previous parameter type, so the enumerated type cannot be
                ' stored through this cell edit.
                If e.Value = enumprtTipoParametro.tpPorEnumerado Then
                    ExpertisApp.GenerateMessage("No se permite seleccionar el tipo Enumerado.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                    e.Cancel = True
                End If
        End Select

    End Sub

    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated

        Select Case e.Column.Key
            Case "TipoCampoFiltro1"
                ' Choosing the entity type turns EntidadFiltro1 into a combo listing the Entidad
                ' values of xEntity, re-queried on every such change; any other type makes it
                ' read-only and clears its value.
                If Grid.GetValue("TipoCampoFiltro1") = enumprtTipoParametro.tpPorEntidad Then
                    Me.Grid.Columns("EntidadFiltro1").EditType = Janus.Windows.GridEX.EditType.Combo
                    Dim dt As DataTable = New DataEngine().Filter("xEntity", "Entidad", String.Empty)
                    Me.Grid.Columns("EntidadFiltro1").DropDown.SetDataBinding(dt, String.Empty)
                Else
                    Me.Grid.Columns("EntidadFiltro1").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Me.Grid.SetValue("EntidadFiltro1", Nothing)
                End If
        End Select

    End Sub

#End Region

End Class
