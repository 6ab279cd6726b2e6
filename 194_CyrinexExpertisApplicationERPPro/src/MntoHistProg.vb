' Shows a history grid whose query is narrowed by five filter boxes, and adds grid actions that
' open related maintenance forms for the selected row. Each time a query runs, the text of every
' box becomes an equality filter on its column. On load, three actions are registered. Each action
' reads a key from the grid's current row and opens its form filtered to that key.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoHistProg
    Inherits CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub MntoHistProg_QueryExecuting(ByVal sender As Object, _
                                           ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) _
                                           Handles MyBase.QueryExecuting

        ' Every box adds a filter on every query, and each value is compared as a string.
        e.Filter.Add("IDProveedor", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.FwiIDProveedor.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("IDArticulo", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.FwiIDArticulo.Text, Cyrinex.Expertis.Engine.FilterType.String)
        ' The user box filters the UsuarioAudi column, not an ID column.
        e.Filter.Add("UsuarioAudi", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.FwiIDUsuario.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("IDFamilia", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.FwiIDFamilia.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("IDPrograma", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.FwiIDPrograma.Text, Cyrinex.Expertis.Engine.FilterType.String)

    End Sub

    Private Sub MntoHistProg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadGridActions()

    End Sub

    Private Sub LoadGridActions()

        ' Each entry pairs a caption and icon with the handler that runs when the action is
        ' chosen.
        Me.Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Programa", AddressOf AccionAbrirPrograma, ExpertisApp.GetIcon("xProgramasComer.ico", Nothing))

    End Sub

    Private Sub AccionAbrirProveedor()

        ' An open instance is closed first, so OpenForm always starts a new one with this row's
        ' filter.
        If ExpertisApp.IsFormOpen("MPROV") Then
            ExpertisApp.CloseForm("MPROV")
        End If
        ' The key comes from the grid's current row when the action is chosen.
        ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Me.Grid.GetValue("IDProveedor")), Nothing, Nothing)

    End Sub

    Private Sub AccionAbrirArticulo()

        If ExpertisApp.IsFormOpen("MARTICULO") Then
            ExpertisApp.CloseForm("MARTICULO")
        End If
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)

    End Sub

    Private Sub AccionAbrirPrograma()

        If ExpertisApp.IsFormOpen("MNTPROGCOMP") Then
            ExpertisApp.CloseForm("MNTPROGCOMP")
        End If
        ExpertisApp.OpenForm("MNTPROGCOMP", New FilterItem("IDPrograma", FilterOperator.Equal, Me.Grid.GetValue("IDPrograma")), Nothing, Nothing)

    End Sub


End Class
