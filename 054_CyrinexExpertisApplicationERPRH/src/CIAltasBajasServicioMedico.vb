' Lists the Altas and Bajas records for one chosen year and month, on two tabbed grids. On load it
' fills the year, month and cboDiscapacidad combos, adds a row action to each grid, sets default
' filter values and makes GridAltas the primary object. Before each query, the handler requires a
' year and a month and adds the company filter and an optional Estadistica filter. It then picks
' start-date or leave-date fields by the selected tab and makes that tab's grid the primary
' object. Clearing the filter restores the same defaults.
Option Compare Text
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel

Public Class CIAltasBajasServicioMedico
    Inherits CIMntoBase

    Private Sub CIAltasBajasServicioMedico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            CommonMembers.RellenarComboAños(Me.cboAño)

            LoadEnums()
            LoadGridActions()
            InitFilterCriteria()

            ' GridAltas is only the starting primary object; QueryExecuting switches it to match
            ' the selected tab.
            SetCIPrimaryObject(GridAltas, False)
        End If
    End Sub

    Private Sub LoadEnums()
        Me.cboDiscapacidad.DataSource = New EnumData("enumBoolean")
        Me.cboMes.DataSource = General.GetMesesAño
    End Sub

    Private Sub InitFilterCriteria()
        Me.cboAño.Value = Year(Date.Today)
        Me.cboMes.Value = DatePart(DateInterval.Month, Date.Today)
        ' 2 is the value QueryExecuting treats as adding no Estadistica filter.
        Me.cboDiscapacidad.Value = 2
        Me.advIdEmpresa.Value = DBNull.Value
        Me.advIdEmpresa.Text = String.Empty
    End Sub

    Private Sub LoadGridActions()
        Me.GridAltas.Actions.Add("Abrir Ficha Trabajador", AddressOf AbrirFichaTrabajadorAltas, ExpertisApp.GetIcon("businessman.ico", Nothing))
        Me.GridBajas.Actions.Add("Abrir Ficha Trabajador", AddressOf AbrirFichaTrabajadorBajas, ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub AbrirFichaTrabajadorAltas()
        ' Each grid has its own handler so the shared opener receives IDOperario from that grid's
        ' current row.
        AbrirFichaTrabajador(CStr(Me.GridAltas("IDOperario")))
    End Sub

    Private Sub AbrirFichaTrabajadorBajas()
        AbrirFichaTrabajador(CStr(Me.GridBajas("IDOperario")))
    End Sub

    Private Sub AbrirFichaTrabajador(ByVal IDOperario As String)
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", IDOperario), Nothing, Nothing)
    End Sub

    Private Sub CIAltasBajasServicioMedico_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Without both a year and a month the query is cancelled and a warning is shown.
        If Length(Me.cboAño.Value) > 0 AndAlso Length(Me.cboMes.Value) > 0 Then
            e.Filter.Add("IdEmpresa", FilterOperator.Equal, Me.advIdEmpresa.Value, FilterType.Numeric)
            ' A non-numeric value or 2 adds no Estadistica filter, so the default of 2 lists
            ' workers regardless of that field.
            If IsNumeric(Me.cboDiscapacidad.Value) AndAlso Me.cboDiscapacidad.Value <> 2 Then
                e.Filter.Add("Estadistica", FilterOperator.Equal, Me.cboDiscapacidad.Value, FilterType.Boolean)
            End If

            ' Altas filters on AñoInicio and MesInicio and Bajas on AñoBaja and MesBaja, with year
            ' and month passed as strings.
            Select Case Me.TabAltaBaja.SelectedTab.Key
                Case "Altas"
                    e.Filter.Add("AñoInicio", FilterOperator.Equal, Me.cboAño.Value, FilterType.String)
                    e.Filter.Add("MesInicio", FilterOperator.Equal, Me.cboMes.Value, FilterType.String)

                    SetCIPrimaryObject(GridAltas, False)
                Case "Bajas"
                    e.Filter.Add("AñoBaja", FilterOperator.Equal, Me.cboAño.Value, FilterType.String)
                    e.Filter.Add("MesBaja", FilterOperator.Equal, Me.cboMes.Value, FilterType.String)

                    SetCIPrimaryObject(GridBajas, False)
            End Select
        Else
            e.Cancel = True
            ExpertisApp.GenerateMessage("Debe filtrar por un año y un mes.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)

        ' Defaults are set after the base clear, so a query after clearing still has a year and
        ' month and is not cancelled.
        Me.InitFilterCriteria()
    End Sub

    Private Sub cboDiscapacidad_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboDiscapacidad.Validating
        ' Typed text with no numeric value is rejected: cancelling keeps focus here and the combo
        ' is emptied.
        If Length(Me.cboDiscapacidad.Text) > 0 AndAlso Not IsNumeric(Me.cboDiscapacidad.Value) Then
            e.Cancel = True

            Me.cboDiscapacidad.Value = DBNull.Value
            Me.cboDiscapacidad.Text = String.Empty
        End If
    End Sub
End Class
