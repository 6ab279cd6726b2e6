' Declares a maintenance form built on the engine's SimpleMnto base, with a panel and labelled
' text boxes for a bank identifier, address, telephone and contact person. The constructor sets up
' the base before InitializeComponent builds the designer controls. Dispose releases the designer
' container and then hands off to the base. Option Compare Text makes string comparisons in this
' file ignore case.
Option Compare Text

#Region "Imports"

Imports System.Windows.Forms

Imports Cyrinex.Expertis.Business.Negocio.BancosPropios
Imports Cyrinex.Expertis.Business.Negocio.General
Imports Cyrinex.Expertis.Business.Negocio.Financiero
Imports Cyrinex.Expertis.Business.Negocio.ConfigCnt
Imports Cyrinex.Expertis.Business.Negocio.Empresa
Imports Cyrinex.Expertis.Business.Negocio.RemesasBancos.Remesas
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Launcher
Imports Cyrinex.Expertis.Business.Negocio.ContabilidadGeneral

#End Region

Partial Public Class MntoBancosPropios
  Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Managed components are released only when disposing is True, so the finalizer path leaves them
  ''' alone.
  ''' </summary>
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      ' The container can be Nothing when the designer added no components needing it.
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    ' The base call runs on both paths, so base resources are always freed.
    MyBase.Dispose(disposing)
  End Sub

  Private components As System.ComponentModel.IContainer

  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
  'Puede modificarse utilizando el Diseñador de Windows Forms. 
  'No lo modifique con el editor de código.
  Friend WithEvents PicFicha As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents fwiDescEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents lblfwiTelefono As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents fwiTelefono As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents lblfwiDomicilio As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents fwiDomicilio As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents lblfwiIdBancoPropio As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents fwiIdBancoPropio As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents lblfwiPersonaContacto As Cyrinex.Expertis.Engine.UI.Label
#End Region

  ''' <summary>
  ''' Until assigned, these hold their language defaults: Nothing, 0 and False.
  ''' </summary>
  Private mstrIDEjercicio As String
  Private mintDigitosAux As Integer
  Private mContabilidad As Boolean

End Class
