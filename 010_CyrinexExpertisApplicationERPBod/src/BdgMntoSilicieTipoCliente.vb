Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Data
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Mantenimiento que muestra y permite editar los datos de Silicie de los tipos de cliente.
''' </summary>
''' <remarks>
''' Herencia: <br/>
''' - <see cref="Cyrinex.Expertis.Engine.UI.CIMnto"/>
''' </remarks>
Public Class BdgMntoSilicieTipoCliente

    Protected Overridable Sub BdgMntoSilicieTipoCliente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, so the grid actions and the icon lookup run only in the live
        ' application.
        If Not Me.DesignMode Then
            LoadGridActions()
        End If
    End Sub

    ''' <summary>
    ''' Carga las acciones del grid.
    ''' </summary>
    ''' <remarks>
    ''' Agrega <see cref="cnABRIR_TIPOCLIENTE"/>.
    ''' </remarks>
    Protected Overridable Sub LoadGridActions()
        ' The action caption is the field's value at load time, so a subclass that changes this
        ' text must set it before Load.
        Me.Grid.Actions.Add(cnABRIR_TIPOCLIENTE, _
                            New ActionProcedure(AddressOf AccionAbrirTipoCliente), _
                            ExpertisApp.GetIcon("xTipoCliente.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Texto de la accion.
    ''' </summary>
    Protected cnABRIR_TIPOCLIENTE As String = "Abrir Tipos de Cliente"

    ''' <summary>
    ''' Carga el formulario de Tipos de Cliente.
    ''' </summary>
    ''' <remarks>
    ''' Utiliza <see cref="GeneralSilicie.AbrirTipoCliente"/>.
    ''' </remarks>
    Protected Overridable Sub AccionAbrirTipoCliente()
        GeneralSilicie.AbrirTipoCliente()
    End Sub

    ''' <summary>
    ''' Sobrescribe la propiedad Filter antes de que se ejecute la consulta.
    ''' </summary>
    Protected Overridable Sub BdgMntoSilicieTipoAlbaranCliente_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Every query keeps only rows whose IDTipoCliente, the grid key, equals the search box
        ' value compared as a string.
        e.Filter.Add("IDTipoCliente" _
                    , FilterOperator.Equal _
                    , Me.AdvIDTipoCliente.Value _
                    , FilterType.String)
    End Sub

End Class
