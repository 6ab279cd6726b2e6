' Declares the designer-side part of an options form. It holds per-instance settings state and the
' control fields, builds the controls through InitializeComponent in the constructor, and releases
' the designer's component container on disposal. The option object, size values and font-style
' flags are set up as field initialisers, so they already hold their starting values before the
' constructor body runs. Because the control fields are WithEvents, handlers with Handles clauses
' attach to a control as soon as its field is assigned.
#Region "Imports"

Imports Cyrinex.Expertis.Engine.UI
Imports System.Drawing
Imports Cyrinex.Expertis.Engine.Global

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmOptions
  Inherits System.Windows.Forms.Form

#Region "Declarations"

  ''' <summary>
  ''' Created by the field initialiser when the form is constructed, so it is already non-Nothing
  ''' before InitializeComponent runs.
  ''' </summary>
  Dim MStOptions As New StActions
  Dim MCurrentDirectory As String
  Dim MBlnNoExisteConfig As Boolean
  ''' <summary>
  ''' Both start at 0, so any comparison against them before the first assignment sees a zero size.
  ''' </summary>
  Dim MIntAnchoPrev As Integer = 0
  Dim MIntAltoPrev As Integer = 0

  ''' <summary>
  ''' Each group holds four independent flags named after the Bold, Italic, Underline and Strikeout
  ''' members of System.Drawing.FontStyle; every flag starts False.
  ''' </summary>
  Dim MFontTitleBold As Boolean = False
  Dim MFontTitleItalic As Boolean = False
  Dim MFontTitleUnderLine As Boolean = False
  Dim MFontTitleStrikeout As Boolean = False

  Dim MFontMeetingBold As Boolean = False
  Dim MFontMeetingItalic As Boolean = False
  Dim MFontMeetingUnderLine As Boolean = False
  Dim MFontMeetingStrikeout As Boolean = False

  Dim MFontPieBold As Boolean = False
  Dim MFontPieItalic As Boolean = False
  Dim MFontPieUnderLine As Boolean = False
  Dim MFontPieStrikeout As Boolean = False

#End Region

#Region "Constructor"
  Public Sub New()

    ' Llamada necesaria para el diseñador.
    InitializeComponent()

    ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

  End Sub

  'Form reemplaza a Dispose para limpiar la lista de componentes.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      ' The check is needed because components stays Nothing when no container-held components
      ' exist. disposing is False on the finalizer path, where managed objects must not be
      ' touched.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      ' Placed in Finally so the base form is always disposed, even if disposing the container
      ' throws.
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

#End Region

#Region "Controls"

  ''' <summary>
  ''' A WithEvents field is Nothing until it is assigned. Assigning it wires up every method whose
  ''' Handles clause names it, and replacing it moves those handlers to the new control.
  ''' </summary>
  Friend WithEvents LblImgModePiePrin As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblImgPiePrin As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents TxtImgPiePrin As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents BtnImgPiePrin As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnImgBannerWelPreview As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnImgWelcomePreview As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnImgTaskImparPreview As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnImgTaskParPreview As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnImgPieSecPreview As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnImgPiePrinPreview As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnDelImgWel As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnDelImgTaskImpar As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnDelImgTaskPar As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnDelImgPieSec As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnDelImgPiePrin As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnDelImgBannerWel As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnWelBackColor As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents LblWelBColor As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblWelBackColor As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents BtnPieBackColor As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents LblPieBColor As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblPieBackColor As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents FrmContTasks As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents BtnDelImgCont As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnImgContPreview As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents LblImgCont As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents TxtImgSrcCont As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents BtnImgCont As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents CmbImgModeCont As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents LblImgModeCont As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblBackColorCont As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents BtnContColor As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents LblContColor As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents BtnDelImgNoCitas As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents BtnImgNoCitasPreview As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents LblImgNoCitas As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents TxtImgSrcNoCitas As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents BtnImgNoCitas As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents CmbImageModeNoCitas As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents LblImgModoNoCitas As Cyrinex.Expertis.Engine.UI.Label

#End Region

End Class
