' Extends the works-and-materials document with six more child tables and, when built from an
' update package, reacts to the rows the package marks as deleted. The package constructor first
' lets the base classes load the header and every child table, then walks the deleted rows entity
' by entity. Each row with a work key runs an amount recalculation, and depending on the entity it
' also sets a resequencing flag, updates real amounts, updates certifications or records the
' affected work ID. The flags and IDTrabajoMedicionBorrados stay on the document for later steps
' to read. Option Compare Text makes the entity-name Select Case below case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public MustInherit Class DocumentoPrevistos
    Inherits DocumentoObraAlquiler

    'Variable utilizada en la propiedades de solo lectura. Aquí irá un pantallazo de todos los Trabajos con los importes modificados durante el proceso
    Public dtRecalcularImportes As DataTable

    ''' <summary>
    ''' Set to True only by TratarRegistrosBorrados, when deleted rows arrive for the matching
    ''' budget or work entity; the inherited trabajos flag is set the same way.
    ''' </summary>
    Public RecalcularSecuenciaMateriales As Boolean = False
    Public RecalcularSecuenciaMOD As Boolean = False
    Public RecalcularSecuenciaCentros As Boolean = False

    'Variables que guarda el trabajos padre por si las Cantidades y los precios son iguales pues interesa copiar sus porcentajes
    Public IDTrabajoPadre As Integer
    Public QPresup As Double
    Public QPrev As Double

    ''' <summary>
    ''' Created only when a deleted medicion row is seen, so it stays Nothing when none were
    ''' deleted. Key and value are the same work ID, so it works as a set and duplicates are
    ''' skipped.
    ''' </summary>
    Public IDTrabajoMedicionBorrados As Dictionary(Of Integer, Integer)

    Public MustOverride Function EntidadCaracteristicas() As String
    Public MustOverride Function EntidadMOD() As String
    Public MustOverride Function EntidadCentros() As String
    Public MustOverride Function EntidadGastos() As String
    Public MustOverride Function EntidadVarios() As String
    Public MustOverride Function EntidadMedicion() As String

    Sub New(ByVal UpdtPkg As Global.Cyrinex.Expertis.Engine.BE.UpdatePackage)
        MyBase.New(UpdtPkg)
        Me.LoadRegistrosBorrados(UpdtPkg)
    End Sub

    ''' <summary>
    ''' Needs a non-null package, since reading DeletedData on Nothing throws. Entities are handled
    ''' one at a time in this order, works first, and an entity absent from DeletedData is skipped
    ''' inside TratarRegistrosBorrados.
    ''' </summary>
    Protected Overridable Sub LoadRegistrosBorrados(ByVal UpdtPkg As UpdatePackage)
        If UpdtPkg.DeletedData.Count > 0 Then
            Me.TratarRegistrosBorrados(UpdtPkg, EntidadTrabajos)
            Me.TratarRegistrosBorrados(UpdtPkg, EntidadMateriales)
            Me.TratarRegistrosBorrados(UpdtPkg, EntidadMOD)
            Me.TratarRegistrosBorrados(UpdtPkg, EntidadCentros)
            Me.TratarRegistrosBorrados(UpdtPkg, EntidadGastos)
            Me.TratarRegistrosBorrados(UpdtPkg, EntidadVarios)
            Me.TratarRegistrosBorrados(UpdtPkg, EntidadMedicion)
        End If
    End Sub

    Protected Sub TratarRegistrosBorrados(ByVal UpdtPkg As UpdatePackage, ByVal Entidad As String)
        If UpdtPkg.DeletedData.ContainsKey(Entidad) Then
            Dim dtRegistrosBorrados As DataTable = UpdtPkg.DeletedData(Entidad)
            If Not dtRegistrosBorrados Is Nothing AndAlso dtRegistrosBorrados.Rows.Count > 0 Then
                ' One service provider is shared by every task run for this entity's deleted rows.
                Dim prg As New BusinessProcesses.ServiceProvider
                Dim dr As DataRow
                For Each dr In dtRegistrosBorrados.Rows
                    ' Every entity's deleted rows are read through the works key column, so each
                    ' must carry that column, or DataRow.Item throws ArgumentException. For
                    ' example, a deleted material row carrying work ID 57 runs
                    ' ConfigurarRecalculoImportes for work 57 before the Select Case below.
                    If Length(dr.Item(PrimaryKeyTrabajos()(0))) > 0 Then
                        'Recalculamos los importes totales de los presupuestos y los importes fijos de las obras
                        Dim drDatosRecalcularImportes As New GeneralObras.DatosRecalcularImportes(Me, Entidad, CInt(dr.Item(PrimaryKeyTrabajos()(0))))
                        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(New BusinessProcesses.Task(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes), drDatosRecalcularImportes, prg)

                    End If
                    ' Runs for every deleted row, whether or not it had a works key. The
                    ' control-entity cases cast the document to DocumentoObra, which throws
                    ' InvalidCastException for any other concrete document type, and each of them
                    ' sets RecalcularObra.
                    Select Case Entidad
                        Case GetType(ObraTrabajoPresup).Name, GetType(ObraTrabajo).Name
                            Me.RecalcularSecuenciaTrabajos = True
                        Case GetType(ObraPresupMaterial).Name, GetType(ObraMaterial).Name
                            Me.RecalcularSecuenciaMateriales = True
                        Case GetType(ObraPresupMOD).Name, GetType(ObraMOD).Name
                            Me.RecalcularSecuenciaMOD = True
                        Case GetType(ObraPresupCentro).Name, GetType(ObraCentro).Name
                            Me.RecalcularSecuenciaCentros = True
                        Case GetType(ObraMaterialControl).Name
                            ProcessServer.ExecuteTask(Of ProcesoObra.ActualizarImporteReal)(New BusinessProcesses.Task(Of ProcesoObra.ActualizarImporteReal)(AddressOf ProcesoObra.ActualizarImporteRealObraMaterial), New ProcesoObra.ActualizarImporteReal(CType(Me, DocumentoObra), dr, True), prg)
                            Me.RecalcularObra = True
                        Case GetType(ObraMODControl).Name
                            ProcessServer.ExecuteTask(Of ProcesoObra.ActualizarImporteReal)(New BusinessProcesses.Task(Of ProcesoObra.ActualizarImporteReal)(AddressOf ProcesoObra.ActualizarImporteRealObraMOD), New ProcesoObra.ActualizarImporteReal(CType(Me, DocumentoObra), dr, True), prg)
                            Me.RecalcularObra = True
                        Case GetType(ObraCentroControl).Name
                            ProcessServer.ExecuteTask(Of ProcesoObra.ActualizarImporteReal)(New BusinessProcesses.Task(Of ProcesoObra.ActualizarImporteReal)(AddressOf ProcesoObra.ActualizarImporteRealObraCentro), New ProcesoObra.ActualizarImporteReal(CType(Me, DocumentoObra), dr, True), prg)
                            Me.RecalcularObra = True
                        Case GetType(ObraGastoControl).Name
                            ProcessServer.ExecuteTask(Of ProcesoObra.ActualizarImporteReal)(New BusinessProcesses.Task(Of ProcesoObra.ActualizarImporteReal)(AddressOf ProcesoObra.ActualizarImporteRealObraGasto), New ProcesoObra.ActualizarImporteReal(CType(Me, DocumentoObra), dr, True), prg)
                            Me.RecalcularObra = True
                        Case GetType(ObraVariosControl).Name
                            ProcessServer.ExecuteTask(Of ProcesoObra.ActualizarImporteReal)(New BusinessProcesses.Task(Of ProcesoObra.ActualizarImporteReal)(AddressOf ProcesoObra.ActualizarImporteRealObraVarios), New ProcesoObra.ActualizarImporteReal(CType(Me, DocumentoObra), dr, True), prg)
                            Me.RecalcularObra = True
                        Case GetType(ObraCertificacionTrabajo).Name, GetType(ObraCertificacionMedicion).Name
                            Dim DataDoc As New Business.General.DataDocRow(Me, dr)
                            ProcessServer.ExecuteTask(Of Business.General.DataDocRow)(New BusinessProcesses.Task(Of Business.General.DataDocRow)(AddressOf ProcesoObra.ActualizarObraCertificacionTrabajo), DataDoc, prg)
                            Me.RecalcularObra = True
                        ' Deleted budget and work mediciones only record their work ID here, from
                        ' IDTrabajoPresup or IDTrabajo, and the Select Case runs no task for them.
                        ' Example: rows with IDTrabajoPresup 12, 12 and 15 leave the dictionary
                        ' holding 12 and 15.
                        Case GetType(ObraPresupMedicion).Name
                            If Me.IDTrabajoMedicionBorrados Is Nothing Then
                                Me.IDTrabajoMedicionBorrados = New Dictionary(Of Integer, Integer)
                            End If
                            If Not Me.IDTrabajoMedicionBorrados.ContainsKey(CType(dr.Item("IDTrabajoPresup"), Integer)) Then
                                Me.IDTrabajoMedicionBorrados.Add(CType(dr.Item("IDTrabajoPresup"), Integer), CType(dr.Item("IDTrabajoPresup"), Integer))
                            End If

                        Case GetType(ObraMedicion).Name
                            If Me.IDTrabajoMedicionBorrados Is Nothing Then
                                Me.IDTrabajoMedicionBorrados = New Dictionary(Of Integer, Integer)
                            End If
                            If Not Me.IDTrabajoMedicionBorrados.ContainsKey(CType(dr.Item("IDTrabajo"), Integer)) Then
                                Me.IDTrabajoMedicionBorrados.Add(CType(dr.Item("IDTrabajo"), Integer), CType(dr.Item("IDTrabajo"), Integer))
                            End If
                    End Select
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loading by primary key skips deletion handling, since there is no package, so the flags keep
    ''' their defaults.
    ''' </summary>
    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(PrimaryKey)
    End Sub

    ''' <summary>
    ''' Calls the base first, so works and materials are loaded before the six entities added here.
    ''' Each goes through LoadEntityChild with the same new-record or package choice.
    ''' </summary>
    Protected Overrides Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtPkg As UpdatePackage = Nothing)
        MyBase.LoadEntitiesChilds(AddNew, UpdtPkg)
        Me.LoadEntityChild(AddNew, EntidadCaracteristicas, UpdtPkg)
        Me.LoadEntityChild(AddNew, EntidadMOD, UpdtPkg)
        Me.LoadEntityChild(AddNew, EntidadCentros, UpdtPkg)
        Me.LoadEntityChild(AddNew, EntidadGastos, UpdtPkg)
        Me.LoadEntityChild(AddNew, EntidadVarios, UpdtPkg)
        Me.LoadEntityChild(AddNew, EntidadMedicion, UpdtPkg)
    End Sub

    ''' <summary>
    ''' Like the parent's dt properties, these return the table stored for each entity name by
    ''' LoadEntitiesChilds.
    ''' </summary>
    Public ReadOnly Property dtCaracteristicas() As DataTable
        Get
            Return Me(Me.EntidadCaracteristicas)
        End Get
    End Property

    Public ReadOnly Property dtMod() As DataTable
        Get
            Return Me(Me.EntidadMOD)
        End Get
    End Property

    Public ReadOnly Property dtCentros() As DataTable
        Get
            Return Me(Me.EntidadCentros)
        End Get
    End Property


    Public ReadOnly Property dtGastos() As DataTable
        Get
            Return Me(Me.EntidadGastos)
        End Get
    End Property

    Public ReadOnly Property dtVarios() As DataTable
        Get
            Return Me(Me.EntidadVarios)
        End Get
    End Property

    Public ReadOnly Property dtMedicion() As DataTable
        Get
            Return Me(Me.EntidadMedicion)
        End Get
    End Property

End Class
