Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo

Public Class BdgMntoAgriculturaOperario
#Region " Declaraciones "
   ''' <summary>
   ''' Used as the label under which the grid action is registered in LoadGridActions.
   ''' </summary>
   Protected cnABRIR_OPERARIO As String = "Abrir Operario"
#End Region

#Region " Generadas "
#Region "Load"
    Protected Overridable Sub BdgMntoAgriculturaOperario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so no data is loaded at design time.
        If Not Me.DesignMode Then
            Call LoadGridActions()
            Call LoadEnums()
            Call LoadInitDefaultValues()
        End If
    End Sub
#End Region

#Region "LoadGridActions"
    Protected Overridable Sub LoadGridActions()

        ' The action runs AccionAbrirOperario, which reads IDOperario from the grid's current row.
        Me.Grid.Actions.Add(cnABRIR_OPERARIO, AddressOf AccionAbrirOperario, ExpertisApp.GetIcon("xPartesTrabajo.ico", Nothing))

    End Sub
#End Region

#Region " Carga Enums "
    Protected Overridable Sub LoadEnums()
        cboCarneBasico.DataSource = New EnumData("enumBoolean")
        cboCarneCualif.DataSource = New EnumData("enumBoolean")
        cboCarneFumig.DataSource = New EnumData("enumBoolean")
        cboCarnePiloto.DataSource = New EnumData("enumBoolean")
        cboAsesor.DataSource = New EnumData("enumBoolean")

        ' Loaded with no filter, so the grid's plague dropdown offers every BdgGestionPlagas
        ' record.
        Dim dtPlagas As DataTable = New BdgGestionPlagas().Filter()
        ' An empty data member binds the DataTable itself as the dropdown's source.
        CType(Grid.DropDowns("DropDownPlagas"), Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtPlagas, String.Empty)
    End Sub
#End Region

#Region "LoadInitDefaultValues"
    Protected Overridable Sub LoadInitDefaultValues()
        Me.cboCarneBasico.Value = enumBoolean.Todos
        Me.cboCarneCualif.Value = enumBoolean.Todos
        Me.cboCarneFumig.Value = enumBoolean.Todos
        Me.cboCarnePiloto.Value = enumBoolean.Todos
        Me.cboAsesor.Value = enumBoolean.Todos
    End Sub
#End Region


#Region "AccionAbrirOperario"
    Protected Overridable Sub AccionAbrirOperario()
        ' Does nothing when the current row has no IDOperario.
        If Length(Me.Grid.Value("IDOperario")) > 0 Then
            Dim cnName As String = "MNTOOPER"
            ' An open MNTOOPER form is closed first, so the new one opens filtered to the worker
            ' selected here.
            If ExpertisApp.IsFormOpen(cnName) Then ExpertisApp.CloseForm(cnName)
            ' Passes only the selected IDOperario as the new form's filter.
            ExpertisApp.OpenForm(cnName, New FilterItem("IDOperario", Me.Grid.Value("IDOperario")), Nothing, Nothing)
        End If
    End Sub
#End Region


#Region "Eventos"
    Protected Overridable Sub BdgMntoAgriculturaOperario_FilterCleared( _
   ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadInitDefaultValues()
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' =====Resaltar lineas con indicador de Asesor=====
        If e.Row.Cells("Asesor").Value = True Then
            e.Row.RowStyle = Me.Grid.FormatStyles("FormatStyleAsesor")
        Else
            ' Non-adviser rows get no style, so only rows with Asesor set are highlighted.
            e.Row.RowStyle = Nothing
        End If
    End Sub


    Protected Overridable Sub BdgMntoAgriculturaOperario_QueryExecuting( _
    ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ' These two conditions are added on every query, with no check for a blank value.
        e.Filter.Add("IDOperario", FilterOperator.Equal, Me.AdvIDOperario.Value, FilterType.String)
        e.Filter.Add("NumeroIncripcionROPO", FilterOperator.Equal, Me.txtNumInscripcionROPO.Text, FilterType.String)

        If Me.cboCarneBasico.Value <> enumBoolean.Todos Then
            e.Filter.Add("CarneBasico", FilterOperator.Equal, Me.cboCarneBasico.Value, FilterType.Text)
        End If

        If Me.cboCarneCualif.Value <> enumBoolean.Todos Then
            e.Filter.Add("CarneCualif", FilterOperator.Equal, Me.cboCarneCualif.Value, FilterType.Text)
        End If

        If Me.cboCarneFumig.Value <> enumBoolean.Todos Then
            e.Filter.Add("CarneFumig", FilterOperator.Equal, Me.cboCarneFumig.Value, FilterType.Text)
        End If

        If Me.cboCarnePiloto.Value <> enumBoolean.Todos Then
            e.Filter.Add("CarnePiloto", FilterOperator.Equal, Me.cboCarnePiloto.Value, FilterType.Text)
        End If

        If Me.cboAsesor.Value <> enumBoolean.Todos Then
            e.Filter.Add("Asesor", FilterOperator.Equal, Me.cboAsesor.Value, FilterType.Text)
        End If
    End Sub
#End Region


#End Region

End Class
