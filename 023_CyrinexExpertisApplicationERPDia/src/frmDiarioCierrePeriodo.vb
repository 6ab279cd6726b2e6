' Lets the user either close the next accounting period of the current fiscal year or undo the
' last closed one. On load, the form reads the year's record to show the last closed month and its
' description. It then fills the period picker with the year's periods after that month, or with
' all of them if none is closed yet. The accept button packs the year and a month into a data
' object, runs the close or undo business task, and then closes the form.
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmDiarioCierrePeriodo
    Inherits FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Sub frmDiarioCierrePeriodo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objControlador As New EjercicioContable
        Dim dtHistorico As DataTable
        ' Acts as a three-state marker: -2 means no record was found for the year, -1 means a
        ' record exists but no month is closed yet, and any other value is the last closed month.
        Dim UltimoMesCerrado As Long = -2
        dtHistorico = objControlador.SelOnPrimaryKey(DiarioContableGeneral.mstrEjercicioActual)

        If dtHistorico.Rows.Count > 0 Then
            Me.fwiUltimoMesCerrado.Text = Nz(dtHistorico.Rows(0).Item("UltimoMesCerrado"), String.Empty)
            Me.FwiNoCierrePeriodo.Text = Nz(dtHistorico.Rows(0).Item("UltimoMesCerrado"), String.Empty)

            ' Appending an empty string turns a null field into text so its length can be tested,
            ' and a non-zero length counts as true.
            If Length(dtHistorico.Rows(0).Item("UltimoMesCerrado") & String.Empty) Then
                Dim objHistorico As New Cierre
                Dim dtPeriodo As DataTable = objHistorico.SelOnPrimaryKey(DiarioContableGeneral.mstrEjercicioActual, dtHistorico.Rows(0).Item("UltimoMesCerrado") & String.Empty)

                If dtPeriodo.Rows.Count > 0 Then
                    Me.lblcfwiUltimoMesCerrado.Text = Nz(dtPeriodo.Rows(0).Item("DescMesCierre"), String.Empty)
                    Me.lblcFwiNoCierrePeriodo.Text = Nz(dtPeriodo.Rows(0).Item("DescMesCierre"), String.Empty)
                End If
                ' The field is converted implicitly to Long, which needs a numeric value here.
                UltimoMesCerrado = dtHistorico.Rows(0).Item("UltimoMesCerrado")
            Else
                UltimoMesCerrado = -1
            End If
        End If

        ' When the year's record is missing, the picker is left without a data source.
        If UltimoMesCerrado <> -2 Then
            Dim filtro1 As New Filter
            filtro1.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
            If UltimoMesCerrado <> -1 Then
                ' For example, if the last closed month is 3, only periods with IDMesCierre
                ' greater than 3 are offered.
                filtro1.Add(New NumberFilterItem("IDMesCierre", FilterOperator.Greater, UltimoMesCerrado))
            End If
            Dim objControlador2 As New Cierre
            fwiCierrePeriodo.DataSource = objControlador2.Filter(filtro1)
        End If

    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        If Me.optCerrar.Checked Then
            'Comprobar si el periodo fuera valido
            If Len(Me.fwiCierrePeriodo.Value) = 0 Then
                ExpertisApp.GenerateMessage("Introduzca el periodo que desea cerrar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.fwiCierrePeriodo.Focus()
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' The closing task receives the current fiscal year and the period chosen in the
            ' picker.
            Dim objCierrePeriodo As New Global.Cyrinex.Expertis.Business.Financiero.DiarioContable.DataCierrePeriodo(DiarioContableGeneral.mstrEjercicioActual, Me.fwiCierrePeriodo.Value)
            ExpertisApp.ExecuteTask(Of Global.Cyrinex.Expertis.Business.Financiero.DiarioContable.DataCierrePeriodo)(AddressOf Global.Cyrinex.Expertis.Business.Financiero.DiarioContable.CierrePeriodo, objCierrePeriodo)
            Me.Cursor = Cursors.Default
            Me.Close()
        ElseIf Me.optNoCerrar.Checked Then
            'Comprobar si el periodo fuera valido
            If Len(Me.fwiUltimoMesCerrado.Text) = 0 Then
                ExpertisApp.GenerateMessage("No existe un cierre de periodo para deshacer.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Undoing works on the last closed month shown on the form, which was filled in during
            ' load.
            Dim objCierrePeriodo As New Global.Cyrinex.Expertis.Business.Financiero.DiarioContable.DataCierrePeriodo(DiarioContableGeneral.mstrEjercicioActual, Me.fwiUltimoMesCerrado.Text)
            ExpertisApp.ExecuteTask(Of Global.Cyrinex.Expertis.Business.Financiero.DiarioContable.DataCierrePeriodo)(AddressOf Global.Cyrinex.Expertis.Business.Financiero.DiarioContable.DeshacerCierrePeriodo, objCierrePeriodo)
            Me.Cursor = Cursors.Default
            Me.Close()
        End If
    End Sub

End Class
End Namespace
