' Creates rental incidents for a site (obra), its works (trabajo) or its material lines at a fixed
' day cadence over a date range, and turns stored incidents into a day adjustment for billing.
' GenerarIncidencias takes a dataIncidencia, uses its Origen to pick the target incident business
' object, and writes one row per date. It then passes the saved table to
' ActualizarIncidenciasTrabajo (site level) or ActualizarIncidenciasMaterial (work level). Each of
' those copies changed fields onto child incidents linked by the parent key, or creates child
' incidents when none exist yet. NumDiasIncidenciasAlquilerFacturacion reads material-level
' incidents for a billing period, falls back to work-level ones, and sums their day fractions.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.JoinTools
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Public Class IncidenciasAlquiler
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity passed to the base constructor, so SelOnPrimaryKey on an instance of this class reads
    ''' the incident-type master that GenerarIncidencias uses for descriptions.
    ''' </summary>
    Private Const cnEntidad As String = "tbMaestroIncidenciasAlquiler"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Input to GenerarIncidencias. Origen decides which incident table receives the rows and which
    ''' cascade follows. Origen is Friend, so outside the assembly it can only be set through the
    ''' constructor overload chosen. No constructor sets DescIncidencia, so it is looked up from the
    ''' master unless the caller assigns it.
    ''' </summary>
    <Serializable()> _
    Public Class dataIncidencia
        ''' <summary>
        ''' Alquiler is the first member, so it has value 0 and is what an unassigned Origen holds.
        ''' </summary>
        Friend Enum EnumOrigen
            Alquiler
            Trabajo
            Material
        End Enum
        Friend Origen As EnumOrigen
        Public Cadencia As Integer
        Public FechaInicio As Date
        Public FechaFin As Date
        Public IDTipoIncidencia As String
        Public DescIncidencia As String
        Public Observaciones As String
        Public AfectaFactura As Integer
        Public Imprimible As Boolean
        Public PorcentajeFact As Double
        Public IDObra As Integer
        Public IDTrabajo As Integer
        Public IDLineaMaterial As Integer
        Public IDMaterial As String

        ''' <summary>
        ''' Leaves Origen at its default, Alquiler, so rows go to site-level incidents and cascade
        ''' to works. IDTrabajo, IDLineaMaterial and IDMaterial keep their default values.
        ''' </summary>
        Public Sub New(ByVal IDObra As Integer, ByVal IDTipoIncidencia As String, ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal Cadencia As Integer, ByVal AfectaFactura As Integer, ByVal Imprimible As Boolean, ByVal PorcentajeFact As Double, ByVal Observaciones As String)
            Me.IDObra = IDObra
            Me.IDTipoIncidencia = IDTipoIncidencia
            Me.FechaInicio = FechaInicio
            Me.FechaFin = FechaFin
            Me.Cadencia = Cadencia
            Me.AfectaFactura = AfectaFactura
            Me.Imprimible = Imprimible
            Me.PorcentajeFact = PorcentajeFact
            Me.Observaciones = Observaciones
        End Sub

        ''' <summary>
        ''' The later assignment wins, so Origen ends as Trabajo. IDTrabajo is written into every
        ''' generated row, which then cascades to material lines.
        ''' </summary>
        Public Sub New(ByVal IDObra As Integer, ByVal IDTipoIncidencia As String, ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal Cadencia As Integer, ByVal AfectaFactura As Integer, ByVal Imprimible As Boolean, ByVal PorcentajeFact As Double, ByVal Observaciones As String, ByVal IDTrabajo As Integer)
            Me.Origen = EnumOrigen.Alquiler
            Me.IDObra = IDObra
            Me.IDTipoIncidencia = IDTipoIncidencia
            Me.FechaInicio = FechaInicio
            Me.FechaFin = FechaFin
            Me.Cadencia = Cadencia
            Me.AfectaFactura = AfectaFactura
            Me.Imprimible = Imprimible
            Me.PorcentajeFact = PorcentajeFact
            Me.Observaciones = Observaciones
            Me.IDTrabajo = IDTrabajo
            Me.Origen = EnumOrigen.Trabajo
        End Sub
        ''' <summary>
        ''' Origen ends as Material. IDTrabajo, IDLineaMaterial and IDMaterial are copied into every
        ''' generated row, and no cascade follows for this origin.
        ''' </summary>
        Public Sub New(ByVal IDObra As Integer, ByVal IDTipoIncidencia As String, ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal Cadencia As Integer, ByVal AfectaFactura As Integer, ByVal Imprimible As Boolean, ByVal PorcentajeFact As Double, ByVal Observaciones As String, ByVal IDTrabajo As Integer, ByVal IDLineaMaterial As Integer, ByVal IDMaterial As String)
            Me.Origen = EnumOrigen.Alquiler
            Me.IDObra = IDObra
            Me.IDTipoIncidencia = IDTipoIncidencia
            Me.FechaInicio = FechaInicio
            Me.FechaFin = FechaFin
            Me.Cadencia = Cadencia
            Me.AfectaFactura = AfectaFactura
            Me.Imprimible = Imprimible
            Me.PorcentajeFact = PorcentajeFact
            Me.Observaciones = Observaciones
            Me.IDTrabajo = IDTrabajo
            Me.IDLineaMaterial = IDLineaMaterial
            Me.IDMaterial = IDMaterial
            Me.Origen = EnumOrigen.Material
        End Sub
    End Class
    ''' <summary>
    ''' Returns the generated rows after saving them through the chosen business object. When
    ''' Cadencia is zero or negative, no rows are built, nothing is saved and no cascade runs, so
    ''' the empty table from AddNew comes back.
    ''' </summary>
    <Task()> Public Shared Function GenerarIncidencias(ByVal data As dataIncidencia, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable
        If Length(data.DescIncidencia) = 0 Then
            ' If the type key is not found, the description stays empty. Appending String.Empty
            ' turns a DBNull description into an empty string.
            Dim dtTipoIncid As DataTable = New IncidenciasAlquiler().SelOnPrimaryKey(data.IDTipoIncidencia)
            If Not IsNothing(dtTipoIncid) AndAlso dtTipoIncid.Rows.Count > 0 Then
                data.DescIncidencia = dtTipoIncid.Rows(0)("DescIncidenciasAlquiler") & String.Empty
            End If
        End If
        Dim bhInc As BusinessHelper = Nothing
        ' Each of the three origins maps to its own incident business object, which the
        ' row-building loop and the cascade below both depend on.
        Select Case data.Origen
            Case dataIncidencia.EnumOrigen.Alquiler
                bhInc = BusinessHelper.CreateBusinessObject(GetType(ObraIncidenciasAlq).Name)
            Case dataIncidencia.EnumOrigen.Trabajo
                bhInc = BusinessHelper.CreateBusinessObject(GetType(ObraTrabajoIncidenciasAlq).Name)
            Case dataIncidencia.EnumOrigen.Material
                bhInc = BusinessHelper.CreateBusinessObject(GetType(ObraMaterialIncidenciasAlq).Name)
        End Select
        ' AddNew supplies the empty table with the target's columns, which the loop fills.
        dt = bhInc.AddNew()
        If data.Cadencia > 0 Then
            Dim dFecha As Date = data.FechaInicio
            ' Both ends are inclusive. For example, start day 1, end day 10 and cadence 3 give
            ' days 1, 4, 7 and 10, which is four rows; with end day 9 the result is three rows. If
            ' FechaInicio is after FechaFin, no rows are added, but Update still runs on the empty
            ' table.
            While dFecha <= data.FechaFin
                Dim dr As DataRow = dt.NewRow
                dr("IDObra") = data.IDObra
                dr("IDIncidenciasAlquiler") = data.IDTipoIncidencia
                dr("DescIncidenciasAlquiler") = data.DescIncidencia
                dr("FechaIncidencia") = dFecha
                dr("Texto") = data.Observaciones
                dr("AfectaFactura") = data.AfectaFactura
                dr("PorcentajeFact") = data.PorcentajeFact
                dr("Imprimible") = data.Imprimible
                ' Each origin has its own key column, which takes a fresh autonumeric value. The
                ' lower levels also carry their parent ids. These keys are what the cascade
                ' methods filter on to find child incidents.
                Select Case data.Origen
                    Case dataIncidencia.EnumOrigen.Alquiler
                        dr("IDObraIncidenciasAlq") = AdminData.GetAutoNumeric
                    Case dataIncidencia.EnumOrigen.Trabajo
                        dr("IDTrabajoIncidenciasAlq") = AdminData.GetAutoNumeric
                        dr("IDTrabajo") = data.IDTrabajo
                    Case dataIncidencia.EnumOrigen.Material
                        dr("IDLineaMaterialIncidenciasAlq") = AdminData.GetAutoNumeric
                        dr("IDLineaMaterial") = data.IDLineaMaterial
                        dr("IDMaterial") = data.IDMaterial
                        dr("IDTrabajo") = data.IDTrabajo
                End Select
                dt.Rows.Add(dr)
                dFecha = DateAdd("d", data.Cadencia, dFecha)
            End While
            ' The save happens before the cascade, so the cascade works from the same rows and key
            ' values just stored.
            bhInc.Update(dt)
            ' Material has no case here because it is the lowest level and has nothing below it.
            Select Case data.Origen
                Case dataIncidencia.EnumOrigen.Alquiler
                    ProcessServer.ExecuteTask(Of DataTable)(AddressOf ActualizarIncidenciasTrabajo, dt, services)
                Case dataIncidencia.EnumOrigen.Trabajo
                    ProcessServer.ExecuteTask(Of DataTable)(AddressOf ActualizarIncidenciasMaterial, dt, services)
            End Select
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Takes work-level incident rows. For each row that has both IDObra and IDTrabajo, it finds
    ''' material-line incidents linked through IDTrabajoIncidenciasAlq, then either brings them in
    ''' line with the parent or creates them. A Nothing or empty table does nothing.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarIncidenciasMaterial(ByVal data As DataTable, ByVal services As ServiceProvider)
        If Not data Is Nothing AndAlso data.Rows.Count > 0 Then
            For Each dr As DataRow In data.Rows
                If Length(dr("IDObra")) > 0 And Length(dr("IDTrabajo")) > 0 Then
                    Dim oIncCab As New ObraMaterialIncidenciasAlq
                    Dim dt As DataTable = oIncCab.Filter(New NumberFilterItem("IDTrabajoIncidenciasAlq", dr("IDTrabajoIncidenciasAlq")))
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                        Dim bUpd As Boolean = False
                        For Each drLin As DataRow In dt.Rows
                            ' When the type changes, its description is copied with it. Only five
                            ' fields are compared, and any difference sets bUpd.
                            If drLin("IDIncidenciasAlquiler") <> dr("IDIncidenciasAlquiler") Then
                                drLin("IDIncidenciasAlquiler") = dr("IDIncidenciasAlquiler")
                                drLin("DescIncidenciasAlquiler") = dr("DescIncidenciasAlquiler")
                                bUpd = True
                            End If
                            ' Appending String.Empty on both sides makes a null text and an empty
                            ' text count as equal.
                            If drLin("Texto") & String.Empty <> dr("Texto") & String.Empty Then
                                drLin("Texto") = dr("Texto")
                                bUpd = True
                            End If
                            ' Nz maps a null to the default date, 0 or False. A null on one side
                            ' and that default on the other therefore count as equal and are not
                            ' copied.
                            If Nz(drLin("FechaIncidencia"), CDate(Nothing)) <> Nz(dr("FechaIncidencia"), CDate(Nothing)) Then
                                drLin("FechaIncidencia") = dr("FechaIncidencia")
                                bUpd = True
                            End If
                            If Nz(drLin("PorcentajeFact"), 0) <> Nz(dr("PorcentajeFact"), 0) Then
                                drLin("PorcentajeFact") = dr("PorcentajeFact")
                                bUpd = True
                            End If
                            If Nz(drLin("AfectaFactura"), False) <> Nz(dr("AfectaFactura"), False) Then
                                drLin("AfectaFactura") = dr("AfectaFactura")
                                bUpd = True
                            End If
                        Next
                        ' The table is written only when at least one field changed.
                        If bUpd Then BusinessHelper.UpdateTable(dt)
                    Else
                        ' With no linked incidents yet, one is created per material line of the
                        ' same site and work whose TipoFacturacion is 3. If no line matches,
                        ' nothing is created.
                        Dim filMat As New Filter
                        filMat.Add(New NumberFilterItem("IDObra", dr("IDObra")))
                        filMat.Add(New NumberFilterItem("IDTrabajo", dr("IDTrabajo")))
                        filMat.Add(New NumberFilterItem("TipoFacturacion", 3))
                        Dim dtMat As DataTable = New ObraMaterial().Filter(filMat)
                        If Not dtMat Is Nothing AndAlso dtMat.Rows.Count > 0 Then
                            dt = oIncCab.AddNew
                            For Each drMat As DataRow In dtMat.Rows
                                Dim drLin As DataRow = dt.NewRow
                                drLin("IDLineaMaterialIncidenciasAlq") = AdminData.GetAutoNumeric
                                drLin("IDLineaMaterial") = drMat("IDLineaMaterial")
                                drLin("IDMaterial") = drMat("IDMaterial")
                                drLin("IDObra") = dr("IDObra")
                                drLin("IDTrabajo") = drMat("IDTrabajo")
                                drLin("IDIncidenciasAlquiler") = dr("IDIncidenciasAlquiler")
                                drLin("DescIncidenciasAlquiler") = dr("DescIncidenciasAlquiler")
                                drLin("Texto") = dr("Texto")
                                drLin("FechaIncidencia") = dr("FechaIncidencia")
                                ' The back-link to the parent is what the filter above matches on
                                ' later calls, so re-running updates these rows instead of
                                ' creating duplicates.
                                drLin("IDTrabajoIncidenciasAlq") = dr("IDTrabajoIncidenciasAlq")
                                drLin("PorcentajeFact") = dr("PorcentajeFact")
                                drLin("AfectaFactura") = dr("AfectaFactura")
                                dt.Rows.Add(drLin)
                            Next
                            BusinessHelper.UpdateTable(dt)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern one level up. For site-level rows with IDObra greater than 0, it
    ''' syncs or creates work-level incidents linked through IDObraIncidenciasAlq. It does not
    ''' itself call ActualizarIncidenciasMaterial.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarIncidenciasTrabajo(ByVal data As DataTable, ByVal services As ServiceProvider)
        If Not data Is Nothing AndAlso data.Rows.Count > 0 Then
            For Each dr As DataRow In data.Rows
                If dr("IDObra") > 0 Then
                    Dim oIncCab As New ObraTrabajoIncidenciasAlq
                    Dim dt As DataTable = oIncCab.Filter(New NumberFilterItem("IDObraIncidenciasAlq", dr("IDObraIncidenciasAlq")))
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                        Dim bUpd As Boolean = False
                        For Each drLin As DataRow In dt.Rows
                            If drLin("IDIncidenciasAlquiler") <> dr("IDIncidenciasAlquiler") Then
                                drLin("IDIncidenciasAlquiler") = dr("IDIncidenciasAlquiler")
                                drLin("DescIncidenciasAlquiler") = dr("DescIncidenciasAlquiler")
                                bUpd = True
                            End If
                            If drLin("Texto") & String.Empty <> dr("Texto") & String.Empty Then
                                drLin("Texto") = dr("Texto")
                                bUpd = True
                            End If
                            If Nz(drLin("FechaIncidencia"), CDate(Nothing)) <> Nz(dr("FechaIncidencia"), CDate(Nothing)) Then
                                drLin("FechaIncidencia") = dr("FechaIncidencia")
                                bUpd = True
                            End If
                            If Nz(drLin("PorcentajeFact"), 0) <> Nz(dr("PorcentajeFact"), 0) Then
                                drLin("PorcentajeFact") = dr("PorcentajeFact")
                                bUpd = True
                            End If
                            If Nz(drLin("AfectaFactura"), False) <> Nz(dr("AfectaFactura"), False) Then
                                drLin("AfectaFactura") = dr("AfectaFactura")
                                bUpd = True
                            End If
                        Next
                        ' Saved only when a compared field differs, through the same helper that
                        ' did the filtering.
                        If bUpd Then oIncCab.Update(dt)
                    Else
                        ' Creates one incident per work of the site, with no billing-type filter,
                        ' and copies each work's CodTrabajo.
                        Dim dtTrab As DataTable = New ObraTrabajo().Filter(New NumberFilterItem("IDObra", dr("IDObra")))
                        If Not dtTrab Is Nothing AndAlso dtTrab.Rows.Count > 0 Then
                            dt = oIncCab.AddNew
                            For Each drTrab As DataRow In dtTrab.Rows
                                Dim drLin As DataRow = dt.NewRow
                                drLin("IDTrabajoIncidenciasAlq") = AdminData.GetAutoNumeric
                                drLin("IDObra") = dr("IDObra")
                                drLin("IdTrabajo") = drTrab("IDTrabajo")
                                drLin("CodTrabajo") = drTrab("CodTrabajo")
                                drLin("IDIncidenciasAlquiler") = dr("IDIncidenciasAlquiler")
                                drLin("DescIncidenciasAlquiler") = dr("DescIncidenciasAlquiler")
                                drLin("Texto") = dr("Texto")
                                drLin("FechaIncidencia") = dr("FechaIncidencia")
                                ' The back-link that the filter on IDObraIncidenciasAlq uses to
                                ' find these rows on the next call.
                                drLin("IDObraIncidenciasAlq") = dr("IDObraIncidenciasAlq")
                                drLin("PorcentajeFact") = dr("PorcentajeFact")
                                drLin("AfectaFactura") = dr("AfectaFactura")
                                dt.Rows.Add(drLin)
                            Next
                            oIncCab.Update(dt)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Wraps the billing calculation data used by NumDiasIncidenciasAlquilerFacturacion, together
    ''' with a work flag.
    ''' </summary>
    <Serializable()> _
    Public Class DatosDiasIncididenciasAlqFacturacion
        Public dataCalculoFacturacion As dataCalculoFacturacion
        Public Trabajo As Boolean
        Public Sub New(ByVal dataCalculoFacturacion As dataCalculoFacturacion, ByVal Trabajo As Boolean)
            Me.dataCalculoFacturacion = dataCalculoFacturacion
            Me.Trabajo = Trabajo
        End Sub
    End Class
    ''' <summary>
    ''' Sums day fractions from incidents in the billing period and returns the sum negated.
    ''' Subtracting incidents therefore yield a positive number and adding ones a negative number.
    ''' </summary>
    <Task()> Public Shared Function NumDiasIncidenciasAlquilerFacturacion(ByVal data As DatosDiasIncididenciasAlqFacturacion, ByVal services As ServiceProvider) As Double
        Dim NumDiasDia As Double = 0
        Dim dtIncidencia As DataTable
        Dim fLineasIncidencia As New Filter
        fLineasIncidencia.Add(New NumberFilterItem("IDObra", data.dataCalculoFacturacion.IDObra))
        ' Both date bounds are inclusive, so incidents dated on FechaDesdeFacturar or
        ' FechaHastaFacturar are counted.
        fLineasIncidencia.Add(New DateFilterItem("FechaIncidencia", FilterOperator.GreaterThanOrEqual, data.dataCalculoFacturacion.FechaDesdeFacturar))
        fLineasIncidencia.Add(New DateFilterItem("FechaIncidencia", FilterOperator.SmallerThanOrEqual, data.dataCalculoFacturacion.FechaHastaFacturar))
        Dim filtroJoin As String = String.Empty
        fLineasIncidencia.Add(New NumberFilterItem("IDLineaMaterial", data.dataCalculoFacturacion.IDLineaMaterial))
        filtroJoin = "vFrmMntoInicidenciasAlqDiasLaborablesMaterial"
        dtIncidencia = New BE.DataEngine().Filter(filtroJoin, fLineasIncidencia)
        ' Material-line incidents take precedence. If any exist for the line in the period,
        ' work-level incidents are not read at all.
        If dtIncidencia Is Nothing OrElse dtIncidencia.Rows.Count = 0 Then
            ' The filter is cleared because it still holds the IDLineaMaterial condition. It is
            ' rebuilt with the same site and dates plus IDTrabajo against the work view.
            fLineasIncidencia.Clear()
            fLineasIncidencia.Add(New NumberFilterItem("IDObra", data.dataCalculoFacturacion.IDObra))
            fLineasIncidencia.Add(New DateFilterItem("FechaIncidencia", FilterOperator.GreaterThanOrEqual, data.dataCalculoFacturacion.FechaDesdeFacturar))
            fLineasIncidencia.Add(New DateFilterItem("FechaIncidencia", FilterOperator.SmallerThanOrEqual, data.dataCalculoFacturacion.FechaHastaFacturar))
            fLineasIncidencia.Add(New NumberFilterItem("IDTrabajo", data.dataCalculoFacturacion.IDTrabajo))
            filtroJoin = "vFrmMntoInicidenciasAlqDiasLaborablesTrabajo"
            dtIncidencia = New BE.DataEngine().Filter(filtroJoin, fLineasIncidencia)
        End If
        If Not dtIncidencia Is Nothing AndAlso dtIncidencia.Rows.Count > 0 Then
            For Each lin As DataRow In dtIncidencia.Rows
                ' Normally each Restar row subtracts PorcentajeFact/100 and each Sumar row adds
                ' it, while other afectaFactura values add nothing. When TipoFactAlquiler is 2 and
                ' the row's TipoDia is 1, only Sumar rows count and Restar rows are skipped.
                If Not (data.dataCalculoFacturacion.TipoFactAlquiler = 2 And lin("TipoDia") = 1) Then
                    ' A null PorcentajeFact counts as 100, which is one full day; 50 counts as
                    ' half a day.
                    If lin("afectaFactura") = Cyrinex.Expertis.Business.BusinessEnum.enumiaAfectaFactura.AfectaFactura_Restar Then
                        'Restar los dias
                        NumDiasDia -= Nz(lin("PorcentajeFact"), 100) / 100
                    ElseIf lin("afectaFactura") = Cyrinex.Expertis.Business.BusinessEnum.enumiaAfectaFactura.AfectaFactura_Sumar Then
                        'Sumar los días
                        NumDiasDia += Nz(lin("PorcentajeFact"), 100) / 100
                    End If
                ElseIf lin("afectaFactura") = Cyrinex.Expertis.Business.BusinessEnum.enumiaAfectaFactura.AfectaFactura_Sumar Then
                    'Sumar ya que en el caso de facturación mensual no hace falta que nos digan que en fin de semana no hay que cobrar
                    'Por tanto para el caso de fin de semana no haría falta sumar los alquileres en fin de semana.
                    'Sumar los días
                    NumDiasDia += Nz(lin("PorcentajeFact"), 100) / 100
                End If
            Next
        End If
        ' Example: Restar at 100, Restar at 50 and Sumar with a null percentage give -1 - 0.5 + 1
        ' = -0.5, so 0.5 is returned.
        Return -1 * NumDiasDia
    End Function

End Class
