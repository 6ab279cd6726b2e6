' A maintenance form, built on CIMnto, whose grid only shows rows for the IDTipoAlbaran chosen in
' the AdvIDTipoAlbaran control. When it loads outside design mode, it adds a grid action that
' opens the sales delivery-note types through GeneralSilicie.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class BdgMntoSilicieTipoAlbaranVenta
    Inherits CIMnto

#Region "Constantes"

    ''' <summary>
    ''' Caption passed to Grid.Actions.Add; it is an instance field, so a derived form can change it
    ''' before Load registers the action.
    ''' </summary>
    Protected cnABRIR_TIPOALBARAN As String = "Abrir Tipos de Albarán"

#End Region

#Region " Windows Forms Diseñador "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Métodos del CIMnto"

    ''' <summary>
    ''' Skipping this in the designer keeps the grid action from being added while the form is
    ''' edited.
    ''' </summary>
    Protected Overridable Sub BdgMntoSilicieTipoAlbaranVenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add(cnABRIR_TIPOALBARAN, New ActionProcedure(AddressOf AccionAbrirTipoAlbaran), ExpertisApp.GetIcon("xTipoAlbaran.ico", Nothing))
    End Sub

    Protected Overridable Sub AccionAbrirTipoAlbaran()
        GeneralSilicie.AbrirTipoAlbaran()
    End Sub

    ''' <summary>
    ''' The filter is added again on every query, so changing AdvIDTipoAlbaran changes which rows
    ''' the next query returns.
    ''' </summary>
    Protected Overridable Sub BdgMntoSilicieTipoAlbaranVenta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        'Se filtran solo los registros correspondientes al TipoAlbarán indicado en el Adv.
        e.Filter.Add("IDTipoAlbaran", FilterOperator.Equal, Me.AdvIDTipoAlbaran.Value, FilterType.Numeric)

    End Sub

#End Region

End Class
