' Form that maintains a field notebook on the SimpleMnto base. At run time, loading the form reads
' each lookup catalog once through its business object's Filter call and binds the result to named
' drop-downs on the detail grids. It then registers a toolbar action and the grid actions. One
' DataTable instance feeds every drop-down that uses a catalog, so the variety and species lists
' are each read once and shared by seven grids. Both setup methods are Overridable, so a derived
' form can change which catalogs or actions are wired up.
#Region " Imports "

Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

#End Region

Partial Public Class BdgCuadernoCampoEstatal
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses in this partial class can
    ''' receive their events.
    ''' </summary>
    Public WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox

#End Region

#Region " Eventos "

    Private Sub BdgCuadernoCampoEstatal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The setup is skipped while the designer hosts the form, so catalog queries run only at
        ' run time.
        If Not Me.DesignMode Then
            CargarGridsDropDowns()
            LoadToolbarActions()
            LoadGridActions()
        End If
    End Sub

#End Region

#Region " Métodos Públicos "

    ''' <summary>
    ''' Every catalog is queried before any binding is done, so a Filter call that throws leaves all
    ''' grids unbound rather than half bound. An empty catalog gives a drop-down with no choices.
    ''' Each key string must match a drop-down name set up on its grid.
    ''' </summary>
    Protected Overridable Sub CargarGridsDropDowns()
        Dim objBL As New BdgGestionPlagas
        Dim dtPlagas As DataTable = objBL.Filter

        Dim busconsulcta As New BdgAireLibre
        Dim dtAireLibre As DataTable = busconsulcta.Filter

        Dim busRiego As New BdgRiego
        Dim dtRiego As DataTable = busRiego.Filter

        Dim busVariedad As New BdgVariedad
        Dim dtVariedad As DataTable = busVariedad.Filter

        Dim busEspecie As New BdgEspecie
        Dim dtEspecie As DataTable = busEspecie.Filter

        Dim busUsoSigPac As New BdgUsoSigPac
        Dim dtUsoSigPac As DataTable = busUsoSigPac.Filter

        Dim busProblematica As New BdgProblematicaFitosanitaria
        Dim dtProblematica As DataTable = busProblematica.Filter

        Dim busEficacia As New BdgEficacia
        Dim dtEficacia As DataTable = busEficacia.Filter

        Dim busMedida As New BdgMedidaIntervencion
        Dim dtMedida As DataTable = busMedida.Filter

        Dim busJustificacion As New BdgJustificacionFitosanitaria
        Dim dtJustificacion As DataTable = busJustificacion.Filter

        Dim busMaterial As New BdgMaterialAnalizado
        Dim dtMaterial As DataTable = busMaterial.Filter

        Dim busTipoAbono As New BdgTipoAbono
        Dim dtTipoAbono As DataTable = busTipoAbono.Filter

        Dim busTipoFert As New BdgTipoFertilizacion
        Dim dtTipoFert As DataTable = busTipoFert.Filter

        'Asesores
        Me.GridAsesores.DropDowns("DropDownPlagas").SetDataBinding(dtPlagas, String.Empty)

        'Cultivo
        Me.GridFincasSigpac.DropDowns("DropDownGestPlagas").SetDataBinding(dtPlagas, String.Empty)
        ' The plague catalog is bound here and to GridAsesores above. Both drop-downs share one
        ' table, so any change to its rows appears in both.
        Me.GridFincasSigpac.DropDowns("DropDownAireLibre").SetDataBinding(dtAireLibre, String.Empty)
        Me.GridFincasSigpac.DropDowns("DropDownRiego").SetDataBinding(dtRiego, String.Empty)
        ' dtVariedad and dtEspecie are bound as a pair to each grid that records a crop: Fincas,
        ' Zonas, FitoParcela, ParcelaAsesorada, Semilla, Postcosecha and Fertilizacion.
        Me.GridFincasSigpac.DropDowns("DropDownVariedad").SetDataBinding(dtVariedad, String.Empty)
        Me.GridFincasSigpac.DropDowns("DropDownEspecie").SetDataBinding(dtEspecie, String.Empty)
        Me.GridFincasSigpac.DropDowns("DropDownUsosSigPac").SetDataBinding(dtUsoSigPac, String.Empty)

        'Zona
        Me.GridZonas.DropDowns("DropDownVariedad").SetDataBinding(dtVariedad, String.Empty)
        Me.GridZonas.DropDowns("DropDownEspecie").SetDataBinding(dtEspecie, String.Empty)

        'Fitosanitarios
        Me.GridFitoParcela.DropDowns("DropDownVariedad").SetDataBinding(dtVariedad, String.Empty)
        Me.GridFitoParcela.DropDowns("DropDownEspecie").SetDataBinding(dtEspecie, String.Empty)
        ' The phytosanitary problem catalog is shared by five grids: this one, ParcelaAsesorada,
        ' Postcosecha, Locales and Transporte.
        Me.GridFitoParcela.DropDowns("DropDownProblematica").SetDataBinding(dtProblematica, String.Empty)
        Me.GridFitoParcela.DropDowns("DropDownEficacia").SetDataBinding(dtEficacia, String.Empty)

        'Parcela Asesorada
        Me.GridParcelaAsesorada.DropDowns("DropDownVariedad").SetDataBinding(dtVariedad, String.Empty)
        Me.GridParcelaAsesorada.DropDowns("DropDownEspecie").SetDataBinding(dtEspecie, String.Empty)
        Me.GridParcelaAsesorada.DropDowns("DropDownProblematica").SetDataBinding(dtProblematica, String.Empty)
        Me.GridParcelaAsesorada.DropDowns("DropDownEficacia").SetDataBinding(dtEficacia, String.Empty)
        ' GridParcelaAsesorada takes the most catalogs, six in all. Measure and justification
        ' lists are bound only on this grid.
        Me.GridParcelaAsesorada.DropDowns("DropDownMedida").SetDataBinding(dtMedida, String.Empty)
        Me.GridParcelaAsesorada.DropDowns("DropDownJustificacion").SetDataBinding(dtJustificacion, String.Empty)

        'Semillas
        Me.GridSemilla.DropDowns("DropDownVariedad").SetDataBinding(dtVariedad, String.Empty)
        Me.GridSemilla.DropDowns("DropDownEspecie").SetDataBinding(dtEspecie, String.Empty)

        'Postacosecha
        Me.GridPostcosecha.DropDowns("DropDownVariedad").SetDataBinding(dtVariedad, String.Empty)
        Me.GridPostcosecha.DropDowns("DropDownEspecie").SetDataBinding(dtEspecie, String.Empty)
        Me.GridPostcosecha.DropDowns("DropDownProblematica").SetDataBinding(dtProblematica, String.Empty)

        'Locales
        Me.GridLocales.DropDowns("DropDownProblematica").SetDataBinding(dtProblematica, String.Empty)

        'Transportes
        Me.GridTransporte.DropDowns("DropDownProblematica").SetDataBinding(dtProblematica, String.Empty)

        'Analisis
        Me.GridAnalisisFitosanitarios.DropDowns("DropDownMaterialAnalizado").SetDataBinding(dtMaterial, String.Empty)

        'Fertilizacion
        Me.GridFertilizacion.DropDowns("DropDownVariedad").SetDataBinding(dtVariedad, String.Empty)
        Me.GridFertilizacion.DropDowns("DropDownEspecie").SetDataBinding(dtEspecie, String.Empty)
        Me.GridFertilizacion.DropDowns("DropDownTipoAbono").SetDataBinding(dtTipoAbono, String.Empty)
        ' Fertilization is the only grid that binds the fertilizer type and the fertilization type
        ' catalogs.
        Me.GridFertilizacion.DropDowns("DropDownFertilizacion").SetDataBinding(dtTipoFert, String.Empty)
    End Sub

#End Region

#Region "Procedimientos Protegidos"

    ''' <summary>
    ''' This runs after the drop-downs are bound in Load and adds entries to the form's action list.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()
        ' The caption string is what the user sees. Choosing the entry calls AccionCopiaCuaderno
        ' through the ActionProcedure delegate.
        Me.FormActions.Add("Copiar Cuaderno de Explotación", New ActionProcedure(AddressOf AccionCopiaCuaderno))
    End Sub

#End Region

End Class
