' Manages the certificates of an obra stored in tbObraCertificacion through the BusinessHelper
' task pipeline. The add, delete and validate processes each get tasks registered on top of the
' base ones, and the shared task methods read and write the DataRow handed to them. Creation and
' deletion are passed to stored procedures run through AdminData. Validation keeps the
' certificates of one obra and type accepted in ascending IDCertificacion order.
' CopiaCertificacion clones a certificate under another certification type, flags the source with
' CopiaGenerada, then fills the copy's trabajo lines through AddObraCertificacionTrabajo and
' returns them as a DataTable.
Option Compare Text
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine

Public Class ObraCertificacion
    Inherits BusinessHelper

#Region " Nombre de tabla "

    Private Const cnEntidad As String = "tbObraCertificacion"

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Add "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' This task is registered after MyBase.RegisterAddnewTasks, so new rows get their key and
        ' defaults after the base add tasks.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key is assigned first and the defaults second, both on the same row.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key comes from AdminData.GetAutoNumeric, so the row carries its IDCertificacion from
        ' creation, before any save.
        data("IDCertificacion") = AdminData.GetAutoNumeric
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A new certificate starts dated today, in Pendiente state, and with no certification type
        ' (enCertNinguno).
        data("FechaCreacion") = Date.Today
        data("Estado") = enumEstadoCertificacion.enCertPendiente
        data("TipoCertificacion") = enumTipoCertificacion.enCertNinguno
    End Sub

#End Region

#Region " Delete "

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        ' ComprobarEstado is registered ahead of BorradoCertificacion, so the state check is made
        ' before the stored procedure and the view update run.
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarEstado)
        deleteProcess.AddTask(Of DataRow)(AddressOf BorradoCertificacion)
    End Sub

    <Task()> Public Shared Sub ComprobarEstado(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only Pendiente certificates may be deleted; any other state raises the error.
        If data("Estado") <> enumEstadoCertificacion.enCertPendiente Then
            ApplicationService.GenerateError("Sólo se pueden borrar Certificaciones en estado Pendiente.")
        End If
    End Sub

    <Task()> Public Shared Sub BorradoCertificacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim cQueryDelete As String
        cQueryDelete = "spBorrarCertificacion"
        ' spBorrarCertificacion receives IDCertificacion and IDObra positionally, in that order.
        AdminData.ExecuteNonQuery(cQueryDelete, False, data("IDCertificacion"), data("IDObra"))
        ' QReal, QTotalCertificada and ImpRealTrabajoA are zeroed in vNegBorrarCertificacion for
        ' every row with the same IDObra, not only for rows of the deleted certificate.
        AdminData.Execute("UPDATE vNegBorrarCertificacion SET QReal=0, QTotalCertificada=0,ImpRealTrabajoA=0 WHERE IDObra=" & data("IDObra"))
        ' The DeleteProcessContext from the service provider gets Deleted set to True once the
        ' procedure and the update have run.
        Dim tContext As DeleteProcessContext = services.GetService(Of DeleteProcessContext)()
        tContext.Deleted = True
    End Sub

#End Region

#Region " Validate "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEstadoCertificacion)
    End Sub

    ''' <summary>
    ''' Keeps acceptance in IDCertificacion order within one obra and certification type. A
    ''' certificate can become Aceptada only if no lower-numbered one of the same obra and type is
    ''' still Pendiente. It can return to Pendiente only if no higher-numbered one has left
    ''' Pendiente. For example, with certificates 10, 11 and 12 of one type, accepting 12 while 11
    ''' is pending fails, and setting 11 back to Pendiente while 12 is accepted also fails. Any
    ''' other state passes unchecked.
    ''' </summary>
    <Task()> Public Shared Sub ValidarEstadoCertificacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data("Estado") = enumEstadoCertificacion.enCertAceptada Then
            Dim dtCert As DataTable
            Dim cFilter As String = "IDCertificacion"
            ' cFilter holds the column to read and cSort holds the condition. The condition looks
            ' for earlier (lower IDCertificacion) Pendiente certificates of the same obra and
            ' type.
            Dim cSort As String = (("IDObra =" & data("IDObra")) & " AND Estado=" & enumEstadoCertificacion.enCertPendiente)
            cSort &= " AND TipoCertificacion=" & data("TipoCertificacion")
            cSort &= " AND IDCertificacion<" & data("IDCertificacion")
            dtCert = New DataEngine().Filter("vObraCertificacion", cFilter, cSort)
            If Not dtCert Is Nothing AndAlso dtCert.Rows.Count > 0 Then
                ApplicationService.GenerateError("Primero debe aceptar las certificaciones anteriores.")
            End If
        ElseIf data("Estado") = enumEstadoCertificacion.enCertPendiente Then
            Dim dtCert As DataTable
            Dim cFilter As String = "IDCertificacion"
            ' Here the condition looks for later (higher IDCertificacion) certificates of the same
            ' obra and type whose state is anything other than Pendiente.
            Dim cSort As String = (("IDObra =" & data("IDObra")) & " AND Estado<>" & enumEstadoCertificacion.enCertPendiente)
            cSort &= " AND TipoCertificacion=" & data("TipoCertificacion")
            cSort &= " AND IDCertificacion>" & data("IDCertificacion")
            dtCert = New DataEngine().Filter("vObraCertificacion", cFilter, cSort)
            If Not dtCert Is Nothing AndAlso dtCert.Rows.Count > 0 Then
                ApplicationService.GenerateError("Existen Certificaciones posteriores aceptadas o facturadas.")
            End If
        End If
    End Sub

#End Region

#Region " Funcionalidad "

#Region " Crear nueva certificación "

    ''' <summary>
    ''' A Nothing argument does nothing. spCrearCertificacion takes IDObra, NCertificacion,
    ''' FechaCreacion, TipoCertificacion, DescCertificacion and Estado positionally, in that order.
    ''' This order differs from the constructor order of dataNuevaCertificacion, so the call must be
    ''' kept in step with the procedure.
    ''' </summary>
    <Task()> Public Shared Sub NuevaCertificacion(ByVal data As dataNuevaCertificacion, ByVal services As ServiceProvider)
        If Not data Is Nothing Then
            Dim cProcedure As String
            cProcedure = "spCrearCertificacion"
            AdminData.ExecuteNonQuery(cProcedure, False, data.IDObra, data.NCertificacion, data.FechaCreacion, _
                                            data.TipoCertificacion, data.DescCertificacion, data.Estado)
        End If
    End Sub

#End Region

#Region " Copia Certificación "

    ''' <summary>
    ''' Returns Nothing when IDCertificacion is not positive, when the target type is enCertNinguno,
    ''' or when the source certificate is not found. Otherwise it returns the trabajo lines of the
    ''' new copy.
    ''' </summary>
    <Task()> Public Shared Function CopiaCertificacion( _
                            ByVal data As datosCopiaCertificacion, _
                            ByVal services As ServiceProvider) As DataTable

        If data.IDCertificacion > 0 AndAlso _
          data.CopiarTipoCertificacionPara <> enumTipoCertificacion.enCertNinguno Then

            'Obtengo los datos de la certificación a copiar
            Dim dtCert As DataTable
            Dim dtNewCert As DataTable
            Dim rowNewCert As DataRow
            Dim oCert As New ObraCertificacion
            Dim nNCert As Integer = 1

            dtCert = oCert.SelOnPrimaryKey(data.IDCertificacion)
            If Not dtCert Is Nothing AndAlso dtCert.Rows.Count > 0 Then

                'Miro si existe alguna certificación posterior creada para averiguar su número de certificación
                Dim dtCertPosterior As DataTable
                Dim tcFiltro As New Filter
                tcFiltro.Add(New NumberFilterItem("IDObra", dtCert.Rows(0).Item("IDObra")))
                tcFiltro.Add(New NumberFilterItem("TipoCertificacion", data.CopiarTipoCertificacionPara))
                ' Reads the certificates of the same obra that already have the target type, so
                ' the copy can be numbered.
                dtCertPosterior = oCert.Filter(tcFiltro)

                If Not IsNothing(dtCertPosterior) AndAlso dtCertPosterior.Rows.Count > 0 Then
                    ' The copy's NCertificacion is that count plus one. With two existing
                    ' certificates of the target type the copy gets 3; with none it keeps the
                    ' initial 1.
                    nNCert = dtCertPosterior.Rows.Count + 1
                End If

                'Creo la nueva certificación con los datos copiados
                dtNewCert = oCert.AddNew()
                rowNewCert = dtNewCert.NewRow()

                For Each tcol As DataColumn In dtCert.Columns
                    ' Every column except IDCertificacion and TipoCertificacion is copied from the
                    ' source, Estado and NCertificacion included. NCertificacion and CopiaGenerada
                    ' are overwritten just below.
                    If tcol.ColumnName <> "IDCertificacion" And tcol.ColumnName <> "TipoCertificacion" Then
                        rowNewCert.Item(tcol.ColumnName) = dtCert.Rows(0).Item(tcol.ColumnName)
                    End If
                Next

                'Meto los datos no copiados
                rowNewCert("IDCertificacion") = AdminData.GetAutoNumeric
                rowNewCert("NCertificacion") = nNCert
                rowNewCert("TipoCertificacion") = data.CopiarTipoCertificacionPara
                rowNewCert("CopiaGenerada") = True
                dtNewCert.Rows.Add(rowNewCert)
                ' The copy is saved before the source is flagged and before its trabajo lines are
                ' created.
                UpdateTable(dtNewCert)

                'Marco la certificacion actual para que no se pueda duplicar
                dtCert.Rows(0).Item("CopiaGenerada") = True
                UpdateTable(dtCert)

                'Insertar los trabajos en la certificación
                Dim oTrbData As datosAddCertificacionTrabajo
                ' The new row's IDObra and IDCertificacion become the destination of the trabajo
                ' copy, and the requested IDCertificacion becomes its origin.
                oTrbData = New datosAddCertificacionTrabajo(CType(dtNewCert.Rows(0).Item("IDObra"), Integer), _
                                                            CType(dtNewCert.Rows(0).Item("IDCertificacion"), Integer), _
                                                            data.IDCertificacion, _
                                                            data.CopiarTipoCertificacionPara)
                Return (ProcessServer.ExecuteTask(Of datosAddCertificacionTrabajo, DataTable)(AddressOf AddObraCertificacionTrabajo, oTrbData, services))
            End If
        End If
        Return Nothing
    End Function

    <Task()> Public Shared Function AddObraCertificacionTrabajo(ByVal data As datosAddCertificacionTrabajo, ByVal services As ServiceProvider) As DataTable
        Dim cProcedure As String = "spCrearCopiaCertificacionTrabajo"
        ' The procedure takes the destination IDCertificacion, the target type, IDObra and the
        ' origin IDCertificacion positionally. The result is read back from
        ' vfrmObraCertificacionTrabajo filtered on the destination IDCertificacion, with
        ' CodTrabajo as the last Filter argument.
        AdminData.ExecuteNonQuery(cProcedure, False, data.IDCertificacion, data.CopiarTipoCertificacionPara, _
                                        data.IDObra, data.IDCertificacionOrigen)
        Return New DataEngine().Filter("vfrmObraCertificacionTrabajo", New NumberFilterItem("IDCertificacion", data.IDCertificacion), Nothing, "CodTrabajo")
    End Function

    ''' <summary>
    ''' Carries the values that NuevaCertificacion passes to spCrearCertificacion. Estado and
    ''' TipoCertificacion are plain integers here, not the enum types used elsewhere in this class.
    ''' </summary>
    <Serializable()> _
    Public Class dataNuevaCertificacion
        Public IDObra As Integer
        Public NCertificacion As Integer
        Public DescCertificacion As String
        Public FechaCreacion As Date
        Public Estado As Integer
        Public TipoCertificacion As Integer

        Public Sub New(ByVal IDObra As Integer, ByVal NCertificacion As Integer, _
                    ByVal FechaCreacion As Date, ByVal DescCertificacion As String, _
                    ByVal Estado As Integer, ByVal TipoCertificacion As Integer)
            Me.IDObra = IDObra
            Me.NCertificacion = NCertificacion
            Me.FechaCreacion = FechaCreacion
            Me.DescCertificacion = DescCertificacion
            Me.Estado = Estado
            Me.TipoCertificacion = TipoCertificacion
        End Sub
    End Class

#End Region

#End Region

#Region " Clases Auxiliares "

    <Serializable()> _
    Public Class datosCopiaCertificacion
        ''' <summary>
        ''' Holds the source certificate to copy and the certification type the copy will receive.
        ''' </summary>
        Public IDCertificacion As Integer
        Public CopiarTipoCertificacionPara As enumTipoCertificacion

        Public Sub New(ByVal IDCertificacion As Integer, ByVal CopiarTipoCertificacionPara As enumTipoCertificacion)
            Me.IDCertificacion = IDCertificacion
            Me.CopiarTipoCertificacionPara = CopiarTipoCertificacionPara
        End Sub
    End Class

    <Serializable()> _
    Public Class datosAddCertificacionTrabajo
        Public IDCertificacion As Integer
        Public IDObra As Integer
        Public CopiarTipoCertificacionPara As enumTipoCertificacion
        Public IDCertificacionOrigen As Integer

        Public Sub New()
        End Sub
        ''' <summary>
        ''' IDCertificacionDestino is stored in IDCertificacion. The parameterless constructor
        ''' leaves every field at its default.
        ''' </summary>
        Public Sub New(ByVal IDObra As Integer, ByVal IDCertificacionDestino As Integer, _
                       ByVal IDCertificacionOrigen As Integer, _
                       ByVal CopiarTipoCertificacionPara As enumTipoCertificacion)
            Me.IDObra = IDObra
            Me.IDCertificacion = IDCertificacionDestino
            Me.IDCertificacionOrigen = IDCertificacionOrigen
            Me.CopiarTipoCertificacionPara = CopiarTipoCertificacionPara
        End Sub
    End Class

#End Region

End Class
