' Builds a linked set of grids where picking a route operation loads its failure types, and
' picking a failure type loads that mode's effects, causes and controls. Each child grid is
' filtered by the key of the parent row and cleared when the parent has no current row. When a
' child grid gets focus, its new rows default to the current IDModoFallo. For causes, NPR is kept
' as Ocurrencia times the failure type's MaximaGravedad times MaximaDeteccion, and that same
' product is passed to the actions form.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

Public Class AMFE

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Binds failure types as children of the route grid on IDRutaOp, so they follow the
        ' current route row.
        With GridTipoFallo
            .ParentData = GridRuta
            .LinkFields = New String() {"IDRutaOp"}
            .ParentLinkFields = New String() {"IDRutaOp"}
        End With

    End Sub

#Region "Eventos Controles"

    Private Sub GridRuta_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridRuta.SelectionChanged
        With Me.GridRuta
            ' With an empty route grid nothing happens, and the failure types keep whatever they
            ' last showed.
            If .RowCount > 0 Then
                If .Row <> -1 Then
                    Dim GridTipoFallofilter As New Filter
                    GridTipoFallofilter.Add("IDRutaOp", .Value("IDRutaOp"))
                    Me.GridTipoFallo.ReQuery(GridTipoFallofilter)
                Else
                    Me.GridTipoFallo.DataSource = Nothing
                End If
            End If
        End With
    End Sub

    Private Sub GridTipoFallo_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridTipoFallo.SelectionChanged
        With Me.GridTipoFallo
            If .Row <> -1 Then
                ' One IDModoFallo filter is shared by all three child grids, so they always show
                ' the same failure mode.
                Dim FilterAcciones As New Filter
                FilterAcciones.Add("IDModoFallo", .GetRow.Cells("IDModoFallo").Value)
                Me.GridEfecto.ReQuery(FilterAcciones)
                Me.GridCausa.ReQuery(FilterAcciones)
                Me.GridControl.ReQuery(FilterAcciones)
            Else
                Me.GridEfecto.DataSource = Nothing
                Me.GridCausa.DataSource = Nothing
                Me.GridControl.DataSource = Nothing
            End If
        End With
    End Sub

    Private Sub GridCausa_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridCausa.GotFocus
        With Me.GridCausa
            ' Defaults are read when the grid gets focus, so a new cause row links to the failure
            ' type selected at that moment.
            .Columns("IDModoFallo").DefaultValue = Me.GridTipoFallo.GetValue("IDModoFallo")
            .Columns("NPR").DefaultValue = 0
            .Columns("Ocurrencia").DefaultValue = 0
        End With
    End Sub

    Private Sub GridCausa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCausa.Click
        With Me.GridCausa
            Dim myArea As Janus.Windows.GridEX.GridArea = .HitTest()
            ' Only a click on a cell or row of the AbrirAccion column, with a non-empty IDCausa,
            ' opens the actions form.
            If myArea = Janus.Windows.GridEX.GridArea.Cell Or myArea = Janus.Windows.GridEX.GridArea.Row Then
                Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
                If Not IsNothing(col) Then
                    Select Case col.Key
                        Case "AbrirAccion"
                            If Length(.GetValue("IDCausa")) > 0 Then
                                Dim frmAccion As New frmAMFEAcciones
                                ' For example, MaximaGravedad 8 and MaximaDeteccion 5 give an
                                ' index of 40; a null in either gives 0.
                                Dim Indice As Double = CType(Nz(Me.GridTipoFallo.Value("MaximaGravedad"), 0) * Nz(Me.GridTipoFallo.Value("MaximaDeteccion"), 0), Double)
                                frmAccion.AbrirFrmAMFEAcciones(CInt(.GetValue("IDCausa")), Indice)
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    Private Sub GridCausa_UpdatingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridCausa.UpdatingCell
        With Me.GridCausa
            Select Case e.Column.Key
                Case "Ocurrencia"
                    Dim Indice As Double = CType(Nz(Me.GridTipoFallo.Value("MaximaGravedad"), 0) * Nz(Me.GridTipoFallo.Value("MaximaDeteccion"), 0), Double)
                    ' With that index of 40, entering Ocurrencia 3 sets NPR to 120, and clearing
                    ' Ocurrencia sets NPR to 0.
                    .Value("NPR") = Nz(e.Value, 0) * Indice
            End Select
        End With
    End Sub

    Private Sub GridControl_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridControl.GotFocus
        With Me.GridControl
            ' New control rows start with Deteccion 0 under the current failure mode.
            .Columns("IDModoFallo").DefaultValue = Me.GridTipoFallo.GetValue("IDModoFallo")
            .Columns("Deteccion").DefaultValue = 0
        End With
    End Sub

    Private Sub GridEfecto_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridEfecto.GotFocus
        With Me.GridEfecto
            ' New effect rows start with Gravedad 0 and both flags False under the current failure
            ' mode.
            .Columns("IDModoFallo").DefaultValue = Me.GridTipoFallo.GetValue("IDModoFallo")
            .Columns("Gravedad").DefaultValue = 0
            .Columns("Seguridad").DefaultValue = False
            .Columns("Significativa").DefaultValue = False
        End With
    End Sub
#End Region

End Class
