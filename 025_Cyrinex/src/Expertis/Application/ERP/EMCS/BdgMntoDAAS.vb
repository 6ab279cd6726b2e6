' Declares the controls and state fields of BdgMntoDAAS, a partial class built on SimpleMnto; this
' part holds no methods, so behaviour comes from the base class and the class's other partial
' parts that use these fields. Option Compare Text makes =, <>, Like and similar string
' comparisons written in this file case-insensitive, using the system locale's text sort order
' instead of binary order. The setting applies per source file, so it has no effect on comparisons
' written in the other partial parts.
Option Compare Text

Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of this partial class handle these controls' events through a
    ''' Handles clause, and reassigning one of these fields moves those handlers to the new
    ''' instance. Friend makes every control reachable from anywhere in the same assembly, not just
    ''' from this class.
    ''' </summary>
    Friend WithEvents pnlLin As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents UiTabDaaAlbaranes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabDaaLineas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrmCEELugarEntrega As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmCEEDestinatario As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblTipoInformacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblLenguaDatos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSYNOLORDestinatario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSYNOLORDestinatario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDestDestinatario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDestinatario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtCodigoPostalDestinatario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCodigoPostalDestinatario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDireccionDestinatario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDireccionDestinatario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtPoblacionDestinatario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPoblacionDestinatario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDCAE As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblRazonSocial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtIDDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCodigoPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCodigoPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDuracionTransporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOrganizacionTransporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoGarante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UITbControlCEE As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents LblDireccionLugarEntrega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSYNOLORLugarEntrega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoExpedidorDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCodigoTipoDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigoCancelacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCodigoAduanaExportacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoDestino As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDescModoTransporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescMotivoCancelacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FechaAnalisisPerExc As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaAnalisisPerExc As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumeroSecuenciaPerExc As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumeroSecuenciaPerExc As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label32 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigoPostalInterno As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label38 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label39 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label40 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDPaisOrganismoExento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label29 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoOrganismo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTipoOrganismo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDestinatarioNIF As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDestinatarioNIF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPoblacionDestinatarioInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCodPostalDestinatario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label18 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDireccionDestinatarioInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtNombreDestinatario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label19 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label20 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDestinatarioSynolor As Cyrinex.Expertis.Engine.UI.TextBox

    ''' <summary>
    ''' Dim at class level makes these three fields Private, so only code in BdgMntoDAAS and its
    ''' partial parts can reach them. None has an initializer, so the DataTable and String start as
    ''' Nothing and the Boolean starts as False until code assigns them.
    ''' </summary>
    Dim mdttDatos As DataTable
    Dim MBlnRegistro0 As Boolean
    Dim CN_GuidCEEString As String

    ''' <summary>
    ''' Protected, unlike the Dim fields above, so classes derived from BdgMntoDAAS can read or
    ''' replace these tables. Both start as Nothing, and code that reads their rows must first check
    ''' that one has been assigned.
    ''' </summary>
    Protected mdtResultadoRecepInterno As DataTable
    Protected mdtResultadoRecepIntra As DataTable

    ''' <summary>
    ''' A Protected instance field rather than a Const, so it has no value until it is set at run
    ''' time. Any comparison with it in this file is case-insensitive because of Option Compare
    ''' Text.
    ''' </summary>
    Protected cnPROGRAM_ALIAS_DAA_RECEPCION As String

    ''' <summary>
    ''' These thirteen Protected String fields have no initializers, so each one is Nothing until
    ''' something assigns it. Because they are fields and not Const, derived classes can give them
    ''' values or change them at run time. The ENVIAR, CANCELACION, CAMBIO_DESTINO and CONFIGURACION
    ''' names each come in separate INTERNO and INTRACOMUNITARIO fields, so a change to one variant
    ''' does not alter its pair.
    ''' </summary>
    Protected cn_SYNOLOR_EXPEDIDOR As String
    Protected cn_ENVIAR_DAA_INTERNO As String
    Protected cn_ENVIAR_CANCELACION_DAA_INTERNO As String
    Protected cn_ENVIAR_CAMBIO_DESTINO_DAA_INTERNO As String
    Protected cn_ENVIAR_DAA_INTRACOMUNITARIO As String
    Protected cn_ENVIAR_CANCELACION_DAA_INTRACOMUNITARIO As String
    Protected cn_ENVIAR_CAMBIO_DESTINO_DAA_INTRACOMUNITARIO As String
    Protected cn_ENVIAR_PERDIDAS_EXCESOS_DAA_INTRACOMUNITARIO As String
    Protected cn_CONFIGURACION_DAA_PREDETERMINADO_INTERNO As String
    Protected cn_CONFIGURACION_DAA_PREDETERMINADO_INTRACOMUNITARIO As String
    Protected cn_DESVINCULAR_DAA_ORIGENES As String
    Protected cn_CERTIFICAR_RECEPCION As String
    Protected cn_VINCULAR_ALBARAN As String

End Class
End Namespace
