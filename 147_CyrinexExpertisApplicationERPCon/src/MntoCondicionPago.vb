' Maintains a payment condition whose detail lines are held in the jngCondicionPagoLinea grid. On
' load, the TipoPeriodo column gets a value list that turns the enumcpPeriodo entries into the
' codes d, ww, m and yyyy. Before a record is saved, the line percentages must add up to exactly
' 100, or the save is cancelled. The Periodo cell can only be edited while the grid's current row
' is -1. Option Compare Text makes string comparisons, such as the column key check,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class MntoCondicionPago

#Region "Tratamiento de eventos - Crear"

    Private Sub MntoCondicionPago_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            'Cargar la descripcion de los periodos
            Dim oEnum As New UI.EnumData("enumcpPeriodo")
            ' If the column is missing, the first ValueList call fails, and the handler below
            ' catches the error and shows its message.
            Dim col As Janus.Windows.GridEX.GridEXColumn = Me.jngCondicionPagoLinea.Columns("TipoPeriodo")
            Dim dvEnum As DataView = oEnum.EnumView

            'A partir del número de día se obtiene su descripción
            For i As Integer = 0 To dvEnum.Count - 1
                ' Enum values other than 0 to 3 add no item. Each item stores the period code as
                ' its value and shows Text, or MemberName when Text is null.
                Select Case dvEnum(i)("Value")
                    Case 0 'd
                        col.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem("d", CStr(IIf(IsDBNull(dvEnum(i)("Text")), dvEnum(i)("MemberName"), dvEnum(i)("Text")))))
                    Case 1 'ww
                        col.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem("ww", CStr(IIf(IsDBNull(dvEnum(i)("Text")), dvEnum(i)("MemberName"), dvEnum(i)("Text")))))
                    Case 2 'm
                        col.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem("m", CStr(IIf(IsDBNull(dvEnum(i)("Text")), dvEnum(i)("MemberName"), dvEnum(i)("Text")))))
                    Case 3 'yyyy
                        col.ValueList.Add(New Janus.Windows.GridEX.GridEXValueListItem("yyyy", CStr(IIf(IsDBNull(dvEnum(i)("Text")), dvEnum(i)("MemberName"), dvEnum(i)("Text")))))
                End Select
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


#End Region

#Region "Tratamiento de eventos - Guardar"

    Private Sub MntoCondicionPago_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        With jngCondicionPagoLinea
            ' With no lines in the grid the check is skipped, so a condition without lines saves
            ' without percentage validation.
            If .RowCount > 0 Then
                Dim dt As DataTable = CType(.DataSource, DataTable)
                Dim porcentajeTotal As Double
                Dim dr As DataRow

                For Each dr In dt.Rows
                    If dr.RowState <> DataRowState.Deleted Then
                        If Not dr("Porcentaje") Is DBNull.Value Then
                            'Calculo del valor del porcentaje acumulado
                            porcentajeTotal += dr("Porcentaje")
                            ' Rounding after each addition removes floating point residue before
                            ' the exact comparison with 100, for example 0.1 + 0.2 giving
                            ' 0.30000000000000004 becomes 0.3.
                            porcentajeTotal = Cyrinex.Expertis.Engine.Global.xRound(porcentajeTotal, 8)  'Se hace el redondeo a 8 decimales
                        End If
                    End If
                Next

                ' Deleted rows and null percentages are not counted, so lines of 60 and 30 total
                ' 90 and block the save.
                If porcentajeTotal <> 100 Then
                    UI.ExpertisApp.GenerateMessage("La suma total de porcentajes ha de ser igual a 100.", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    e.Cancel = True
                End If

            End If
        End With
    End Sub

#End Region

#Region "Tratamiento de eventos - CondicionPagoLinea"

    Private Sub jngCondicionPagoLinea_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngCondicionPagoLinea.EditingCell
        With jngCondicionPagoLinea
            Select Case e.Column.Key
                Case "Periodo"
                    ' Cancel is True for any other row index, so the edit is refused unless .Row
                    ' is -1.
                    e.Cancel = (.Row <> -1)
            End Select
        End With
    End Sub

#End Region

End Class
