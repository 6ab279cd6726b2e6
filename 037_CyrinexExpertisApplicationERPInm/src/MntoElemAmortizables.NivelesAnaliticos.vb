
' The element's calls to the business rules and the analytic levels of its analytic split: with levels configured (parameter
' NIVANALIT), SubGrid holds the levels (IDAnalitica1-5) of the current line's cost centre; a click on a
' level opens its search, the search of a level below the first offers only the codes related to the
' level above (AnaliticaR12..R45, where such relations are kept), and the code chosen becomes the
' level and the line's cost centre (the levels' codes one after another, an empty level as @@@).
Partial Public Class MntoElemAmortizables

    ''' <summary>
    ''' As frmElementos does for every call to the rules: the context is cleared, so no value set
    ''' for one entity's rules carries over to another's (no rule of the element's entities reads one).
    ''' </summary>
    Private Sub MntoElemAmortizables_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        e.Data.Context.Clear()
    End Sub

    Private Sub MntoElemAmortizables_LoadNiveles(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Return
        mintNiveles = New Cyrinex.Expertis.Business.General.Parametro().NivelesDeAnalitica()
        If mintNiveles = 0 Then Return

        Dim dtNiveles As New DataTable
        For i As Integer = 1 To 5
            dtNiveles.Columns.Add("IDAnalitica" & i, GetType(String))
        Next
        dtNiveles.Rows.Add(dtNiveles.NewRow())
        SubGrid.DataSource = dtNiveles

        Me.sctIDAnalitica1 = New AdvancedSearch
        Me.sctIDAnalitica1.EntityName = "AnaliticaNivel1"
        Me.sctIDAnalitica2 = BusquedaNivel(New AnaliticaR12(), "AnaliticaR12", "vFrmAnaliticaR12", "AnaliticaNivel2")
        Me.sctIDAnalitica3 = BusquedaNivel(New AnaliticaR23(), "AnaliticaR23", "vFrmAnaliticaR23", "AnaliticaNivel3")
        Me.sctIDAnalitica4 = BusquedaNivel(New AnaliticaR34(), "AnaliticaR34", "vFrmAnaliticaR34", "AnaliticaNivel4")
        Me.sctIDAnalitica5 = BusquedaNivel(New AnaliticaR45(), "AnaliticaR45", "vFrmAnaliticaR45", "AnaliticaNivel5")
    End Sub

    ''' <summary>The search of a level: on the relation with the level above where any relation row exists, else on the level's codes.</summary>
    Private Function BusquedaNivel(ByVal relacion As Cyrinex.Expertis.Engine.BE.BusinessHelper, ByVal entidadRelacion As String, ByVal vistaRelacion As String, ByVal entidadNivel As String) As AdvancedSearch
        Dim s As New AdvancedSearch
        Dim dt As DataTable = relacion.Filter(New Filter, Nothing, "TOP 1 *")
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            s.EntityName = entidadRelacion
            s.ViewName = vistaRelacion
        Else
            s.EntityName = entidadNivel
        End If
        Return s
    End Function

    Private Sub SubGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubGrid.Click
        With SubGrid
            If .HitTest() = Janus.Windows.GridEX.GridArea.Cell Then
                Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not col Is Nothing Then
                    Select Case col.Key
                        Case "IDAnalitica1" : AbrirNivel(sctIDAnalitica1)
                        Case "IDAnalitica2" : AbrirNivel(sctIDAnalitica2)
                        Case "IDAnalitica3" : AbrirNivel(sctIDAnalitica3)
                        Case "IDAnalitica4" : AbrirNivel(sctIDAnalitica4)
                        Case "IDAnalitica5" : AbrirNivel(sctIDAnalitica5)
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>Without analytic levels there is no search to open.</summary>
    Private Sub AbrirNivel(ByVal busqueda As AdvancedSearch)
        If Not busqueda Is Nothing Then busqueda.Open()
    End Sub

    Private Sub sctIDAnalitica1_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica1.SelectionChanged
        AsignarNivel(1, e)
    End Sub

    Private Sub sctIDAnalitica2_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica2.SelectionChanged
        AsignarNivel(2, e)
    End Sub

    Private Sub sctIDAnalitica3_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica3.SelectionChanged
        AsignarNivel(3, e)
    End Sub

    Private Sub sctIDAnalitica4_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica4.SelectionChanged
        AsignarNivel(4, e)
    End Sub

    Private Sub sctIDAnalitica5_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles sctIDAnalitica5.SelectionChanged
        AsignarNivel(5, e)
    End Sub

    ''' <summary>
    ''' The code chosen becomes the level; the levels below, whose searches depend on it, are
    ''' cleared; the current analytic line takes the cost centre the levels make up.
    ''' </summary>
    Private Sub AsignarNivel(ByVal nivel As Integer, ByVal e As AdvSearchSelectionChangedEventArgs)
        If e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then Return
        SubGrid.SetValue("IDAnalitica" & nivel, e.Selected.Rows(0)("IDAnalitica" & nivel))
        For i As Integer = nivel + 1 To mintNiveles
            SubGrid.SetValue("IDAnalitica" & i, String.Empty)
        Next
        If Me.MBlnTieneAnalitica AndAlso Not ElementoDeBaja() AndAlso Not Me.GridAnalitica.DataSource Is Nothing Then
            Dim codigo As String = String.Empty
            For i As Integer = 1 To mintNiveles
                Dim valor As String = CStr(Engine.Global.Nz(SubGrid.GetValue("IDAnalitica" & i), String.Empty))
                codigo &= If(valor.Length = 0, New String("@"c, cnLENGTH_NIVELES_ANALITICA), valor)
            Next
            Me.GridAnalitica.SetValue("IdCentroCoste", codigo)
        End If
    End Sub

    Private Sub sctIDAnalitica2_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles sctIDAnalitica2.SetPredefinedFilter
        FiltrarPorNivelSuperior(sctIDAnalitica2, "AnaliticaR12", 1, e)
    End Sub

    Private Sub sctIDAnalitica3_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles sctIDAnalitica3.SetPredefinedFilter
        FiltrarPorNivelSuperior(sctIDAnalitica3, "AnaliticaR23", 2, e)
    End Sub

    Private Sub sctIDAnalitica4_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles sctIDAnalitica4.SetPredefinedFilter
        FiltrarPorNivelSuperior(sctIDAnalitica4, "AnaliticaR34", 3, e)
    End Sub

    Private Sub sctIDAnalitica5_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles sctIDAnalitica5.SetPredefinedFilter
        FiltrarPorNivelSuperior(sctIDAnalitica5, "AnaliticaR45", 4, e)
    End Sub

    ''' <summary>On the relation with the level above, only the codes related to that level's code (when it is filled in).</summary>
    Private Sub FiltrarPorNivelSuperior(ByVal busqueda As AdvancedSearch, ByVal entidadRelacion As String, ByVal nivelSuperior As Integer, ByVal e As AdvSearchFilterEventArgs)
        If busqueda.EntityName = entidadRelacion Then
            Dim superior As Object = SubGrid.GetValue("IDAnalitica" & nivelSuperior)
            If Engine.Global.Length(superior) > 0 Then
                e.Filter.Add(New StringFilterItem("IDAnalitica" & nivelSuperior, superior))
            End If
        End If
    End Sub

End Class
