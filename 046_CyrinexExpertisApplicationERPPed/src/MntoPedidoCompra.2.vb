' Declares the controls of the MntoPedidoCompra screen as public WithEvents fields: frames, group
' boxes, labels, underline labels, search boxes, text boxes and numeric text boxes. No logic runs
' here. Each field is Nothing until something assigns it. Because the fields are WithEvents, any
' handler bound with a Handles clause follows whichever control instance the field holds at the
' time.
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.Disponibilidad
Imports Cyrinex.Expertis.Application.ERP.GDProgramas
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE
Imports System.Math
Imports Janus.Windows.CalendarCombo
Imports Janus.Windows.GridEX
Imports Janus.Windows.Common
Imports Janus.Windows.UI
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.EditControls
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine

Partial Public Class MntoPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Properties "

''' <summary>
''' Frames are declared in the same list as the controls. The order of field declarations carries no
''' layout or parent-child meaning by itself.
''' </summary>
Public WithEvents WLFrame5 As Cyrinex.Expertis.Engine.UI.Frame
Public WithEvents ULblCentroCoste As Cyrinex.Expertis.Engine.UI.UnderLineLabel
''' <summary>
''' Assigning a different AdvSearch instance to one of these fields detaches Handles-bound handlers
''' from the old control and attaches them to the new one. Reassign these fields only on purpose.
''' </summary>
Public WithEvents AdvCentroCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents lblFwiIDDiaPago As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents FwiIDDiaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
Public WithEvents lblfwiCondPago As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents fwiCondPago As Cyrinex.Expertis.Engine.UI.AdvSearch
Public WithEvents lblfwiFormaPago As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents fwiFormaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
Public WithEvents lblfwiIdMoneda As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents fwiIdMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
Public WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
Public WithEvents fwiDescMonedaA As Cyrinex.Expertis.Engine.UI.TextBox
Public WithEvents fwiDescMonedaB As Cyrinex.Expertis.Engine.UI.TextBox
''' <summary>
''' The A and B fields are separate controls. Nothing in these declarations links their values, so
''' any pairing between them depends on code that reads or writes both.
''' </summary>
Public WithEvents FwImpPedidoA As Cyrinex.Expertis.Engine.UI.NumericTextBox
Public WithEvents FwImpPedidoB As Cyrinex.Expertis.Engine.UI.NumericTextBox
Public WithEvents lblfwiCambioA As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents fwiCambioA As Cyrinex.Expertis.Engine.UI.NumericTextBox
Public WithEvents lblfwiCambioB As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents fwiCambioB As Cyrinex.Expertis.Engine.UI.NumericTextBox
Public WithEvents WLFrame6 As Cyrinex.Expertis.Engine.UI.Frame
Public WithEvents lblfwiCondicionEnvio As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents fwiCondicionEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
Public WithEvents lblfwiFormaEnvio As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents fwiFormaEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
Public WithEvents LblImpIva As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents NtbImpIva As Cyrinex.Expertis.Engine.UI.NumericTextBox
Public WithEvents LblImpLineas As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents NtbImpLineas As Cyrinex.Expertis.Engine.UI.NumericTextBox
Public WithEvents LblImporteTotal As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents NtbImporteTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
Public WithEvents FrmResEcon As Cyrinex.Expertis.Engine.UI.Frame
''' <summary>
''' UiGroupBox1 and LineDescuentos are typed as the Janus UIGroupBox directly instead of an Engine
''' UI wrapper, so code that uses them works against the Janus API.
''' </summary>
Public WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
Public WithEvents LineDescuentos As Janus.Windows.EditControls.UIGroupBox
Public WithEvents LblImpTotal As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents LblPorcenRecFinan As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents LblPorcenDtoAlb As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents LblPorcenProntoPago As Cyrinex.Expertis.Engine.UI.Label
Public WithEvents LblDtoAlb As Cyrinex.Expertis.Engine.UI.Label
''' <summary>
''' Every field is Public, so any code holding a reference to the form can read or replace these
''' controls, not only the class itself.
''' </summary>
Public WithEvents fwiDto As Cyrinex.Expertis.Engine.UI.NumericTextBox

#End Region

End Class
