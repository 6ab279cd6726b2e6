' Declares, inside the region the Windows Forms Designer maintains, part of the WithEvents control
' fields of the MntoObras form, a SimpleMnto subclass: Grid and UITabPage fields suffixed Prev and
' Control, plus the radio button, panel, label and text boxes named for Control. Option Compare
' Text makes the =, <, > and Like string comparisons written in this file ignore case, and it
' affects only this file.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAConfig.Resources
Imports Cyrinex.Expertis.Engine.DO
Imports Cyrinex.Expertis.Engine.BL
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.SEPA
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BO
Imports Cyrinex.Expertis.Engine.BP

Imports Cyrinex.Expertis.Application.GlobalActionsOffice

Imports Cyrinex.Expertis.Application.ERP.Obras.BaseClass
Imports Cyrinex.Expertis.Application.ERP.Obras.Enums

Partial Public Class MntoObras
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


#Region " Windows Form Designer generated code "
    ' Es llamado por el Diseñador de Windows Forms.
    ' No lo modifique con el editor de código.
    Public WithEvents GridCentrosPrev As Cyrinex.Expertis.Engine.UI.Grid

    ''' <summary>
    ''' Because these fields are WithEvents, Handles clauses elsewhere in the partial class can
    ''' attach to these controls, and assigning a new instance to a field moves those handlers to
    ''' the new instance.
    ''' </summary>
    Public WithEvents TabPageGastosPrev As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridGastosPrev As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageVariosPrev As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridVariosPrev As Cyrinex.Expertis.Engine.UI.Grid

    Public WithEvents rbtControlObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents pnlVerControl As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtDescTrabajoControl As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTrabajoControl As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTrabajoControl As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' Because this field is named TabControl, an unqualified TabControl inside this class resolves
    ''' to this Tab instance, not to any type of that name.
    ''' </summary>
    Public WithEvents TabControl As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents TabPageMaterialesControl As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridMaterialControl As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageModControl As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridMODControl As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageCentrosControl As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridCentroControl As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageGastosControl As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridGastosControl As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TabPageVariosControl As Janus.Windows.UI.Tab.UITabPage

#End Region

End Class
