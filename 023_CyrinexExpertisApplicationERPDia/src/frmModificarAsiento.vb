' Asks for an entry number, checks that it exists in the current fiscal year through the
' DiarioContable business filter, and hands its number, posting date and generation type back
' through read-only properties. Leaving the field runs an early existence check that only warns.
' The accept button repeats the lookup and fills the three results only when the matched entry's
' period is still open. The caller reads the properties after the form closes.
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmModificarAsiento

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' These three fields are set only by cmbAceptar_Click; closing through cancel leaves them as
    ''' they were, which is 0 and Nothing on a fresh form.
    ''' </summary>
    Dim mlngNAsiento As Long
    Dim mdatFechaApunteModificacion As Date
    Dim mlngTipoApunte As Long

    Public ReadOnly Property NAsiento()
        Get
            Return mlngNAsiento
        End Get
    End Property

    Public ReadOnly Property FechaApunteModificacion()
        Get
            Return mdatFechaApunteModificacion
        End Get
    End Property

    Public ReadOnly Property TipoApunte()
        Get
            Return mlngTipoApunte
        End Get
    End Property

    ''' <summary>
    ''' Restricts the advanced search to the current fiscal year, the same condition both lookups
    ''' below add to their filters.
    ''' </summary>
    Private Sub fwiNAsiento_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiNAsiento.SetPredefinedFilter
        e.Filter.Add("IDEjercicio", FilterOperator.Equal, DiarioContableGeneral.mstrEjercicioActual)
    End Sub

    Private Sub fwiNAsiento_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiNAsiento.Validated
        Dim fltFilter As Filter
        Dim dtFuncionalidad As DataTable

        ' Len gives an Integer that converts to Boolean, so an empty field (length 0) skips the
        ' lookup and any non-empty text runs it.
        If Len(fwiNAsiento.Text) Then
            fltFilter = New Filter
            fltFilter.Add(New NumberFilterItem("NAsiento", fwiNAsiento.Text))
            fltFilter.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
            dtFuncionalidad = (New Cyrinex.Expertis.Business.Financiero.DiarioContable).Filter(fltFilter, Nothing, Nothing)
            If dtFuncionalidad.Rows.Count = 0 Then
                ' This check only warns; the typed value stays in the field, and acceptance still
                ' depends on the lookup repeated in cmbAceptar_Click.
                ExpertisApp.GenerateMessage("El Número de Asiento introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cmbAceptar.Focus()
            End If
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Dim blnPerInicial As Boolean
        Dim dtFuncionalidad As DataTable
        Dim fltFilter As Filter

        If Length(fwiNAsiento.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducirse un número de asiento.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            fwiNAsiento.Focus()
            Exit Sub
        End If

        fltFilter = New Filter
        fltFilter.Add(New NumberFilterItem("NAsiento", fwiNAsiento.Text))
        fltFilter.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
        dtFuncionalidad = (New Cyrinex.Expertis.Business.Financiero.DiarioContable).Filter(fltFilter, Nothing, Nothing)
        If dtFuncionalidad.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("El Número de Asiento introducido no existe.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            cmbAceptar.Focus()
            Exit Sub
        End If

        ' Only the first matching row is checked. Appending String.Empty turns a DBNull closing
        ' month into an empty string, so an open period has length 0, while a value such as 12 has
        ' length 2 and is rejected.
        If Length(dtFuncionalidad.Rows(0).Item("MesCierre") & String.Empty) <> 0 Then
            blnPerInicial = False
            ExpertisApp.GenerateMessage("Algún apunte pertenece a un periodo ya cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            blnPerInicial = True
        End If

        If blnPerInicial = True Then
            mlngTipoApunte = dtFuncionalidad.Rows(0).Item("TipoGeneracion")
            mdatFechaApunteModificacion = dtFuncionalidad.Rows(0).Item("FechaApunte")
            mlngNAsiento = CLng(fwiNAsiento.Text)
        Else
            ' A rejected entry resets all three outputs to the same 0 and Nothing values that an
            ' untouched form exposes.
            mlngTipoApunte = 0
            mdatFechaApunteModificacion = Nothing
            mlngNAsiento = 0
        End If
        Me.Close()
    End Sub

End Class
End Namespace
