' Dialog that lets the user pick an IVA listing or IVA books and turns that choice into report
' settings for the caller. The caller sets Lineas and FormOrigen before showing it, because Load
' reads Lineas to hide the books option and the caption built on OK depends on FormOrigen.
' Accepting stores the choice in TipoInfIVA, TipoIVA, Resumen, CaptionInforme and TipoInforme,
' then closes with DialogResult.OK so the caller can read those read-only properties. The summary
' and IVA-type filter belong to the listing option only, and they are cleared and disabled when it
' is unchecked.
Imports Cyrinex.Expertis.Engine.UI

Public Class frmInforme
  Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Types definitions "

  Public Enum TipoInformeIVA
    Lista
    Libros
  End Enum

  Public Enum FormularioOrigen
    IVACompra
    IVACompraIntracom
    IVAVentaIntracom
    IVACompraLineaIntracom
    IVACompraLineas
  End Enum

#End Region

#Region " Private members "

  Private mTipoInfIVA As TipoInformeIVA
  Private mLineas As Boolean
  Private mIntracom As Boolean
  Private mFormOrigen As FormularioOrigen
  Private mTipoIVA As String
  Private mCaptionInforme As String
  Private mResumen As Boolean
  Private mTipoInforme As String

#End Region

  Public Sub New()
    InitializeComponent()
  End Sub

#Region " Properties "

  Public ReadOnly Property TipoInfIVA() As TipoInformeIVA
    Get
      Return Me.mTipoInfIVA
    End Get
  End Property

  Public Property Lineas() As Boolean
    Get
      Return mLineas
    End Get
    Set(ByVal Value As Boolean)
      mLineas = Value
    End Set
  End Property

  Public Property Intracom() As Boolean
    Get
      Return mIntracom
    End Get
    Set(ByVal Value As Boolean)
      mIntracom = Value
    End Set
  End Property

  Public Property FormOrigen() As FormularioOrigen
    Get
      Return mFormOrigen
    End Get
    Set(ByVal Value As FormularioOrigen)
      mFormOrigen = Value
    End Set
  End Property

  Public ReadOnly Property TipoIVA() As String
    Get
      Return mTipoIVA
    End Get
  End Property

  Public ReadOnly Property CaptionInforme() As String
    Get
      Return mCaptionInforme
    End Get
  End Property

  Public ReadOnly Property Resumen() As Boolean
    Get
      Return mResumen
    End Get
  End Property

  Public ReadOnly Property TipoInforme() As String
    Get
      Return mTipoInforme
    End Get
  End Property

#End Region

#Region " Form "

  Private Sub frmInforme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      ' With Lineas set, the books option is hidden, so only the listing can be chosen.
      If mLineas Then
        optLibrosIVA.Visible = False
      End If

      ' Start on the listing so that one option is selected when the dialog opens.
      optListTiposIVA.Checked = True
    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
  End Sub

#End Region

#Region " Control's events "

  Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
    Try
      If optListTiposIVA.Checked Then
        mResumen = Me.fwiResumen.Checked
        Me.mTipoInfIVA = TipoInformeIVA.Lista
        ' An empty filter leaves TipoIVA at its previous value, which is Nothing on a fresh
        ' dialog.
        If Me.fwiTipoIva.TextLength > 0 Then
          mTipoIVA = Me.fwiTipoIva.Text
        End If
      ElseIf optLibrosIVA.Checked Then
        ' With Lineas set, TipoInfIVA keeps its earlier value and does not become Libros, which
        ' matches the books option being hidden in Load.
        If Not mLineas Then
          Me.mTipoInfIVA = TipoInformeIVA.Libros
        End If
      End If

      ' Built after the choice is stored, because GetReportCaption also sets TipoInforme, which
      ' the caller reads once the dialog returns OK.
      mCaptionInforme = GetReportCaption()

      Me.DialogResult = DialogResult.OK

    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
  End Sub

  Private Sub optListTiposIVA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optListTiposIVA.CheckedChanged
    If optListTiposIVA.Checked Then
      fwiResumen.Enabled = True
      fwiTipoIva.Enabled = True
    Else
      ' Clearing the summary here means GetReportCaption only appends " Resumido" when the listing
      ' is chosen.
      If fwiResumen.Checked Then
        fwiResumen.Checked = False
      End If
      If fwiTipoIva.TextLength > 0 Then
        fwiTipoIva.Value = Nothing
      End If
      fwiResumen.Enabled = False
      fwiTipoIva.Enabled = False
    End If
  End Sub

#End Region

#Region " Helper functions "

  ''' <summary>
  ''' Builds the base text from the chosen option, then adds the purchase or sale wording and any
  ''' intra-community wording from FormOrigen, then the summary suffix. For example, books with
  ''' IVACompraIntracom gives "Libro de IVA Soportado Intracomunitario" and sets TipoInforme to
  ''' "Intracomunitario".
  ''' </summary>
  Private Function GetReportCaption() As String
    Try
      Dim caption As String
      ' TipoInforme stays "Normal" unless FormOrigen is one of the intra-community cases below.
      mTipoInforme = "Normal"
      If optListTiposIVA.Checked Then
        caption = "Listado de IVA"
      ElseIf optLibrosIVA.Checked Then
        caption = "Libro de IVA"
      End If
      Select Case mFormOrigen
        Case FormularioOrigen.IVACompra, FormularioOrigen.IVACompraLineas
          caption &= " Soportado"
        Case FormularioOrigen.IVACompraIntracom, FormularioOrigen.IVACompraLineaIntracom
          caption &= " Soportado"
          caption &= " Intracomunitario"
          mTipoInforme = "Intracomunitario"
        Case FormularioOrigen.IVAVentaIntracom
          caption &= " Repercutido"
          caption &= " Intracomunitario"
          mTipoInforme = "Intracomunitario"
      End Select

      If fwiResumen.Checked Then
        caption &= " Resumido"
      End If

      Return caption
    Catch ex As System.Exception
      MessageBox.Show(ex.Message)
    End Try
  End Function

#End Region

End Class
