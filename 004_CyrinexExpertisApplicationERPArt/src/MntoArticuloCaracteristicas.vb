''' <summary>
''' Lets the user pick one of five article characteristics and re-points the maintenance grid and
''' form at that characteristic's data. On load, a fixed in-memory list is bound to the combo and 1
''' is selected. The combo's ValueChanged handler passes the selected number to AplicarDiseño.
''' AplicarDiseño rebuilds the grid's two columns and sets the entity, view and navigation names
''' from that number. It then triggers a requery so the grid shows the chosen characteristic's rows.
''' </summary>
Public Class MntoArticuloCaracteristicas

#Region "Métodos Privados"

    Private Sub LoadCaracteristicas()

        ' IDs 1 to 5 become the suffix of every column, entity and view name in AplicarDiseño, so
        ' each ID here needs matching backend names ending in that number.
        Dim dtCaracteristica As New DataTable

        dtCaracteristica.Columns.Add("IDCaracteristica", GetType(Int32))
        dtCaracteristica.Columns.Add("DescCaracteristica", GetType(String))

        Dim drCaracts1 As DataRow = dtCaracteristica.NewRow
        drCaracts1("IDCaracteristica") = 1
        drCaracts1("DescCaracteristica") = "Característica - 1"
        dtCaracteristica.Rows.Add(drCaracts1)

        Dim drCaracts2 As DataRow = dtCaracteristica.NewRow
        drCaracts2("IDCaracteristica") = 2
        drCaracts2("DescCaracteristica") = "Característica - 2"
        dtCaracteristica.Rows.Add(drCaracts2)

        Dim drCaracts3 As DataRow = dtCaracteristica.NewRow
        drCaracts3("IDCaracteristica") = 3
        drCaracts3("DescCaracteristica") = "Característica - 3"
        dtCaracteristica.Rows.Add(drCaracts3)

        Dim drCaracts4 As DataRow = dtCaracteristica.NewRow
        drCaracts4("IDCaracteristica") = 4
        drCaracts4("DescCaracteristica") = "Característica - 4"
        dtCaracteristica.Rows.Add(drCaracts4)

        Dim drCaracts5 As DataRow = dtCaracteristica.NewRow
        drCaracts5("IDCaracteristica") = 5
        drCaracts5("DescCaracteristica") = "Característica - 5"
        dtCaracteristica.Rows.Add(drCaracts5)
        ' Rows are marked unchanged before binding, so the combo's table starts with no pending
        ' additions.
        dtCaracteristica.AcceptChanges()

        Me.CmbCaracteristica.DataSource = dtCaracteristica
        ' The ValueChanged handler reads this value, so 1 is the characteristic the layout is
        ' built for at startup.
        Me.CmbCaracteristica.Value = 1

    End Sub

    Private Sub AplicarDiseño(ByVal IntCaract As Integer)
        ' For IntCaract = 3 this gives the field IDCaracteristica3, the entity
        ' CaracteristicaArticulo3 and the view tbCaracteristicaArticulo3.
        Dim NavFldName As String() = {"IDCaracteristica" & IntCaract}
        Dim EntName As String = "CaracteristicaArticulo" & IntCaract
        Dim ViewName As String = "tbCaracteristicaArticulo" & IntCaract
        Dim GridExColumnIDCaracteristica As Janus.Windows.GridEX.GridEXColumn
        Dim GridExColumnDescCaracteristica As Janus.Windows.GridEX.GridEXColumn

        ' Clearing first keeps columns bound to the previous characteristic's fields from piling
        ' up when the selection changes.
        Me.Grid.Columns.Clear()
        '
        ' GridExColumnIDCaracteristica
        '
        GridExColumnIDCaracteristica = New Janus.Windows.GridEX.GridEXColumn
        GridExColumnIDCaracteristica.DataMember = "IDCaracteristica" & IntCaract
        GridExColumnIDCaracteristica.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Bound
        GridExColumnIDCaracteristica.Caption = "Característica ID - " & IntCaract
        GridExColumnIDCaracteristica.Key = "IDCaracteristica" & IntCaract
        ' ID entry is limited to two characters, while the description below allows 100.
        GridExColumnIDCaracteristica.MaxLength = 2
        Me.Grid.Columns.Add(GridExColumnIDCaracteristica)
        '
        ' GridExColumnDescCaracteristica
        '
        GridExColumnDescCaracteristica = New Janus.Windows.GridEX.GridEXColumn
        GridExColumnDescCaracteristica.DataMember = "DescCaracteristica" & IntCaract
        GridExColumnDescCaracteristica.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Bound
        GridExColumnDescCaracteristica.Caption = "Característica - " & IntCaract
        GridExColumnDescCaracteristica.Key = "DescCaracteristica" & IntCaract
        GridExColumnDescCaracteristica.MaxLength = 100
        Me.Grid.Columns.Add(GridExColumnDescCaracteristica)

        ' Modificamos el Ent y ViewName y Requery
        Me.Grid.EntityName = EntName
        Me.Grid.ViewName = ViewName
        Me.EntityName = EntName
        Me.NavigationFields = NavFldName(0)
        Me.ViewName = ViewName
        Me.Requery.InvokeOnClick()

    End Sub
#End Region

#Region "Eventos"
    Private Sub MntoArticuloCaracteristicas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadCaracteristicas()

    End Sub

    Private Sub CmbCaracteristica_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCaracteristica.ValueChanged
        Dim IntCaract As Integer = CInt(Me.CmbCaracteristica.Value)
        AplicarDiseño(IntCaract)

    End Sub

#End Region

End Class
