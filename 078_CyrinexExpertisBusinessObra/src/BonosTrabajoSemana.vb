' Saves one operator's weekly hour grid as ObraMODControl lines and deletes the loaded lines the
' grid no longer backs. The single task loads the operator's lines for the seven days from
' fechaInicio. It then walks each grid row, each day and each hour type, and matches a line on
' obra, job, task, hour type and date. Matched lines get their hours changed through business
' rules, non-zero cells with no match become new lines, and the IDs of lines holding non-zero
' hours are collected. Changes are saved per obra through ObraCabecera, then every loaded line not
' collected is deleted; Option Compare Text makes the late-bound string comparisons
' case-insensitive.
Option Compare Text
Option Explicit On

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.DALHelper
Imports Cyrinex.Expertis.Business.General
#End Region

Public Class BonosTrabajoSemana

    ''' <summary>
    ''' Input for GuardarBonosSemana: dtDatos holds one row per obra/task/job with one column per
    ''' day and hour type, named as built in the inner loop.
    ''' </summary>
    <Serializable()> _
    Public Class DataGuardarBonosSemana
        Public IDOperario As String
        Public fechaInicio As Date
        ''' <summary>
        ''' Each IDHora row here adds one column per day to the grid and one possible line per day.
        ''' </summary>
        Public dtTipoHoraOperario As DataTable
        Public dtDatos As DataTable
    End Class


    <Task()> Public Shared Sub GuardarBonosSemana(ByVal data As DataGuardarBonosSemana, ByVal services As ServiceProvider)

        Dim fechaLunes As Date
        Dim lineasBorrado As List(Of DataRow)

        ' Bounds are inclusive, so the window covers fechaInicio and the six following days, seven
        ' dates in all.
        Dim fil As New Filter
        fil.Add(New FilterItem("FechaInicio", FilterOperator.GreaterThanOrEqual, data.fechaInicio, FilterType.Date))
        fil.Add(New FilterItem("FechaInicio", FilterOperator.LessThanOrEqual, data.fechaInicio.AddDays(6), FilterType.Date))
        fil.Add(New FilterItem("IDOperario", FilterOperator.Equal, data.IDOperario, FilterType.String))

            Dim modCab = New ObraCabecera
            Dim modControl = New ObraMODControl
            ' Working table: new rows are added to it, its tracked changes drive the save, and
            ' every row in it is a candidate for deletion at the end.
            Dim dtLinMod As DataTable = modControl.Filter(fil, Nothing, Nothing)
            Dim updPackage As UpdatePackage
            ' IDs of lines that hold non-zero hours and must survive the final delete.
            Dim lineasHora As New List(Of Integer)

            For Each rDatos As DataRow In data.dtDatos.Rows
                Dim nomDia As String
                Dim nomCol As String
                Dim IDObra As Integer = CType(rDatos("IDObra"), Integer)
                ' -1 marks an absent task or job for the branch choice below; a row with task 5
                ' and no job takes the second branch and matches only lines with a null IDTrabajo.
                Dim IDTarea As Integer = CType(Nz(rDatos("IDTarea"), -1), Integer)
                Dim IDTrabajo As Integer = CType(Nz(rDatos("IDTrabajo"), -1), Integer)

                For n As Integer = 1 To 7
                    ' With Monday as first day, n=1 gives Monday's name in the current culture and
                    ' n=7 Sunday's, while the date is fechaInicio plus n-1, so the Monday columns
                    ' are stored on fechaInicio itself.
                    nomDia = WeekdayName(n, False, FirstDayOfWeek.Monday)
                    fechaLunes = data.fechaInicio.AddDays(n - 1)

                    For Each rTipoHora As DataRow In data.dtTipoHoraOperario.Rows

                        ' The day name followed by the IDHora value; a column missing from dtDatos
                        ' makes the row lookup throw.
                        nomCol = nomDia & rTipoHora("IDHora")

                        Dim existLine As DataRow
                        ' A null IDTrabajo or IDTarea on a line matches only an absent value in
                        ' the grid row, never any concrete ID.
                        If IDTrabajo <> -1 AndAlso IDTarea <> -1 Then
                            'Si tiene trabajo asignado existe la linea
                            existLine = (From c As DataRow In dtLinMod.AsEnumerable _
                                                Where c("IDObra") = IDObra AndAlso _
                                                (Not c.IsNull("IDTrabajo") AndAlso c("IDTrabajo") = IDTrabajo) AndAlso _
                                                (Not c.IsNull("IDTarea") AndAlso c("IDTarea") = IDTarea) AndAlso _
                                                c("IDHora") = rTipoHora("IDHora") AndAlso _
                                                c("FechaInicio") = fechaLunes).FirstOrDefault

                        ElseIf IDTarea <> -1 Then
                            'Existe solo la tarea
                            existLine = (From c As DataRow In dtLinMod.AsEnumerable _
                                                Where c("IDObra") = IDObra AndAlso _
                                                c.IsNull("IDTrabajo") AndAlso _
                                                (Not c.IsNull("IDTarea") AndAlso c("IDTarea") = IDTarea) AndAlso _
                                                c("IDHora") = rTipoHora("IDHora") AndAlso _
                                                c("FechaInicio") = fechaLunes).FirstOrDefault

                        ElseIf IDTrabajo <> -1 Then
                            'Existe solo el trabajo
                            existLine = (From c As DataRow In dtLinMod.AsEnumerable _
                                                Where c("IDObra") = IDObra AndAlso _
                                                (Not c.IsNull("IDTrabajo") AndAlso c("IDTrabajo") = IDTrabajo) AndAlso _
                                                c.IsNull("IDTarea") AndAlso _
                                                c("IDHora") = rTipoHora("IDHora") AndAlso _
                                                c("FechaInicio") = fechaLunes).FirstOrDefault
                        Else
                            'No existe ninguno de los dos
                            existLine = (From c As DataRow In dtLinMod.AsEnumerable _
                                                Where c("IDObra") = IDObra AndAlso _
                                                c.IsNull("IDTrabajo") AndAlso _
                                                c.IsNull("IDTarea") AndAlso _
                                                c("IDHora") = rTipoHora("IDHora") AndAlso _
                                                c("FechaInicio") = fechaLunes).FirstOrDefault
                        End If
                        ' A cell at zero leaves the ID uncollected, so the line is set to 0 here
                        ' and then removed by the final delete.
                        If Not existLine Is Nothing Then
                            If Nz(rDatos(nomCol), 0) <> 0 Then
                                lineasHora.Add(CType(existLine("IDLineaModControl"), Integer))
                            End If
                            ' Unchanged lines stay unmodified, so GetChanges leaves them out.
                            If CType(existLine("HorasRealMod"), Double) <> CType(Nz(rDatos(nomCol), 0), Double) Then
                                'Actualiza la línea
                                modControl.ApplyBusinessRule("HorasRealMod", Nz(rDatos(nomCol), 0), existLine, Nothing)
                            End If
                        Else
                            ' Zero or empty cells never create a line.
                            If Nz(rDatos(nomCol), 0) <> 0 Then
                                existLine = dtLinMod.NewRow
                                ' The ID is set at once so it can be collected and survive the
                                ' final delete.
                                existLine("IDLineaModControl") = AdminData.GetAutoNumeric
                                existLine("IDObra") = rDatos("IDObra")
                                existLine("IDTrabajo") = rDatos("IDTrabajo")
                                existLine("IDTarea") = rDatos("IDTarea")
                                modControl.ApplyBusinessRule("IDOperario", data.IDOperario, existLine, Nothing)
                                modControl.ApplyBusinessRule("IDHora", rTipoHora("IDHora"), existLine, Nothing)
                                modControl.ApplyBusinessRule("HorasRealMod", rDatos(nomCol), existLine, Nothing)
                                modControl.ApplyBusinessRule("FechaInicio", fechaLunes, existLine, Nothing)
                                modControl.ApplyBusinessRule("FechaFin", fechaLunes, existLine, Nothing)
                                ' Added rows carry Added state and so appear in GetChanges.
                                dtLinMod.Rows.Add(existLine)
                                lineasHora.Add(CType(existLine("IDLineaModControl"), Integer))
                            End If
                        End If

                    Next

                Next
            Next
            ' GetChanges returns Nothing when no row was added or modified, hence the check below.
            Dim dtChanges As DataTable = dtLinMod.GetChanges()

            If Not dtChanges Is Nothing AndAlso dtChanges.Rows.Count > 0 Then
                ' Obras come from every loaded or new line; those without changes are skipped by
                ' the count check.
                Dim rowsModCab As List(Of Integer) = (From c As DataRow In dtLinMod.AsEnumerable Select CType(c("IDObra"), Integer)).Distinct.ToList
                For Each iObra As Integer In rowsModCab
                    Dim IDobra As Integer = iObra
                    ' Changes on obras 10 and 12, for example, lead to two separate Update calls.
                    Dim rows As List(Of DataRow) = (From c As DataRow In dtChanges Where c("IDObra") = IDobra).ToList
                    If rows.Count > 0 Then
                        'Recalcula y Actualización Trabajos
                        Dim newTable As DataTable = dtLinMod.Clone

                        For Each r As DataRow In rows
                            newTable.ImportRow(r)
                        Next
                        ' Each package holds only one obra's changed lines, keyed by the
                        ' ObraMODControl type name.
                        updPackage = New UpdatePackage
                        updPackage.Add(GetType(ObraMODControl).Name, newTable)
                        modCab.Update(updPackage)
                    End If
                Next

            End If

        ' Runs even when nothing was saved: any loaded line for an obra, task, job or hour type
        ' absent from the grid, or at zero hours, is selected, so a line for obra 7 with no obra 7
        ' row is deleted.
        lineasBorrado = (From c As DataRow In dtLinMod.AsEnumerable _
                                                  Where Not lineasHora.Contains(CType(c("IDLineaModControl"), Integer))).ToList

        If lineasBorrado.Count > 0 Then
            Dim newT As DataTable = lineasBorrado.CopyToDataTable
            ' Named after ObraMODControl, the same name used as the update package key.
            newT.TableName = GetType(ObraMODControl).Name
            modControl.Delete(newT)
        End If

    End Sub
End Class
