' Maintenance form that lists application parameters in a grid, split into one tab per parameter
' group. On load it reads the licensed-product flags and builds a filter from them. That filter
' decides which groups get tabs, and it is also added to every grid query. Clicking a tab narrows
' the already loaded table to that group. On each row change the Valor column's editor is rebuilt
' from the row's parameter type: a text box, a multiline box, a dropdown of enum members, or a
' custom advanced-search control. Option Compare Text makes string comparisons such as col.Key =
' "Value" case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.BusinessEnum

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Public Class CIParametros
    Inherits CIMntoBase

    ''' <summary>
    ''' License flags set by LoadERPData. GenerarFiltro reads them, so they must be loaded before
    ''' the filter is built.
    ''' </summary>
    Dim mContabilidad As Boolean
    Dim mCRM As Boolean
    Dim mERP As Boolean
    Dim mSaaS As Boolean
    ''' <summary>
    ''' Built once by GenerarFiltro and shared by LoadTab and QueryExecuting, so the tabs and the
    ''' grid rows follow the same product rules.
    ''' </summary>
    Dim mFilter As Filter


    Private Sub CIParametros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Order matters: the flags feed the filter, the filter feeds the tabs, and the tabs must
        ' exist before the click handler reads SelectedTab.Tag.
        If Not Me.DesignMode Then
            LoadERPData()
            LoadTab()
            Me.CIPrimaryObject = Me.GridParametros
            'Poner el tab que está seleccionado
            TabGrupos_Click(Me.TabGrupos, New System.EventArgs)
        End If
    End Sub

    Private Sub LoadERPData()
        ' Comprobamos el producto del que disponemos licencia
        Dim prm As New Cyrinex.Expertis.Business.General.Parametro
        mContabilidad = prm.Contabilidad()
        mCRM = prm.ExpertisCRM
        mERP = prm.ExpertisERP
        mSaaS = prm.ExpertisSAAS
    End Sub

    Private Sub LoadTab()
        Dim grupo As Integer = -1
        GenerarFiltro()
        ' Rows are sorted by IDGrupoParametro, so each group's rows are contiguous. A tab is added
        ' only when the ID changes, e.g. IDs 1,1,2 give two tabs. Because grupo starts at -1, the
        ' first row always opens a tab.
        Dim dtGrupos As DataTable = New BE.DataEngine().Filter("vFrmParametrosGrupo", Me.mFilter, , "IDGrupoParametro, DescGrupoParametro")
        For Each drGrupo As DataRow In dtGrupos.Select
            If grupo <> drGrupo("IDGrupoParametro") Then
                grupo = CInt(drGrupo("IDGrupoParametro"))
                Dim uitabGrupo As New Janus.Windows.UI.Tab.UITabPage
                uitabGrupo.Text = CStr(drGrupo("DescGrupoParametro"))
                uitabGrupo.Tag = drGrupo("IDGrupoParametro")
                Me.TabGrupos.TabPages.Add(uitabGrupo)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every filter requires a group and excludes rows flagged Sistema. Product columns are checked
    ''' only under SaaS. For example, SaaS with ERP and CRM but no Contabilidad gives SAAS AND
    ''' (Basico OR CRM). SaaS with CRM alone gives SAAS AND CRM. Without SaaS there is no product
    ''' restriction.
    ''' </summary>
    Private Sub GenerarFiltro()
        Me.mFilter = New Filter
        Me.mFilter.Add(New IsNullFilterItem("IDGrupoParametro", False))
        Me.mFilter.Add(New BooleanFilterItem("Sistema", False))
        If Me.mSaaS Then
            Me.mFilter.Add(New BooleanFilterItem("SAAS", True))
            If Me.mCRM And Not Me.mERP Then
                Me.mFilter.Add(New BooleanFilterItem("CRM", True))
            End If
            If Me.mERP Then
                Dim producto As New Filter(FilterUnionOperator.Or)
                If Me.mContabilidad Then
                    producto.Add(New BooleanFilterItem("Avanzado", True))
                Else : producto.Add(New BooleanFilterItem("Basico", True))
                End If
                If Me.mCRM Then
                    producto.Add(New BooleanFilterItem("CRM", True))
                End If
                Me.mFilter.Add(producto)
            End If
        End If
    End Sub

    Private Sub TabGrupos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabGrupos.Click
        ' Before the grid has data there is nothing to narrow, so the click is ignored.
        If Not GridParametros.DataSource Is Nothing Then
            Dim filtro As Filter = New Filter
            filtro.Add(New StringFilterItem("IDGrupoParametro", Me.TabGrupos.SelectedTab.Tag))
            ' Filters the loaded DataTable's DefaultView with an ADO row-filter expression. No new
            ' query is run.
            DirectCast(Me.GridParametros.DataSource, DataTable).DefaultView.RowFilter = filtro.Compose(New AdoFilterComposer)
        End If
    End Sub

    Private Sub CIParametros_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add(mFilter)
    End Sub

    Private Sub GridParametros_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridParametros.SelectionChanged
        With Me.GridParametros

            ' System rows make both the description and the value read-only. The advanced-search
            ' setup is removed first so no lookup button stays on the column.
            If Not IsDBNull(.GetValue("Sistema")) AndAlso CBool(.GetValue("Sistema")) Then
                Me.GridParametros.Columns("DescParametro").EditType = EditType.NoEdit
                Me.QuitarBusqAvanzadaValor()
                Me.GridParametros.Columns("Valor").EditType = EditType.NoEdit
            Else
                Me.GridParametros.Columns("DescParametro").EditType = EditType.TextBox
                ' A missing or null type falls back to -1, which ConfigurarColumnaValor treats as
                ' a plain text box.
                If Not .GetValue("TipoParametro") Is Nothing AndAlso Not IsDBNull(.GetValue("TipoParametro")) Then
                    Me.ConfigurarColumnaValor(CInt(.GetValue("TipoParametro")))
                Else : Me.ConfigurarColumnaValor(-1)
                End If
            End If
        End With
    End Sub


    Private Sub ConfigurarColumnaValor(ByVal tipoParametro As Integer)
        ' Resets the column first so the previous row's dropdown or search setup does not carry
        ' over. Types not matched below keep whatever edit type the column already had.
        Me.QuitarBusqAvanzadaValor()
        Dim tipo As enumprtTipoParametro
        With Me.GridParametros
            If tipoParametro >= 0 Then
                tipo = CType(tipoParametro, enumprtTipoParametro)
                Select Case tipo
                    Case enumprtTipoParametro.ltxSiNo
                        Me.CargarGridMiembrosEnumerado("enumSiNo")
                    Case enumprtTipoParametro.lgcLogico, enumprtTipoParametro.ltxTexto, enumprtTipoParametro.lmnNumerico, enumprtTipoParametro.ltxTextoCorto
                        .Columns("Valor").EditType = EditType.TextBox
                    Case enumprtTipoParametro.ltxTextoLargo
                        .Columns("Valor").EditType = EditType.MultiLineTextBox
                    Case enumprtTipoParametro.ltxEnumerado
                        ' An enumerated parameter with no enum name cannot offer choices, so its
                        ' value is locked.
                        If Not .GetValue("NombEnumerado") Is Nothing AndAlso .GetValue("NombEnumerado") IsNot System.DBNull.Value Then
                            Me.CargarGridMiembrosEnumerado(CStr(.GetValue("NombEnumerado")))
                        Else : .Columns("Valor").EditType = EditType.NoEdit
                        End If
                    ' Custom edit hands editing to Grid_InitCustomEdit and Grid_EndCustomEdit. It
                    ' needs CampoEntidad, which becomes the search's secondary field.
                    Case enumprtTipoParametro.ltxBusqAvanzada
                        If Not .GetValue("CampoEntidad") Is Nothing AndAlso .GetValue("CampoEntidad") IsNot System.DBNull.Value Then
                            .Columns("Valor").ColumnType = ColumnType.TextBox
                            .Columns("Valor").EditType = EditType.Custom
                        Else
                            .Columns("Valor").EditType = EditType.NoEdit
                        End If
                End Select
            Else : .Columns("Valor").EditType = EditType.TextBox
            End If
        End With
    End Sub

    Private Sub QuitarBusqAvanzadaValor()
        With Me.GridParametros
            .Columns("Valor").ColumnType = ColumnType.TextBox
            .Columns("Valor").ButtonStyle = ButtonStyle.NoButton
            .AdvSearchColumns.Clear()
        End With
    End Sub

    ''' <summary>
    ''' Builds a dropdown from the named enum's members, showing Text and storing Value in the cell.
    ''' </summary>
    Private Sub CargarGridMiembrosEnumerado(ByVal Enumerado As String)
        Dim dtEnumerado As DataTable = New EnumData(Enumerado).EnumView.ToTable
        Dim ddlEnumerado As New GridEXDropDown
        ddlEnumerado.SetDataBinding(dtEnumerado, "")
        ddlEnumerado.DisplayMember = "Text"
        ddlEnumerado.ValueMember = "Value"
        ddlEnumerado.RetrieveStructure()
        Me.GridParametros.Columns("Valor").EditType = EditType.DropDownList
        Me.GridParametros.Columns("Valor").DropDown = ddlEnumerado
        Me.FormatoColumnasValores()
    End Sub

    ''' <summary>
    ''' Runs after RetrieveStructure has created the dropdown's columns. Only Value and Text stay
    ''' visible, at widths 50 and 150.
    ''' </summary>
    Private Sub FormatoColumnasValores()
        Dim col As GridEXColumn
        For Each col In Me.GridParametros.Columns("Valor").DropDown.Columns
            If col.Key = "Value" Then
                col.Width = 50
                col.Caption = "Valor"
            ElseIf col.Key = "Text" Then
                col.Width = 150
                col.Caption = "Texto"
            Else
                col.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Declared WithEvents so AdvS_SetPredefinedFilter is handled. Each custom edit replaces it
    ''' with a fresh instance.
    ''' </summary>
    Private WithEvents AdvS As AdvSearch
    Private Sub Grid_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles GridParametros.InitCustomEdit

        Select Case e.Column.Key
            Case "Valor"
                ' The entity and secondary field come from the current row. The shown text starts
                ' from the cell value, or empty when that is null.
                Me.AdvS = New AdvSearch
                Me.AdvS.EntityName = Me.GridParametros.GetValue("Entidad").ToString
                Me.AdvS.SecondaryDataFields = Me.GridParametros.GetValue("CampoEntidad").ToString
                Me.AdvS.Value = e.Value
                Me.AdvS.Text = CStr(Nz(e.Value, String.Empty))
                e.EditControl = AdvS
                e.EditControl.Dock = DockStyle.Fill
        End Select
    End Sub

    Private Sub Grid_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles GridParametros.EndCustomEdit
        Dim busqueda As AdvSearch
        Select Case e.Column.Key
            Case "Valor"
                busqueda = e.EditControl
                ' Writes back only when the typed text differs, with nulls compared as empty
                ' strings, so an unchanged cell is not marked edited.
                If Nz(e.Value, String.Empty) <> Nz(busqueda.Text, String.Empty) Then e.Value = busqueda.Text
        End Select
    End Sub

    Private Sub AdvS_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvS.SetPredefinedFilter
        ' For chart-of-accounts searches the results are limited to the default fiscal year, which
        ' is looked up through the task engine.
        If Me.AdvS.EntityName = GetType(PlanContable).Name Then
            Dim ejer As String = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Nothing)
            e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, ejer))
        End If
    End Sub

    Private Sub CIParametros_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated
        ' Reapplies the selected tab's row filter after saving so the grid stays on the current
        ' group.
        TabGrupos_Click(Me.TabGrupos, New System.EventArgs)
    End Sub


End Class
