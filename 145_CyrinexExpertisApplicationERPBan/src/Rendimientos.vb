' Computes returns for the currently selected own-bank record over a date range and shows them in
' a grid. Both navigating to a record and clicking the calculate button go through Calcular, but
' only the button reports missing dates to the user.
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class Rendimientos

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " Código Generado por Conzentrate "

    Private Sub btnCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular.Click
        Calcular(True)
    End Sub

    Private Sub Calcular(Optional ByVal ShowErrMsg As Boolean = False)
        ' Runs only when both date boxes hold a value; otherwise the grid keeps whatever it showed
        ' before.
        If Not clbFechaDesde.Value Is DBNull.Value And Not clbFechaHasta.Value Is DBNull.Value Then

            Dim objDatosCalculo As New BancoPropioRendimiento.DatosCalcRend
            objDatosCalculo.FechaDesde = CType(clbFechaDesde.Value, Date)
            objDatosCalculo.FechaHasta = CType(clbFechaHasta.Value, Date)
            objDatosCalculo.IDBancoPropio = CStr(CurrentRow("IdBancoPropio"))

            ' The business task gets the two dates and the current row's IdBancoPropio, and the
            ' DataTable it returns replaces the grid's source.
            Me.grxRendimiento.DataSource = ExpertisApp.ExecuteTask(Of BancoPropioRendimiento.DatosCalcRend, System.Data.DataTable)(AddressOf BancoPropioRendimiento.CalcularRendimiento, objDatosCalculo)
        ElseIf ShowErrMsg Then
            ExpertisApp.GenerateMessage("Es obligatorio introduccir la fecha desde y la fecha hasta.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

    Private Sub Rendimientos_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        ' Called without the flag, so missing dates on navigation are silently ignored.
        Calcular()
    End Sub

End Class
