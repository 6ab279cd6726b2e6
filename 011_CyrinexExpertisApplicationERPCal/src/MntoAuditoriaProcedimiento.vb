' Maintenance screen over the GridAudi grid of audit procedure lines, with string comparisons made
' case-insensitive by Option Compare Text. A click on one of two icon columns opens a checking
' form for the current line and writes the point total it returns back into the matching points
' column. Navigation gives both point columns a default of zero. Advanced-search lookups are
' narrowed so that auditors are limited to internal ones and audited departments to the current
' procedure.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Public Class MntoAuditoriaProcedimiento
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Needs a current row. The row's keys are copied into the form, which is opened, and its total
    ''' is read only after ObtenerSumaPuntos. Type 0 updates quality points and 1 updates
    ''' implementation points; any other value opens the form but writes nothing.
    ''' </summary>
    Private Sub AbrirfrmProcedimientoChequeo(ByVal IntTipoChequeo As Integer)
        If GridAudi.Row <> -1 Then
            Dim IntSumaPuntos As Integer = 0
            Dim frmPcmtoChuq As New frmProcedimientoChequeo
            frmPcmtoChuq.IDLineaAuditoria = GridAudi.GetValue("IDLineaAuditoria")
            frmPcmtoChuq.IDProcedimiento = GridAudi.GetValue("IDProcedimiento")
            frmPcmtoChuq.DescProcedimiento = GridAudi.GetValue("DescProcedimiento")
            frmPcmtoChuq.IDTipoChequeo = IntTipoChequeo
            frmPcmtoChuq.AbrirFrmProcedimientoChequeo()
            frmPcmtoChuq.ObtenerSumaPuntos()
            IntSumaPuntos = frmPcmtoChuq.SumaPuntos

            If IntTipoChequeo = 0 Then 'Puntos calidad
                ' The cell is set only when the total differs, e.g. 5 against a sum of 7 becomes
                ' 7, so an unchanged total leaves the row untouched.
                If GridAudi.GetValue("PuntosCalidad") <> IntSumaPuntos Then
                    GridAudi.SetValue("PuntosCalidad", IntSumaPuntos)
                End If
            ElseIf IntTipoChequeo = 1 Then 'Puntos implantación
                If GridAudi.GetValue("PuntosImplantacion") <> IntSumaPuntos Then
                    GridAudi.SetValue("PuntosImplantacion", IntSumaPuntos)
                End If
            End If

        End If

    End Sub

    Private Sub MntoAuditoriaProcedimiento_Navigated(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' New rows start at zero points instead of empty.
        GridAudi.Columns("PuntosCalidad").DefaultValue = 0
        GridAudi.Columns("PuntosImplantacion").DefaultValue = 0
    End Sub

    Private Sub GridAudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAudi.Click
        With GridAudi
            Dim blnBusqueda As Boolean
            ' Only clicks on a cell or row go further; header or blank-area clicks are ignored.
            Select Case .HitTest()
                Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.Row
                    blnBusqueda = True
                Case Else
                    blnBusqueda = False
            End Select

            If blnBusqueda Then
                Dim jColumn As Janus.Windows.GridEX.GridEXColumn
                jColumn = .ColumnFromPoint

                If Not IsNothing(jColumn) Then
                    ' Rows without an IDLineaAuditoria (null or empty) never open the checking
                    ' form.
                    If Not IsDBNull(.GetValue("IDLineaAuditoria")) AndAlso Length(.GetValue("IDLineaAuditoria")) > 0 Then
                        ' Option Compare Text makes this key match ignore case.
                        Select Case jColumn.Key
                            Case "IconoPuntosCalidad"
                                AbrirfrmProcedimientoChequeo(0) 'Puntos calidad
                            Case "IconoPuntosImplantacion"
                                AbrirfrmProcedimientoChequeo(1) 'Puntos implantación
                        End Select
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub GridAudi_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridAudi.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDAuditor"
                'Mostramos sólo los auditores internos
                e.Filter.Add("Interno", FilterOperator.Equal, 1)

            Case "IDDepartamentoAuditado"
                ' Without a procedure on the row, the user is told and NoRowsFilterItem makes the
                ' lookup return no rows.
                If Length(GridAudi.GetValue("IDProcedimiento")) > 0 Then
                    e.Filter.Add("IDProcedimiento", FilterOperator.Equal, GridAudi.GetValue("IDProcedimiento"))
                Else
                    ExpertisApp.GenerateMessage("El Departamento Auditado es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Filter.Add(New Cyrinex.Expertis.Engine.NoRowsFilterItem)
                End If


        End Select

    End Sub

End Class
