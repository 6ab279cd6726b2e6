' Form for editing the budget of a single accounting account, built on frmPresupuestoBase with the
' budget type fixed to per-account in the constructor. The caller sets IDCContable and
' DescCContable before the form loads. Load then shows them and enables the distribution controls
' according to a Parametro setting. The stored account restricts the grid's load filter, fills new
' grid rows and feeds the distribution task. Saving hands the grid's DataTable to
' ActualizarPresupuesto.
Option Compare Text
#Region "Imports"
Option Explicit On

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Financiero.PresupuestoAnaliticoCont
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
#End Region

#Region "Mantenimiento del Codigo"
#Const DEBUG_CODE = 0
#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmPresupuestoCuenta
  Inherits frmPresupuestoBase

#Region "Definición de Campos Privados"

  ''' <summary>
  ''' Account code, set only through IDCContable. It must be assigned before Load, since the grid
  ''' filter, the column default and distribution all read it.
  ''' </summary>
  Private mstrIDCContable As String
  Private mstrDescCContable As String

#End Region

#Region "Inicialización de Formulario"

  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()

    'Tipo de presupuesto
    mintTipoPresupuesto = enumTipoPresup.PresupByCuenta
  End Sub

#End Region

#Region "Propiedades Publicas"

  Public WriteOnly Property IDCContable() As String
    Set(ByVal Value As String)
      mstrIDCContable = Value
    End Set
  End Property
  Public WriteOnly Property DescCContable() As String
    Set(ByVal Value As String)
      mstrDescCContable = Value
    End Set
  End Property

#End Region

#Region "Métodos Específicos"

  ''' <summary>
  ''' Nothing runs in the designer. At run time the account fields are filled, and the amount,
  ''' cost-centre and Distribuir controls are enabled only when Parametro.CAnaliticPredet is True.
  ''' </summary>
  Private Sub frmPresupuestoCuenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles MyBase.Load
    If Not Me.DesignMode Then
      fwiCuenta.Text = mstrIDCContable
      Me.lblcfwiCuenta.Text = mstrDescCContable
      Dim oParametro As New Parametro
      Dim mbooCAnalitica As Boolean = oParametro.CAnaliticPredet
      oParametro = Nothing
      FwiImporte.Enabled = mbooCAnalitica
      fwiCentroGestion.Enabled = mbooCAnalitica
      cmdDistribuir.Enabled = mbooCAnalitica
    End If
  End Sub

  ''' <summary>
  ''' Keeps every filter condition from the base form and adds the account code, so the grid loads
  ''' only this account's budget rows.
  ''' </summary>
  Protected Overrides Function EstablecerFiltroCargaGrid() As Filter
    Dim oFil As Filter = MyBase.EstablecerFiltroCargaGrid()
    oFil.Add(New StringFilterItem("IdCContable", Me.mstrIDCContable))
    EstablecerFiltroCargaGrid = oFil
  End Function

  Protected Overrides Sub ConfigurarGrid()
    MyBase.ConfigurarGrid()
    With jngPresupuesto
      ' Rows added in the grid get this form's account code without the user typing it.
      .Columns("IdCContable").DefaultValue = mstrIDCContable
    End With
  End Sub

  Private Sub AccionDistribuir()
    Dim strConfirm As String
    Dim intButtons As MessageBoxButtons
    Dim intIcon As MessageBoxIcon
    strConfirm = ("Se va a eliminar la distribución existente y se va a generar de nuevo.|¿Desea continuar?")
    intButtons = MessageBoxButtons.YesNo
    intIcon = MessageBoxIcon.Question
    ' The distribution is only regenerated when the user answers Yes. Finally restores the cursor
    ' even if the task or the CDbl conversion of the amount throws; on success the grid is
    ' reloaded so the new rows appear.
    If ExpertisApp.GenerateMessage(strConfirm, intButtons, intIcon, vbNewLine) = Windows.Forms.DialogResult.Yes Then
      Me.Cursor = Cursors.WaitCursor
      Try
        Dim oData As New DataDistribuirPresupuesto(CType(jngPresupuesto.DataSource, DataTable), mstrIDEjercicio, Me.mstrIDCContable, fwiCentroGestion.Text, CDbl(FwiImporte.Text))
        ExpertisApp.ExecuteTask(Of DataDistribuirPresupuesto)(AddressOf DistribuirPresupuestoPorCentroGestion, oData)
        'Recargamos los datos
        Me.LoadGrid()
      Finally
        Me.Cursor = Cursors.Default
      End Try
    End If
  End Sub

  Protected Overrides Sub ActualizarPresupuesto()
    Dim oData As New DataActualizarPresupuesto(enumTipoPresup.PresupByCuenta, CType(jngPresupuesto.DataSource, DataTable), Me.fwiEjercicio.Text, Me.fwiCuenta.Text)
    ExpertisApp.ExecuteTask(Of DataActualizarPresupuesto)(AddressOf PresupuestoAnaliticoCont.ActualizarPresupuesto, oData)
  End Sub

#End Region

#Region "Eventos de los Controles"

  Private Sub jngPresupuesto_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngPresupuesto.SelectionChanged
    With jngPresupuesto
      ' The cost-centre description is shown only when there are rows, no load is in progress
      ' (mblnCargandoDatos) and a real row is current (Row is not -1). Otherwise it is hidden and
      ' cleared.
      If Not .DataSource Is Nothing AndAlso .DataSource.Rows.Count > 0 AndAlso Not mblnCargandoDatos AndAlso .Row <> -1 Then
        Me.FwiDescCCoste.Visible = True
        Me.FwiDescCCoste.Text = .Value("DescCentroCoste") & String.Empty
      Else
        Me.FwiDescCCoste.Visible = False
        Me.FwiDescCCoste.Text = String.Empty
      End If
    End With
  End Sub

  Private Sub cmdDistribuir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDistribuir.Click
    AccionDistribuir()
  End Sub

#End Region

End Class
End Namespace
