' Keeps the amortization group grid tied to the default fiscal year for today. On load, it reads
' that year and then the number of auxiliary digits for that year. Both values are stored in
' protected fields that the grid handlers use later, so those handlers rely on LoadForm having run
' first. The year limits advanced searches on the seven account columns to auxiliary accounts. The
' digit count and the year are used to expand account codes as they are typed. Before a record is
' saved, each non-empty account is validated against the year.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero

Partial Public Class MntoGrupoAmortizacion

    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

  ''' <summary>
  ''' Fiscal year used to filter searches, expand account codes and validate accounts.
  ''' </summary>
  Protected MStrEjercicio As String
  ''' <summary>
  ''' Number of auxiliary digits for MStrEjercicio, so it must be read after that field is set.
  ''' </summary>
  Protected MIntDigitosAuxiliar As Integer

  Protected Overridable Sub LoadForm()
    MStrEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Date.Today)
    ' Depends on the year that the previous line obtained.
    MIntDigitosAuxiliar = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, MStrEjercicio)
  End Sub

#Region "Evento Load"
  Protected Overridable Sub MntoGrupoAmortizacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' In the designer, LoadForm is skipped and both fields keep their defaults.
    If Me.DesignMode Then Return
    LoadForm()
  End Sub
#End Region

#Region "Grid"
  Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    Select Case e.Column.Key
      Case "IDGrupoAmortiz"
        ' The group ID can be edited only while the grid row position is -1.
        e.Cancel = Me.Grid.Row <> -1
    End Select
  End Sub
  Protected Overridable Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
    Select Case e.Key
        ' Filtramos las cuentas por ejercicio y que sean auxiliares
      Case "CCFondoAmortiz", "CCGastoAmortiz", "CCFondoAmortizPlusvalia", "CCReservaRevaloriz", "CCGastoAmortizPlusvalia", "CCPerdidasInmov", "CCBeneficiosInmov"
        ' If the year is empty, only the auxiliary filter applies and accounts from any year
        ' match.
        If Me.MStrEjercicio.Length > 0 Then e.Filter.Add("IDEjercicio", FilterOperator.Equal, Me.MStrEjercicio)
        e.Filter.Add("Auxiliar", FilterOperator.Equal, True)

    End Select
  End Sub


  Protected Overridable Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord
    Dim objValidarCCI As New Cyrinex.Expertis.Application.ERP.CommonClasses.AltaPlanContable
    If (Length(Grid.GetValue("CCFondoAmortiz")) > 0) Then
      ' Or evaluates both sides, so every non-empty account is still validated after an earlier
      ' failure, and any single invalid account cancels the save.
      e.Cancel = e.Cancel Or Not objValidarCCI.ValidaCuentaContable(CStr(Grid.GetValue("CCFondoAmortiz")), Me.MStrEjercicio)
    End If
    If (Length(Grid.GetValue("CCGastoAmortiz")) > 0) Then
      e.Cancel = e.Cancel Or Not objValidarCCI.ValidaCuentaContable(CStr(Grid.GetValue("CCGastoAmortiz")), Me.MStrEjercicio)
    End If
    If (Length(Grid.GetValue("CCFondoAmortizPlusvalia")) > 0) Then
      e.Cancel = e.Cancel Or Not objValidarCCI.ValidaCuentaContable(CStr(Grid.GetValue("CCFondoAmortizPlusvalia")), Me.MStrEjercicio)
    End If
    If (Length(Grid.GetValue("CCReservaRevaloriz")) > 0) Then
      e.Cancel = e.Cancel Or Not objValidarCCI.ValidaCuentaContable(CStr(Grid.GetValue("CCReservaRevaloriz")), Me.MStrEjercicio)
    End If
    If (Length(Grid.GetValue("CCGastoAmortizPlusvalia")) > 0) Then
      e.Cancel = e.Cancel Or Not objValidarCCI.ValidaCuentaContable(CStr(Grid.GetValue("CCGastoAmortizPlusvalia")), Me.MStrEjercicio)
    End If
    If (Length(Grid.GetValue("CCPerdidasInmov")) > 0) Then
      e.Cancel = e.Cancel Or Not objValidarCCI.ValidaCuentaContable(CStr(Grid.GetValue("CCPerdidasInmov")), Me.MStrEjercicio)
    End If
    If (Length(Grid.GetValue("CCBeneficiosInmov")) > 0) Then
      e.Cancel = e.Cancel Or Not objValidarCCI.ValidaCuentaContable(CStr(Grid.GetValue("CCBeneficiosInmov")), Me.MStrEjercicio)
    End If
  End Sub

  Protected Overridable Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
    Select Case e.Column.Key
      Case "CCFondoAmortiz", "CCGastoAmortiz", "CCFondoAmortizPlusvalia", "CCReservaRevaloriz", "CCGastoAmortizPlusvalia", "CCPerdidasInmov", "CCBeneficiosInmov"
        ' Empty cells are left unchanged.
        If Len(Nz(e.Value, String.Empty)) > 0 Then
          e.Value = Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers.PuntoPorCero(CStr(e.Value), MIntDigitosAuxiliar, MStrEjercicio)
        End If
    End Select
  End Sub
#End Region

End Class
