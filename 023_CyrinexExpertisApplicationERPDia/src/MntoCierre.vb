' Maintains the closing periods of one exercise in a grid form. On load it reads IdEjercicio from
' the form parameters, filters the grid to that exercise and puts it in the caption. The accept
' button then validates a period count and runs the business task that creates the closing
' periods. It finally reloads that exercise's rows, ordered by Secuencia, into the grid.
Option Compare Text
Option Explicit On 

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

Public Class MntoCierre
    Inherits GridMnto
    ''' <summary>
    ''' Set only during Load; while it is empty the accept button does nothing.
    ''' </summary>
    Private mstrIdEjercicio As String

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region

    Private Sub MntoCierre_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            If Not Me.Params Is Nothing Then
                ' Concatenating String.Empty turns a Nothing parameter into an empty string, so
                ' the Length checks below work.
                mstrIdEjercicio = Me.Params("IdEjercicio") & String.Empty

                If Length(mstrIdEjercicio) > 0 Then
                    Dim filtro As New Filter
                    filtro.Add(New StringFilterItem("IDEjercicio", mstrIdEjercicio))

                    Grid.Filter = filtro
                End If

                Text = "Cierre del Ejercicio " & mstrIdEjercicio & ""
            End If
        End If
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        If (Length(mstrIdEjercicio) > 0 AndAlso Length(txtPeriodos.Text) > 0) Then
            ' The text is compared as a number. "0.5" is rejected, while "3.7" passes and is
            ' truncated to 3 by Fix.
            If IsNumeric(txtPeriodos.Text) AndAlso (txtPeriodos.Text >= 1 And txtPeriodos.Text <= 12) Then
                Dim NumPeriodos As Int32 = Fix(txtPeriodos.Text)

                txtPeriodos.Text = NumPeriodos

                Dim dataCierre As New Cierre.DataCrearPeriodosCierre(mstrIdEjercicio, NumPeriodos)
                ' The task runs before the reload, so the new periods are in the table that is
                ' read back.
                ExpertisApp.ExecuteTask(Of Cierre.DataCrearPeriodosCierre)(AddressOf Cierre.CrearPeriodosCierreEjercicio, dataCierre)

                'Rellenamos el Grid
                Dim filtro As New Filter
                filtro.Add(New StringFilterItem("IDEjercicio", mstrIdEjercicio))
                Dim c As New Cierre
                Dim dt As DataTable = c.Filter(filtro, "Secuencia ASC", Nothing)
                ' When no rows come back, the grid and the typed value are left as they were.
                If dt.Rows.Count > 0 Then
                    Me.Grid.DataSource = dt
                    Me.Grid.ReQuery()

                    txtPeriodos.Text = String.Empty
                End If
            Else
                ExpertisApp.GenerateMessage("El número de partes debe estar comprendido entre (1-12).", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
End Class

End Namespace
