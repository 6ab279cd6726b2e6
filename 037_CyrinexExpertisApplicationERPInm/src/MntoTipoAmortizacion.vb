' Maintains depreciation types as a header plus a grid of yearly percentage lines, showing a
' running total of the percentages and a useful life in months derived from them. Each grid add,
' update or delete recomputes both values. The total also decides whether new lines may be added,
' and the save check later reads that flag back as its sign that the lines sum to less than 100.
' Before saving, duplicate years, an incomplete total and line changes to a type reported as
' assigned can each cancel the save, and text comparisons in this file ignore case.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX

''' <summary>
''' Formulario que administra el mnutenimiento de los tipos de amortización
''' </summary>
Public Class MntoTipoAmortizacion

#Region "Métodos Privados"
    ''' <summary>
    ''' metodo para calcular el porcentaje
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalcularPorcentaje()
        Dim porcentaje As Double
        Dim dt As DataTable = DirectCast(GridPorcentajes.DataSource, DataTable)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim rw As DataRow
            For Each rw In dt.Select
                If rw.RowState <> DataRowState.Deleted AndAlso Length(rw("PorcentajeAmortizar")) > 0 Then
                    ' Each value and the running sum are rounded to two decimals, so lines of
                    ' 33.333, 33.333 and 33.334 add up to 99.99, and adding lines stays allowed.
                    porcentaje = Math.Round(porcentaje, 2) + Math.Round(rw("PorcentajeAmortizar"), 2)
                End If
            Next
        End If
        ' The AllowAddNew flag set here is read by the save check as the signal that the total is
        ' still below 100.
        If porcentaje < 100 Then
            GridPorcentajes.AllowAddNew = InheritableBoolean.True
        Else
            GridPorcentajes.AllowAddNew = InheritableBoolean.False
        End If
        ' If the record was unchanged before the total is shown, that state is put back, in case
        ' writing the total text marks an untouched record as modified.
        Dim cambioEstado As Boolean = False
        If RecordsState = RecordsState.Unchanged Then
            cambioEstado = True
        End If
        NtbTotalPorc.Text = porcentaje
        If cambioEstado Then
            RecordsState = RecordsState.Unchanged
        End If
    End Sub

    ''' <summary>
    ''' metodo para actualizar la vida util
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ActualizarVidaUtil()
        Dim vidaUtil As Integer
        Dim meses, porcentaje, calc As Double
        Dim dt As DataTable = DirectCast(GridPorcentajes.DataSource, DataTable)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Lines are taken in table order, not sorted by year, and each full line counts as 12
            ' months until the sum passes 100. If the sum ends at exactly 100 or below, the life
            ' is simply 12 months per line.
            For Each rw As DataRow In dt.Rows
                If rw.RowState <> DataRowState.Deleted AndAlso Length(rw("PorcentajeAmortizar")) > 0 Then
                    porcentaje += rw("PorcentajeAmortizar")
                    If porcentaje > 100 Then
                        ' The line that pushes the sum past 100 only covers the remaining share.
                        ' With 35, 35 and 35, the third line has 30 left, giving 12*30/35 = 10.29
                        ' months, rounded up to 11, so the life is 12+12+11 = 35 months.
                        porcentaje -= rw("PorcentajeAmortizar")
                        calc = 100 - porcentaje
                        '12*CalcPorc/PorcAnio
                        meses = (12 * calc) / rw("PorcentajeAmortizar")
                        If meses - Math.Floor(meses) > 0 Then
                            meses = Math.Floor(meses) + 1
                        End If
                        vidaUtil += meses
                        ' Lines after the one that reaches 100 are ignored.
                        Exit For
                    Else
                        vidaUtil += 12
                    End If
                End If
            Next
        End If
        TxtVidaUtil.Value = vidaUtil
    End Sub
#End Region

#Region "Métodos de Eventos"

    ''' <summary>
    ''' metodo para la carga del formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MntoTipoAmortizacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Indicamos que no se puede modificar el identificador
        NoEditableControls.Add(TxtIDTipoAmort)
    End Sub

    ''' <summary>
    ''' metodo para el evento navigated
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MntoTipoAmortizacion_Navigated(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        ' Only the total and the add-new permission are refreshed on navigation; the useful life
        ' field is left as loaded.
        CalcularPorcentaje()
    End Sub

    ''' <summary>
    ''' metodo para la adicción del registro
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MntoTipoAmortizacion_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordAdded
        ' A new record starts with no lines, so the total is zero and lines may be added.
        NtbTotalPorc.Value = 0
        GridPorcentajes.AllowAddNew = InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' metodo para la actualización del registro
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MntoTipoAmortizacion_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        Dim dt As DataTable = DirectCast(GridPorcentajes.DataSource, DataTable)
        Dim rw As DataRow
        For Each rw In dt.Rows
            If rw.RowState <> DataRowState.Deleted AndAlso Length(rw("NAño")) > 0 Then
                ' A year matched by more than one line is a duplicate. For example, two lines with
                ' year 3 give two matches and cancel the save, and the year is passed to the
                ' message.
                Dim abc() As DataRow = dt.Select("NAño=" & rw("NAño"))
                If abc.Length > 1 Then
                    ExpertisApp.GenerateMessage("Ese año ya tiene un porcentaje.", MessageBoxButtons.OK, MessageBoxIcon.Information, CStr(rw("NAño")))
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Next
        'Comprobamos la Suma de los Porcentajes.
        If GridPorcentajes.RowCount > 0 Then
            If GridPorcentajes.AllowAddNew = InheritableBoolean.True Then
                ExpertisApp.GenerateMessage("Los porcentajes de las líneas deben sumar al menos 100", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                e.Cancel = True
                Exit Sub
            End If
        End If

        'Si estamos modificando, comprobar si hay que modificar
        If RecordsState = RecordsState.Modified Then
            Dim rows As DataRow, bHayUnCambioEnLineas As Boolean = False
            For Each rows In dt.Rows
                ' The scan stops at the first line change found.
                If bHayUnCambioEnLineas Then Exit For
                Select Case rows.RowState
                    Case DataRowState.Added
                        bHayUnCambioEnLineas = True
                    Case DataRowState.Modified
                        ' Values are compared as text, so a line edited back to its original value
                        ' does not count as a change.
                        If rows.Item("NAño", DataRowVersion.Original).ToString <> rows.Item("NAño").ToString _
                        Or rows.Item("PorcentajeAmortizar", DataRowVersion.Original).ToString <> rows.Item("PorcentajeAmortizar").ToString _
                        Then
                            bHayUnCambioEnLineas = True
                        End If
                    Case DataRowState.Deleted
                        ' Only deleted lines that carried a line identifier, that is, lines
                        ' already stored, count as a change.
                        If Length(rows.Item("IDLineaTipoAmortizacion", DataRowVersion.Original)) > 0 Then
                            bHayUnCambioEnLineas = True
                        End If
                End Select
            Next
            'Si la inmo. en cuestión tiene elementos amortizables asignados...
            If bHayUnCambioEnLineas Then
                ' The backend task gets the header identifier. Only when it returns True does the
                ' user have to confirm, and answering No cancels the save.
                If ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf TipoAmortizacionCabecera.AsignadoTipo, CurrentRow("IDTipoAmortizacion")) Then
                    If ExpertisApp.GenerateMessage("Si realiza esa modificación los datos de algunos Elementos Amortizables dejaran de ser correctos. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' metodo para el evento RecordAdded del gris
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub jngPorcentajes_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles GridPorcentajes.RecordAdded, GridPorcentajes.RecordUpdated, GridPorcentajes.RecordsDeleted
        ' Runs after any line is added, updated or deleted, so the total, the add-new permission
        ' and the useful life always follow the current lines.
        CalcularPorcentaje()
        ActualizarVidaUtil()
    End Sub
#End Region
End Class
