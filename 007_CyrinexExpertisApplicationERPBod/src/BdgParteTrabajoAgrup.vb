' Declares the fields and lifetime code for a maintenance form built on SimpleMnto: text values
' for its actions, event-bound UI controls for analysis, observatory and variable data, and a few
' state holders. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before handing off to the base class.
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DGT
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI.Tools
Imports Cyrinex.Expertis.Engine.UI
Imports Windows = System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.Bodega

Partial Public Class BdgParteTrabajoAgrup
    Inherits SimpleMnto

    ''' <summary>
    ''' Protected, non-constant text values for actions such as opening works, farms or articles,
    ''' changing an analysis state, generating works or analytics and duplicating; derived classes
    ''' can read or reassign them.
    ''' </summary>
    Protected cnABRIROBRASFINCASCAMPAÑA As String = "Abrir Obra Campaña"
    ''' <summary>
    ''' The trailing space is part of the value, so any comparison against this text has to include
    ''' it.
    ''' </summary>
    Protected cnABRIROBRASFINCAS As String = "Abrir Obra "
    Protected cnABRIRFINCAS As String = "Abrir Finca"
    Protected cnABRIRMAT As String = "Abrir Artículo"
    Protected cnCAMBIAR_ESTADO_ANALISIS As String = "Cambiar Estado Análisis"
    Protected cnGENERAR_TRABAJOS As String = "Generar Trabajos"
    Protected cnGENERAR_ANALITICA As String = "Generar Analítica"
    Protected cnGENERAR_TRABAJOS_ANALITICA As String = "Generar Trabajos / Analítica"
    Protected cnDUPLICAR_PARTE As String = "Duplicar Parte"

    ''' <summary>
    ''' WithEvents lets methods attach to this dialog's events with Handles clauses; those handlers
    ''' only fire for whatever instance the field currently holds.
    ''' </summary>
    Dim WithEvents MLotes As LoteStockableUserDialog

    Friend WithEvents cmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents pnlAnalisis As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvIDAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UlblDescAnalisis As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents grdVariables As Cyrinex.Expertis.Engine.UI.Grid
    Dim mLotesMaterialNeededData As NeededData
    Protected mndAnalisisLineaValor As NeededData
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SplObsVar As System.Windows.Forms.SplitContainer
    Friend WithEvents GrdObservatorios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents LblAnalisisActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescAnalisisSel As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblIDAnalisisSel As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblAnalisisSel As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SplMain As System.Windows.Forms.SplitContainer
    Friend WithEvents SplFincaLineas As System.Windows.Forms.SplitContainer
    Friend WithEvents ULblEstadoAnalisis As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtIDSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdChkAll1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdUnChkAll1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdChkAll As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdUnChkAll As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents BtnObservaciones As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ctxtNParteAgrupado As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Dim mListaValores As System.Data.DataTable

    ''' <summary>
    ''' Container for the components created in InitializeComponent; Dispose releases everything it
    ''' holds.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Starts False for every new form instance.
    ''' </summary>
    Dim mblnLotesDeleted As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields are Nothing until
    ''' it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, and components may be Nothing when
        ' no container was created, so both are checked.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called unconditionally and after the local cleanup, so the base form always releases its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
