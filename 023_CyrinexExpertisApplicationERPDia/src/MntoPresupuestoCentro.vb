' A cost-centre budget form built on a shared budget base form. Clicking a Presupuesto cell stores
' that row's centre id and description, then calls AbrirPresupuesto, but only once a fiscal year
' is entered. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class MntoPresupuestoCentro
    Inherits MntoPresupuestoBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        mintTipoPresupuesto = enumTipoPresup.PresupuestoCentro

        HideAdditionalPanel = True
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        Dim objCol As Janus.Windows.GridEX.GridEXColumn
        objCol = Grid.ColumnFromPoint

        ' Clicks on headers or empty grid area are ignored.
        If Not objCol Is Nothing AndAlso Grid.HitTest = Janus.Windows.GridEX.GridArea.Cell Then
            Select Case objCol.Key
                Case "Presupuesto"
                    ' Concatenating with String.Empty turns Nothing into an empty string, so a
                    ' missing year also raises the warning.
                    If String.Concat(FwiEjercicio.Text, String.Empty) <> String.Empty Then
                        ' Both fields are set before AbrirPresupuesto runs.
                        mstrIDCentro = CStr(Grid.Value(Grid.Columns("IdCentroCoste").Index))
                        mstrDescrCentro = CStr(Grid.Value(Grid.Columns("DescCentroCoste").Index))
                        AbrirPresupuesto()
                    Else
                        ExpertisApp.GenerateMessage("Debe introducir el Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
            End Select
        End If
    End Sub
End Class
End Namespace
