' Sets up and controls editing in a grid of question records: on load it fills the TipoCuestion
' value list from an enum and builds lookup drop-downs for groups, entities and enumerations.
' Whether the Entidad, CampoEntidad, NombEnumerado and IDSubGrupo columns can be edited depends on
' values in the current row, so that is recomputed both when the selection moves and when a cell
' is committed. When a parent value changes, UpdatingCell clears the cells that depend on it, and
' ActualizarTipoCuestion or LoadDropDownEntidad re-enables the right ones. Option Compare Text
' makes every string comparison here case-insensitive, including column-key matches.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class MntoCuestion

    Private Sub MntoCuestion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The business-layer calls below run only at run time, so the form can open in the
        ' designer without them.
        If Not Me.DesignMode Then
            Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList(GetType(Cyrinex.Expertis.Business.BusinessEnum.enumprtTipoParametro), Me.Grid.Columns("TipoCuestion"))
            Me.LoadDropDownColumnGrupos()
            Me.LoadDropDownColumnEntidad()
            Me.LoadDropDownColumnEnumerados()
        End If

    End Sub

    Private Sub LoadDropDownColumnGrupos()
        Dim dt As DataTable

        Dim Filtro As New Cyrinex.Expertis.Engine.Filter

        ' An empty Filter puts no condition on the query, so every group is loaded, with only the
        ' IdGrupo and DescGrupo columns.
        dt = New Business.CRM.CuestionGrupo().Filter(Filtro, Nothing, "IdGrupo, DescGrupo")
        ' Establecemos como DataSource del los DropDown el DataTable anterior
        CType(Me.Grid.Columns("IdGrupo").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dt, String.Empty)

    End Sub


    Private Sub LoadDropDownColumnEntidad()
        Dim dtEntidades As DataTable
        dtEntidades = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.DatosSistema.GetEntitys, Nothing)
        Dim DDColumn As New Janus.Windows.GridEX.GridEXDropDown
        DDColumn.SetDataBinding(dtEntidades, String.Empty)
        DDColumn.DisplayMember = "Entidad"
        DDColumn.ValueMember = "Entidad"
        ' RetrieveStructure builds the drop-down's columns from the bound table; the loop below
        ' walks those columns to hide all but Entidad.
        DDColumn.RetrieveStructure()
        Me.Grid.Columns("Entidad").DropDown = DDColumn
        For Each olumn As Janus.Windows.GridEX.GridEXColumn In Me.Grid.Columns("Entidad").DropDown.Columns
            If olumn.Key = "Entidad" Then
                olumn.Width = 200
            Else
                olumn.Visible = False
            End If
        Next

    End Sub


    Private Sub LoadDropDownColumnEnumerados()
        Dim dtEnumerados As DataTable
        ' Same pattern as the entity list, but bound to enumeration names, with NombEnum as both
        ' the shown and the stored value.
        dtEnumerados = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.DatosSistema.GetEnumerados, Nothing)
        Dim DDColumn As New Janus.Windows.GridEX.GridEXDropDown
        DDColumn.SetDataBinding(dtEnumerados, String.Empty)
        DDColumn.DisplayMember = "NombEnum"
        DDColumn.ValueMember = "NombEnum"
        DDColumn.RetrieveStructure()
        Me.Grid.Columns("NombEnumerado").DropDown = DDColumn
        For Each olumn As Janus.Windows.GridEX.GridEXColumn In Me.Grid.Columns("NombEnumerado").DropDown.Columns
            If olumn.Key = "NombEnum" Then
                olumn.Caption = "Enumerado"
                olumn.Width = 200
            Else
                olumn.Visible = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the CampoEntidad drop-down with the fields of the given entity and makes that
    ''' column editable, so it is called again each time the chosen entity changes.
    ''' </summary>
    Private Sub LoadDropDownEntidad(ByVal Entidad As String)

        Dim dtCampos As DataTable
        dtCampos = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Business.General.Parametro.ObtenerCamposEntidad, Entidad)
        Dim DDColumn As New Janus.Windows.GridEX.GridEXDropDown
        DDColumn.SetDataBinding(dtCampos, String.Empty)
        DDColumn.DisplayMember = "CampoEntidad"
        DDColumn.ValueMember = "CampoEntidad"
        DDColumn.RetrieveStructure()
        Me.Grid.Columns("CampoEntidad").EditType = CType(6, Janus.Windows.GridEX.EditType)
        Me.Grid.Columns("CampoEntidad").DropDown = DDColumn
        For Each olumn As Janus.Windows.GridEX.GridEXColumn In Me.Grid.Columns("CampoEntidad").DropDown.Columns
            If olumn.Key = "CampoEntidad" Then
                olumn.Caption = "Campo Entidad"
                olumn.Width = 200
            Else
                olumn.Visible = False
            End If
        Next
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        Select Case e.Column.Key
            Case "IDCuestion"
                ' IDCuestion is editable only while the grid's current row position is -1; on any
                ' other row the edit is cancelled.
                e.Cancel = (Me.Grid.Row <> -1)
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Every call first locks all three type-dependent columns, so a value of -1 (no type) leaves
    ''' them all locked.
    ''' </summary>
    Private Sub ActualizarTipoCuestion(ByVal TipoCuestion As Integer)

        Me.Grid.Columns("Entidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.Grid.Columns("NombEnumerado").EditType = Janus.Windows.GridEX.EditType.NoEdit

        If TipoCuestion >= 0 Then
            ' The parameter decides whether any column is unlocked, and which column is
            ' unlocked.
            Select Case CType(TipoCuestion, Cyrinex.Expertis.Business.BusinessEnum.enumprtTipoParametro)
                Case Cyrinex.Expertis.Business.BusinessEnum.enumprtTipoParametro.Enumerados
                    Me.Grid.Columns("NombEnumerado").EditType = CType(6, Janus.Windows.GridEX.EditType)
                Case Cyrinex.Expertis.Business.BusinessEnum.enumprtTipoParametro.Entidad
                    Me.Grid.Columns("Entidad").EditType = CType(6, Janus.Windows.GridEX.EditType)
                    ' CampoEntidad stays locked by the step above unless an entity is already
                    ' present, because only LoadDropDownEntidad unlocks it.
                    If Not Me.Grid.GetValue("Entidad") Is Nothing AndAlso Length(Me.Grid.GetValue("Entidad")) > 0 Then
                        Me.LoadDropDownEntidad(Me.Grid.GetValue("Entidad"))
                    End If


            End Select

        End If


    End Sub


    ''' <summary>
    ''' EditType and ButtonStyle belong to the whole column, not to a row, so they are reset from
    ''' the newly current row each time the selection moves.
    ''' </summary>
    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        If Not Me.Grid.GetValue("IDGrupo") Is Nothing AndAlso Length(Me.Grid.GetValue("IDGrupo")) > 0 Then
            Me.Grid.Columns("IDSubGrupo").EditType = Janus.Windows.GridEX.EditType.TextBox
            Me.Grid.Columns("IDSubGrupo").ButtonStyle = CType(3, Janus.Windows.GridEX.ButtonStyle)
        Else
            Me.Grid.Columns("IDSubGrupo").EditType = Janus.Windows.GridEX.EditType.NoEdit
            Me.Grid.Columns("IDSubGrupo").ButtonStyle = CType(0, Janus.Windows.GridEX.ButtonStyle)
        End If
        If Not Me.Grid.GetValue("TipoCuestion") Is Nothing AndAlso Length(Me.Grid.GetValue("TipoCuestion")) > 0 Then
            Me.ActualizarTipoCuestion(Me.Grid.GetValue("TipoCuestion"))
        Else
            Me.ActualizarTipoCuestion(-1)
        End If

    End Sub


    ''' <summary>
    ''' Compares by ToString, so 5 and "5" count as unchanged; under Option Compare Text, "abc" and
    ''' "ABC" do too. Nothing against DBNull.Value counts as a change, because DBNull is not
    ''' Nothing.
    ''' </summary>
    Private Function HayCambio(ByVal obj1 As Object, ByVal obj2 As Object) As Boolean
        If obj1 Is Nothing And obj2 Is Nothing Then
            Return False
        ElseIf obj1 Is Nothing And Not (obj2 Is Nothing) Then
            Return True
        ElseIf (Not obj1 Is Nothing) And obj2 Is Nothing Then
            Return True
        ElseIf obj1.ToString = obj2.ToString Then
            Return False
        Else
            Return True
        End If
    End Function
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell

        ' Cells committed with their starting value are skipped, so dependent cells are cleared
        ' only on a real change.
        If Me.HayCambio(e.Value, e.InitialValue) Then

            Select Case e.Column.Key

                Case "TipoCuestion"
                    ' Changing the type invalidates every type-specific value, so all three are
                    ' cleared before the columns are locked and unlocked again.
                    Me.Grid.SetValue("Entidad", DBNull.Value)
                    Me.Grid.SetValue("CampoEntidad", DBNull.Value)
                    Me.Grid.SetValue("NombEnumerado", DBNull.Value)
                    If Not (e.Value Is Nothing OrElse e.Value Is DBNull.Value) Then
                        ' e.Value is an Object here and is converted to Integer implicitly to
                        ' match ActualizarTipoCuestion's parameter.
                        Me.ActualizarTipoCuestion(e.Value)
                    Else
                        Me.ActualizarTipoCuestion(-1)
                    End If

                Case "IDGrupo"
                    ' A subgroup chosen under the old group no longer fits, so it is cleared; the
                    ' subgroup column opens only when a group is set.
                    Me.Grid.SetValue("IDSubGrupo", DBNull.Value)
                    If Not (e.Value Is Nothing OrElse e.Value Is DBNull.Value) Then
                        Me.Grid.Columns("IDSubGrupo").ButtonStyle = CType(3, Janus.Windows.GridEX.ButtonStyle)
                        Me.Grid.Columns("IDSubGrupo").EditType = Janus.Windows.GridEX.EditType.TextBox
                    Else
                        Me.Grid.Columns("IDSubGrupo").ButtonStyle = CType(0, Janus.Windows.GridEX.ButtonStyle)
                        Me.Grid.Columns("IDSubGrupo").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    End If

                Case "Entidad"
                    ' Fields of the old entity do not apply to a new one, so the field is cleared
                    ' and its list rebuilt; with no entity the field column stays locked.
                    Me.Grid.SetValue("CampoEntidad", DBNull.Value)
                    If Not (e.Value Is Nothing OrElse e.Value Is DBNull.Value) Then
                        Me.LoadDropDownEntidad(e.Value.ToString)
                    Else
                        Me.Grid.Columns("CampoEntidad").EditType = Janus.Windows.GridEX.EditType.NoEdit
                    End If


            End Select
        End If

    End Sub


    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDSubGrupo"
                ' Restricts the IDSubGrupo search to subgroups of the group in the current row.
                e.Filter.Add("IDGrupo", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.Grid.GetValue("IDGrupo"))
        End Select

    End Sub

    Public Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        Dim ga As Janus.Windows.GridEX.GridArea
        Dim c As Janus.Windows.GridEX.GridEXColumn
        Dim frmTexto As Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
        Dim colName As String


        ga = Me.Grid.HitTest()
        ' Reacts only to clicks that land on a cell, not on headers or other parts of the grid.
        If ga = Janus.Windows.GridEX.GridArea.Cell Then
            c = Me.Grid.ColumnFromPoint()

            If Not IsNothing(c) Then
                colName = c.Key
                Select Case colName
                    Case "DescLarga"
                        frmTexto = New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                        ' Appending String.Empty turns an empty cell into an empty string before
                        ' it reaches the text form.
                        frmTexto.Texto = Me.Grid.GetValue(c.Key) & String.Empty
                        ' The cell is written back only when the dialog closes with OK; cancelling
                        ' leaves the long description unchanged.
                        If frmTexto.ShowDialog() = System.Windows.Forms.DialogResult.OK Then Me.Grid.SetValue(c.Key, frmTexto.Texto)
                        frmTexto.Dispose()

                End Select
            End If
        End If
    End Sub


End Class
