' Shows query results in a grid filtered by company, activity, person, date and other search
' fields, and lets the user open the records behind a row. Load registers three grid actions, each
' of which reads the current row's key and opens a maintenance form for it. QueryExecuting turns
' the search controls into filter items. Grid clicks on icon columns open a modal record card, and
' clicks on the note column edit the row's note in place. Row formatting, filter clearing and the
' operator search's predefined filter adjust display and input around those steps.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIVisitasEmpresa

#Region "Declaraciones"

#End Region

#Region "Constructores"

    Public Sub New()

        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        Me.InitializeComponent()
        'No agregar código de inicialización debajo de  la llamada a esta función.


    End Sub
#End Region

#Region "Metodos"

#Region "Eventos"

    ''' <summary>
    ''' The actions are registered on load so they are available from the grid once rows appear.
    ''' </summary>
    Private Sub CIVisitasEmpresa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadGridActions()

    End Sub

    ''' <summary>
    ''' Each action pairs a caption and icon with a handler that reads the grid's current row when
    ''' the action is chosen.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Cuenta", _
                        New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirEmpresa), _
                        ExpertisApp.GetIcon("xEmpresas1.ico", Nothing))
        Grid.Actions.Add("Abrir Contacto", _
                         New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirContacto), _
                         ExpertisApp.GetIcon("xPersonasContacto.ico", Nothing))
        Grid.Actions.Add("Abrir Actividad", _
                         New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirActividad), _
                         ExpertisApp.GetIcon("xConsultaVisitas.ico", Nothing))
    End Sub

    Private Sub AccionAbrirEmpresa()
        Dim oFlt As New Filter
        ' Unlike the other two actions, this one has no emptiness check, so it opens the
        ' maintenance form even for a row without a company. The key is filtered as a string,
        ' while the person and activity keys use numeric filter items.
        oFlt.Add(New StringFilterItem("IDEmpresa", Grid.GetValue("IDEmpresa")))
        CargarMantenimiento("MNTEMPRESA", oFlt, Nothing)
    End Sub

    Private Sub AccionAbrirContacto()
        Dim oFlt As New Filter
        ' A row without a person simply does nothing, rather than opening the form with an empty
        ' numeric filter.
        If Length(Grid.GetValue("IDPersona")) > 0 Then
            oFlt.Add(New NumberFilterItem("IDPersona", Grid.GetValue("IDPersona")))
            CargarMantenimiento("MNTOEMPPERS", oFlt, Nothing)
        End If
    End Sub

    Private Sub AccionAbrirActividad()
        Dim oFlt As New Filter
        If Length(Grid.GetValue("IDActividad")) > 0 Then
            oFlt.Add(New NumberFilterItem("IDActividad", Grid.GetValue("IDActividad")))
            CargarMantenimiento("MNTOACT", oFlt, Nothing)
        End If
    End Sub

    Private Sub CIVisitasEmpresa_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Company, operator and combo values are added here without an emptiness check, whereas
        ' the three text boxes below only add a Like filter when they contain text.
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, AdvIDEmpresa.Text, FilterType.String)

        If Length(txtDescEmpresa.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("DescEmpresa", txtDescEmpresa.Text))
        End If
        If Length(txtPoblacion.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("Poblacion", txtPoblacion.Text))
        End If
        If Length(txtProvincia.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("Provincia", txtProvincia.Text))
        End If

        e.Filter.Add("IDOperario", FilterOperator.Equal, AdvIDOperario.Text, FilterType.String)
        e.Filter.Add("IDSituacionActividad", FilterOperator.Equal, cbxIDSituacionActividad.Text, FilterType.String)
        ' This combo contributes its Value, while the other combos contribute their displayed
        ' Text.
        e.Filter.Add("IDTipoActividad", FilterOperator.Equal, cbxTipoActividad.Value, FilterType.String)
        e.Filter.Add("IDProducto", FilterOperator.Equal, cbxIDProducto.Text, FilterType.String)
        e.Filter.Add("IDCampaña", FilterOperator.Equal, cbxIDCampaña.Text, FilterType.String)
        ' The two date filters bound Fecha inclusively, with cbxFechaMayor as the lower bound and
        ' cbxFechaMenor as the upper bound. For example, setting Mayor to the first of a month and
        ' Menor to its last day keeps every row dated within that month, including both end days.
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, cbxFechaMayor.Value, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, cbxFechaMenor.Value, FilterType.DateTime)

    End Sub

    Private Sub grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Me.Grid
            Dim objArea As Janus.Windows.GridEX.GridArea = .HitTest
            ' The hit test limits the handling to clicks on a cell or the context menu area, so
            ' clicks on headers or empty space do nothing.
            If objArea = Janus.Windows.GridEX.GridArea.Cell Or objArea = Janus.Windows.GridEX.GridArea.ContextMenu Then
                Dim objColumn As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
                If Not IsNothing(objColumn) Then
                    Select Case objColumn.Key
                        Case "IconoActividad"
                            If Length(.GetValue("IDActividad")) > 0 Then
                                ' The card is shown modally and disposed as soon as it closes, so
                                ' each click creates a new instance.
                                Dim Ficha As New FrmFichaEmpresa
                                Ficha.IDActividad = .GetValue("IDActividad")
                                Ficha.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Actividad
                                Ficha.ShowDialog()
                                Ficha.Dispose()
                            End If
                        Case "Texto"
                            ' The current note is passed to the dialog, and the dialog's return
                            ' value is taken as the new text.
                            Dim str As String = AbrirFormObservaciones(.Value("Texto") & String.Empty, True, Nothing)
                            ' This comparison is ordinal despite Option Compare Text, so an
                            ' edit that only changes letter case counts as a change and is
                            ' written back. Appending String.Empty turns a null note into an empty
                            ' string before comparing.
                            If Not String.Equals(.Value("Texto") & String.Empty, String.Concat(str, String.Empty), StringComparison.Ordinal) Then
                                .SetValue("Texto", str)
                            End If
                        Case "IconoEmpresa"
                            If Length(.GetValue("IDEmpresa")) > 0 Then
                                Dim Ficha As New FrmFichaEmpresa
                                Ficha.IDEmpresa = .GetValue("IDEmpresa")
                                Ficha.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Empresa
                                Ficha.ShowDialog()
                                Ficha.Dispose()
                            End If
                        Case "IconoContacto"
                            ' The contact card opens only when the row has both a person and a
                            ' company, although only the person key is passed to it.
                            If Length(.GetValue("IDPersona")) > 0 AndAlso Length(.GetValue("IDEmpresa")) > 0 Then
                                Dim Ficha As New FrmFichaEmpresa
                                Ficha.IDPersona = .GetValue("IDPersona")
                                Ficha.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Contacto
                                Ficha.ShowDialog()
                                Ficha.Dispose()
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If Length(e.Row.Cells("IDPersona").Value) > 0 Then
            ' Image index 3 marks rows that have a contact, and -1 leaves the icon cell empty for
            ' rows that have none. This matches the click handler, which ignores the contact icon
            ' when there is no person.
            e.Row.Cells("IconoContacto").ImageIndex = 3
        Else
            e.Row.Cells("IconoContacto").ImageIndex = -1
        End If
    End Sub

    Private Sub CIVisitasEmpresa_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Both the Value and the inner TextBox text are reset, so the date boxes show as empty and
        ' the query no longer receives the old bounds.
        cbxFechaMayor.Value = Nothing
        cbxFechaMayor.TextBox.Text = String.Empty
        cbxFechaMenor.Value = Nothing
        cbxFechaMenor.TextBox.Text = String.Empty
    End Sub

    Private Sub AdvIDOperario_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOperario.SetPredefinedFilter
        ' Restricts the operator search to records whose Vendedor flag is true.
        e.Filter.Add(New BooleanFilterItem("Vendedor", True))
    End Sub
#End Region

#End Region

End Class
