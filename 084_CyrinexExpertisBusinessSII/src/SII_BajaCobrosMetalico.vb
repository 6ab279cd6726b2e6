' Builds the removal message for the cash-collection records whose IDs are passed in, and records
' the reply to it. GetMensajeBajaCobrosMetalico reads the rows from the BajaSII view and builds
' the header from the first row through GetCabeceraBajaCobrosMetalico. It builds one SII record
' per row through GetRegistrosBajaCobrosMetalico, which also fills a Hashtable mapping each
' counterpart key to the row's ID, Ejercicio and Periodo. TratarRespuestaBajaCobrosMetalico
' expects that Hashtable back as RegsEnviados. It rebuilds the same key from each reply line to
' link the line to its source row, then saves the control and line tables in one transaction.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria

''' <summary>
''' Holder with a single array field that starts empty rather than Nothing, so it can be enumerated
''' without a null check.
''' </summary>
Public Class ListaOpIntracomunitarias
    Public BienesFactura() As String = {}
End Class

<Serializable()> _
Public Class DataBajaIdentificadores
    ''' <summary>
    ''' Record IDs to look up in the BajaSII view; Nothing or an empty array makes
    ''' GetMensajeBajaCobrosMetalico return Nothing.
    ''' </summary>
    Public IDs() As String
    ''' <summary>
    ''' Filled by GetMensajeBajaCobrosMetalico with the rows found for IDs, so callers can read them
    ''' after the call.
    ''' </summary>
    Public dtRegistros As DataTable

    Public Sub New(ByVal IDs() As String)
        Me.IDs = IDs
    End Sub
End Class

<Serializable()> _
Public Class DataBajaCobrosMetalicoResult

    Public RegsBajas As OpTrascendenciaTributaria.BajaLRCobrosMetalico
    ''' <summary>
    ''' The constructor replaces this initial Hashtable with the one passed in, which can be
    ''' Nothing.
    ''' </summary>
    Public RegsExpertis As New Hashtable

    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal RegsBajas As OpTrascendenciaTributaria.BajaLRCobrosMetalico, _
                      ByVal RegsExpertis As Hashtable)
        Me.RegsBajas = RegsBajas
        Me.RegsExpertis = RegsExpertis
    End Sub
End Class

<Serializable()> _
Public Class DataGetRegistrosBajaCobrosMetalicoResult
    Public RegsSII() As OpTrascendenciaTributaria.LRBajaCobrosMetalicoType
    Public RegsExpertis As Hashtable

    Public Sub New(ByVal RegsSII() As OpTrascendenciaTributaria.LRBajaCobrosMetalicoType, _
                   ByVal RegsExpertis As Hashtable)
        Me.RegsSII = RegsSII
        Me.RegsExpertis = RegsExpertis
    End Sub
End Class

<Serializable()> _
Public Class DataTratarRespuestaBajaCobrosMetalico
    Public IDSIIControlEnvio As Guid
    Public Result As OpTrascendenciaTributaria.RespuestaLRBajaIMetalicoType
    Public NombreFicheroRespuesta As String

    ''' <summary>
    ''' Must be the Hashtable built by GetRegistrosBajaCobrosMetalico, keyed by GetIDSIIKey, or
    ''' reply lines cannot be matched back to their source rows.
    ''' </summary>
    Public RegsEnviados As Hashtable

    Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As OpTrascendenciaTributaria.RespuestaLRBajaIMetalicoType, ByVal RegsEnviados As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.RegsEnviados = RegsEnviados
    End Sub

End Class

''' <summary>
''' View names passed to the data engine; only BajaSII is read in this class.
''' </summary>
Public Module COBROS_METALICO_VIEWS
    Public CabeceraAltas As String = "vSIICabeceraAltas"
    Public CabeceraModif As String = "vSIICabeceraModificaciones"
    Public CabeceraConsultaSII As String = "vSIICabeceraConsultaSII"
    Public RegistrosDeclarar As String = "vSIICMetalico"
    Public BajaSII As String = "vSIICMetalicoBajaSII"
End Module

Public Class SII_BajaCobrosMetalico

    <Task()> Public Shared Function GetMensajeBajaCobrosMetalico(ByVal data As DataBajaIdentificadores, _
                                                                 ByVal services As ServiceProvider) As DataBajaCobrosMetalicoResult
        ' Returns Nothing without querying when there is nothing to remove.
        If data Is Nothing OrElse data.IDs Is Nothing OrElse data.IDs.Count = 0 Then Exit Function

        ' The batch limit comes from SIIParametro; a larger batch raises an error that asks the
        ' caller to page the IDs.
        Dim NumMax As Integer = (New SIIParametro).SIINumMaxRegistros()
        If data.IDs.Count > NumMax Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(NumMax))
        End If

        ' An Or union means a row matches if its ID equals any listed value; IDs {"a","b"} gives
        ' ID = a OR ID = b.
        Dim ftr As New Filter(FilterUnionOperator.Or)
        For Each StrID As String In data.IDs
            ftr.Add(New FilterItem("ID", StrID))
        Next

        data.dtRegistros = New BE.DataEngine().Filter(COBROS_METALICO_VIEWS.BajaSII, ftr)

        ' With no matching rows the function returns Nothing and no header or records are built.
        If Not data.dtRegistros Is Nothing AndAlso data.dtRegistros.Rows.Count > 0 Then
            Dim RegsSII As New BajaLRCobrosMetalico

            ' The header comes back Nothing when SIIGeneral.ValidarDatosCabecera rejects the rows.
            RegsSII.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraSiiBaja)(AddressOf GetCabeceraBajaCobrosMetalico, data.dtRegistros, services)

            Dim RegsExpertis As Hashtable
            Dim RegSIiExpertis As DataGetRegistrosBajaCobrosMetalicoResult = ProcessServer.ExecuteTask(Of DataTable, DataGetRegistrosBajaCobrosMetalicoResult)(AddressOf GetRegistrosBajaCobrosMetalico, data.dtRegistros, services)
            ' If the record task returns Nothing, RegsExpertis stays Nothing and the message
            ' carries no record array.
            If Not RegSIiExpertis Is Nothing Then
                RegsSII.RegistroLRBajaCobrosMetalico = RegSIiExpertis.RegsSII
                RegsExpertis = RegSIiExpertis.RegsExpertis
            End If

            Dim Data2 As New DataBajaCobrosMetalicoResult(RegsSII, RegsExpertis)

            Return Data2
        Else
            Exit Function
        End If

    End Function


    <Task()> Public Shared Function GetCabeceraBajaCobrosMetalico(ByVal dtCabecera As DataTable, _
                             ByVal services As ServiceProvider) As CabeceraSiiBaja
        ' Validation runs on the whole table, but only Rows(0) supplies the header values, so the
        ' other rows' titular fields are not read here.
        Dim ValidarDatosCabecera As Boolean = ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services)
        If ValidarDatosCabecera Then
            Dim CabeceraSII As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)

            Dim vCabecera As New CabeceraSiiBaja
            vCabecera.IDVersionSii = CType(CabeceraSII.IDVersionSii, OpTrascendenciaTributaria.VersionSiiType)
            Dim vTitular As New OpTrascendenciaTributaria.PersonaFisicaJuridicaESType
            vTitular.NIF = CabeceraSII.Titular.NIF
            vTitular.NombreRazon = CabeceraSII.Titular.NombreRazon
            ' NIFRepresentante is copied only when non-empty, so an empty value leaves the field
            ' unassigned instead of setting it to an empty string.
            If Length(CabeceraSII.Titular.NIFRepresentante) > 0 Then
                vTitular.NIFRepresentante = CabeceraSII.Titular.NIFRepresentante
            End If
            vCabecera.Titular = vTitular

            Return vCabecera
        Else
            Exit Function
        End If

    End Function

    <Task()> Public Shared Function GetRegistrosBajaCobrosMetalico(ByVal dtRegistros As DataTable, _
                                                                    ByVal services As ServiceProvider) As DataGetRegistrosBajaCobrosMetalicoResult
        Dim _IDSIIsEnviados As New Hashtable

        Dim Regs As List(Of DataRow)
        ' Records are sent sorted by Ejercicio and then Periodo, whatever order the view returned.
        Regs = (From DrRegDeclarar In dtRegistros Order By DrRegDeclarar("Ejercicio"), DrRegDeclarar("Periodo") Select DrRegDeclarar).ToList

        ' Starts as a zero-length array and grows by one per successful row.
        Dim vRegs(-1) As OpTrascendenciaTributaria.LRBajaCobrosMetalicoType
        For Each DrRegDeclarar As DataRow In Regs
            Try
                Dim vReg As New OpTrascendenciaTributaria.LRBajaCobrosMetalicoType()
                Dim IDSII As OpTrascendenciaTributaria.PersonaFisicaJuridicaType
                Dim IDSIIKey As String

                vReg.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_CobrosMetalicoGeneral.GetRegistroPeriodoImpositivo, DrRegDeclarar, services)
                IDSII = ProcessServer.ExecuteTask(Of DataRow, OpTrascendenciaTributaria.PersonaFisicaJuridicaType)(AddressOf SII_CobrosMetalicoGeneral.GetContraparte, DrRegDeclarar, services)
                vReg.Contraparte = IDSII
                IDSIIKey = ProcessServer.ExecuteTask(Of OpTrascendenciaTributaria.PersonaFisicaJuridicaType, String)(AddressOf SII_CobrosMetalicoGeneral.GetIDSIIKey, IDSII, services)

                ' Rows with the same counterpart key overwrite one another, so only the last row's
                ' ID, Ejercicio and Periodo stay mapped to that key.
                _IDSIIsEnviados(IDSIIKey) = New DataInfoOpTrascendenciaTributaria(CType(DrRegDeclarar("ID"), String), CType(DrRegDeclarar("Ejercicio"), String), CType(DrRegDeclarar("Periodo"), String))

                ' Appending comes last, so a row whose period, counterpart or key throws is left
                ' out of the array.
                ReDim Preserve vRegs(vRegs.Length)
                vRegs(vRegs.Length - 1) = vReg
            Catch ex As Exception

                ' A failing row is logged with its counterpart NIF, name, Ejercicio and the
                ' exception text, and the loop goes on with the next row.
                Dim clErr As New ClassErrors
                clErr.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar el Registro {0} {1} ({2}), no se enviará:{3}{4}"), _
                                                       DrRegDeclarar("ContraparteNIF"), DrRegDeclarar("ContraparteNombreRazon"), DrRegDeclarar("Ejercicio"), vbCrLf, ex.Message)
                Dim LogProceso As LogProcess = services.GetService(Of LogProcess)()
                ' Errors is grown by one and the new slot filled, keeping earlier errors in the
                ' shared LogProcess.
                ReDim Preserve LogProceso.Errors(LogProceso.Errors.Count)
                LogProceso.Errors(LogProceso.Errors.Count - 1) = clErr

            End Try
        Next

        Dim Data As New DataGetRegistrosBajaCobrosMetalicoResult(vRegs, _IDSIIsEnviados)

        Return Data

    End Function

    <Task()> _
    Public Shared Function TratarRespuestaBajaCobrosMetalico(ByVal data As DataTratarRespuestaBajaCobrosMetalico, _
                                                             ByVal services As ServiceProvider) As LogProcess
        ' With no reply object nothing is saved and the function returns Nothing.
        If Not data.Result Is Nothing Then
            Dim Respuesta As OpTrascendenciaTributaria.RespuestaLRBajaIMetalicoType = data.Result
            ' Esta tabla contiene un registro por envío. Comprobamos si existe y si existe lo tratamos.
            Dim dtControlEnvio As DataTable
            ' The control table has one row per send; it is updated only if the row for this
            ' IDSIIControlEnvio exists.
            dtControlEnvio = (New SIIControlEnvio).SelOnPrimaryKey(data.IDSIIControlEnvio)
            If dtControlEnvio.Rows.Count > 0 Then
                Dim drEnvio As DataRow
                drEnvio = dtControlEnvio.Rows(0)
                drEnvio("FicheroRecibido") = data.NombreFicheroRespuesta
                ' The reply state is stored as its integer enum value; CSV is written only when
                ' the reply carries one.
                drEnvio("EstadoEnvio") = CInt(Respuesta.EstadoEnvio)
                If Length(Respuesta.CSV) > 0 Then drEnvio("CSV") = Respuesta.CSV
            End If

            Dim dtLineaEnvio As DataTable = (New SIIControlEnvioLinea).Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))
            Dim LogProceso As LogProcess = services.GetService(Of LogProcess)()
            ' Each reply line adds a new line row with a fresh Guid; existing lines for this send
            ' are loaded but not changed.
            For Each Registro As OpTrascendenciaTributaria.RespuestaMetalicoBajaType In Respuesta.RespuestaLinea
                Dim PartyCliente As OpTrascendenciaTributaria.PersonaFisicaJuridicaType

                PartyCliente = Registro.Contraparte
                Dim drCliente As DataRow
                drCliente = dtLineaEnvio.NewRow
                drCliente("IDSIIControlEnvioLinea") = Guid.NewGuid
                drCliente("IDSIIControlEnvio") = data.IDSIIControlEnvio
                ' A foreign identifier stores its inner ID, while any other Item is stored as it
                ' is.
                If TypeOf PartyCliente.Item Is IDOtroType Then
                    drCliente("IDEmisor") = CType(PartyCliente.Item, IDOtroType).ID
                Else
                    drCliente("IDEmisor") = PartyCliente.Item
                End If

                drCliente("EstadoRegistro") = Registro.EstadoRegistro
                ' AceptadoConErrores and Incorrecto add an error named after the counterpart,
                ' Correcto adds a created element, and any other state only sets the row.
                Select Case Registro.EstadoRegistro
                    Case EstadoRegistroType.AceptadoConErrores, EstadoRegistroType.Incorrecto
                        Dim ClErr As New ClassErrors(PartyCliente.NombreRazon, Registro.DescripcionErrorRegistro)
                        ReDim Preserve LogProceso.Errors(LogProceso.Errors.Count)
                        LogProceso.Errors(LogProceso.Errors.Count - 1) = ClErr

                    Case EstadoRegistroType.Correcto
                        Dim clRes As New CreateElement
                        clRes.NElement = PartyCliente.NombreRazon
                        ReDim Preserve LogProceso.CreatedElements(LogProceso.CreatedElements.Count)
                        LogProceso.CreatedElements(LogProceso.CreatedElements.Count - 1) = clRes

                End Select

                If Length(Registro.CodigoErrorRegistro) > 0 Then
                    drCliente("CodigoError") = Registro.CodigoErrorRegistro
                End If
                If Length(Registro.DescripcionErrorRegistro) > 0 Then
                    drCliente("DescripcionError") = Registro.DescripcionErrorRegistro
                End If

                Dim IDSIIKey As String
                ' The key is rebuilt from the reply's counterpart, so its NIFRepresentante,
                ' NombreRazon and ID must match what was sent for the source record to be found.
                IDSIIKey = ProcessServer.ExecuteTask(Of OpTrascendenciaTributaria.PersonaFisicaJuridicaType, String)(AddressOf SII_CobrosMetalicoGeneral.GetIDSIIKey, PartyCliente, services)
                If data.RegsEnviados.ContainsKey(IDSIIKey) Then
                    Dim CliDat As DataInfoOpTrascendenciaTributaria = CType(data.RegsEnviados(IDSIIKey), DataInfoOpTrascendenciaTributaria)
                    ' An unmatched key leaves IDCobrosMetalico, Ejercicio and Periodo unset on the
                    ' line row, but the row is still added.
                    If Not CliDat Is Nothing Then
                        drCliente("IDCobrosMetalico") = CliDat.ID
                        drCliente("Ejercicio") = CliDat.Ejercicio
                        drCliente("Periodo") = CliDat.Periodo
                    End If
                End If
                dtLineaEnvio.Rows.Add(drCliente)
            Next

            ' Saves the control row and the new line rows inside one transaction.
            AdminData.BeginTx()
            BusinessHelper.UpdateTable(dtControlEnvio)
            BusinessHelper.UpdateTable(dtLineaEnvio)
            AdminData.CommitTx(True)
            Return LogProceso
        End If

    End Function

End Class
