' Form for maintaining budgets by grouping. The constructor fixes the budget type and hides the
' additional panel. Clicking a grid cell in the Presupuesto column copies that row's grouping id
' and description into inherited fields, then calls AbrirPresupuesto. The fiscal year box must
' hold text first; otherwise a warning is shown and nothing opens. Text comparison makes the
' column-key match case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class MntoPresupuestoAgrupacion
    Inherits MntoPresupuestoBase

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mintTipoPresupuesto = CType(2, enumTipoPresup)
        HideAdditionalPanel = True

    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim Column As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint()
        Dim SelectedRow As Janus.Windows.GridEX.GridArea
        Dim key As String
        If Not Column Is Nothing Then
            ' Only clicks that land on a data cell go on; clicks on headers or blank grid areas
            ' are ignored.
            SelectedRow = Grid.HitTest()
            If SelectedRow = Janus.Windows.GridEX.GridArea.Cell Then
                key = Column.Key
                Select Case key
                    Case "Presupuesto"
                        ' Appending String.Empty makes a Nothing text compare as empty, so a blank
                        ' Ejercicio reaches the warning below.
                        If Len(Me.FwiEjercicio.Text & String.Empty) > 0 Then
                            If Me.FwiEjercicio.Text & String.Empty <> String.Empty Then
                                'Comprobar que el campo Ejercicio no esta vacio
                                mstrIDAgrupacion = Grid.Value(Grid.Columns("IdAgrupacion").Index)
                                mstrDescAgrupacion = Grid.Value(Grid.Columns("DescAgrupacion").Index)
                                AbrirPresupuesto()
                            End If
                        Else
                            ExpertisApp.GenerateMessage("Debe introducir el Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                End Select
            End If
        End If
    End Sub
End Class
End Namespace
