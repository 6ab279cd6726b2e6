''' <summary>
''' No member has the value 7. A cast from 7 still succeeds but yields an unnamed value that no
''' named branch will match.
''' </summary>
Public Enum BdgCodigoTipoDestino As Int32
    DepositoFiscal = 1
    DestinatarioRegistrado = 2
    DestinatarioRegistradoOcasional = 3
    EntregaDirectaAutorizada = 4
    DestinatarioExento = 5
    Exportacion = 6
    DestinoDesconocido = 8
    ' The names the receipt certificate screen (025) uses.
    Almacén_fiscal = DepositoFiscal
    Expedidor_registrado = DestinatarioRegistrado
End Enum

''' <summary>
''' Nacional is 0, so a TipoDAA that was never assigned reads as Nacional.
''' </summary>
Public Enum TipoDAA As Integer
    Nacional = 0
    CEE = 1
    Exportacion = 2
End Enum

''' <summary>
''' The summaries follow the request's progress in increasing value, from 0 SinGestion to 5
''' Cerrado. A variable never assigned reads as SinGestion.
''' </summary>
Public Enum enumEMCSEstadoSolicitud As Int32
    ''' <summary>
    ''' Pendiente de decidir
    ''' </summary>
    SinGestion = 0

    ''' <summary>
    ''' Pendiente de enviar Expertis
    ''' </summary>
    PendienteEnviarExpertis = 1

    ''' <summary>
    ''' Enviada petición OK de Expertis
    ''' </summary>
    EnviadaPeticionExpertis = 2

    ''' <summary>
    ''' Recibido de AEAT
    ''' </summary>
    RecibidoDeAEAT = 3

    ''' <summary>
    ''' By "EMCS;4" de Aduanet
    ''' </summary>
    GuardadoExpertis = 4

    ''' <summary>
    ''' Procesado del de Expertis
    ''' </summary>
    Cerrado = 5

    ' The names the EMCS services (025) give the list request's entry: just made, and its call failed.
    EMCS_EstadoSolicitud_Inicial = SinGestion
    EMCS_EstadoSolicitud_Error = 6
End Enum

''' <summary>
''' There are no explicit values, so BandejaEntrada is 0, BandejaSalida 1 and Procesados 2.
''' Inserting a member renumbers every member after it.
''' </summary>
Public Enum enumEMCSGrabarAduanet As Int32
    BandejaEntrada
    BandejaSalida
    Procesados
End Enum

''' <summary>
''' Values run from 0 to 18 with no gaps. Some names also appear in
''' enumEMCSTipoMensajeBandejaEntrada with different numbers: RecogidaDAAInterno is 3 here but 2
''' there. Convert between the two enums by name, not by integer.
''' </summary>
Public Enum enumEMCSGrabarAduanetTipoFichero As Int32
    ''' <summary>
    ''' Fichero que solicita la lista de certificados que estan pendientes de ser decartados en el momento de la petción
    ''' </summary>
    PeticionLista = 0

    ''' <summary>
    ''' Fichero que recoge el resultado de una petición de certificados registrados en el momento de la petición
    ''' </summary>
    RecogidaCertifRecepcionInterno = 1

    ''' <summary>
    ''' Fichero que recoge el resultado de una petición de certificados intracomunitarios registrados en el momento de la petición
    ''' </summary>
    RecogidaCertifRecepcionIntra = 2

    ''' <summary>
    ''' Fichero que hace una solicitud de recogida de un IE801_DAA_Inter
    ''' </summary>
    RecogidaDAAInterno = 3

    ''' <summary>
    ''' Fichero que hace una solicitud de recogida de un IE-815-DAA-Intra
    ''' </summary>
    RecogidaDAAIntra = 4

    ''' <summary>
    ''' Fichero IE818_CertRecep_Inter que Expertis manda para su descarte 
    ''' </summary>
    CertifRecepcionInterno = 5

    ''' <summary>
    ''' Fichero IE818_CertRecep_Intra que Expertis manda para su descarte 
    ''' </summary>
    CertifRecepcionIntra = 6

    ''' <summary>
    ''' Fichero que hace una solicitud de recogida de un IE110_DAA_Cancel_Inter
    ''' </summary>
    RecogidaCancelDAAInterno = 7

    ''' <summary>
    ''' Fichero que hace una solicitud de recogida de un IE-839-Cancel_DAA_Intra
    ''' </summary>
    RecogidaCancelDAAIntra = 8

    DAAInterno = 9

    DAAIntra = 10

    CancelDAAInterno = 11

    CancelDAAIntra = 12

    ''' <summary>
    ''' Fichero IE871_PE_Intra Documento de Pérdidas y Excesos que Expertis manda para su descarte 
    ''' </summary>
    PerdidasExcesosIntra = 13

    CambioDestinoDAAInterno = 14

    CambioDestinoDAAIntra = 15

    RecogidaCambioDestinoDAAInterno = 16

    ''' <summary>
    ''' Fichero que hace una solicitud de recogida a la AEAT IE-843-CambioDest-Intra
    ''' </summary>
    RecogidaCambioDestinatarioDAAIntra = 17

    ''' <summary>
    ''' Fichero que hace una solicitud de recogida a la AEAT IE-857-CambioLugarEntrega-Intra
    ''' </summary>
    RecogidaCambioLugarEntregaDAAIntra = 18

    ' The names GetNombreFichero gives the same files.
    PartesLineasExpedientesLM = PeticionLista
    AlbaranCertificacionRecepcion = RecogidaCertifRecepcionInterno
    AlbaranCertificacionRecepcionINTRA = RecogidaCertifRecepcionIntra
    DAAInternoCabeceraLinea = RecogidaDAAInterno
    DAAIntracomunitarioCabeceraLinea = RecogidaDAAIntra
    CertificadoRecepcion = CertifRecepcionInterno
    CertificadoRecepcionIntracomunitario = CertifRecepcionIntra
    CancelacionDAA = RecogidaCancelDAAInterno
    CancelacionDAAIntracomunitario = RecogidaCancelDAAIntra
    DAAInternoCambioDestino = DAAInterno
    DAAIntracomunitarioLineasExpedientesLM = DAAIntra
    CancelacionDAAInterno = CancelDAAInterno
    CancelacionDAAIntracomunitarioLineasExpedientesLM = CancelDAAIntra
    PerdidasExcesosIntracomunitarioLineasExpedientesLM = PerdidasExcesosIntra
    CambioDestinoDAAIntracomunitarioLineasExpedientesLM = CambioDestinoDAAIntra
    DAAInternoCertificacionRecepcion = RecogidaCambioDestinoDAAInterno
    DAAIntracomunitarioCertificacionRecepcion = RecogidaCambioDestinatarioDAAIntra
    DAAIntracomunitarioCertificacionRecepcionLineasExpedientesLM = RecogidaCambioLugarEntregaDAAIntra

End Enum

''' <summary>
''' Positional values: Defecto is 0 and Exceso is 1.
''' </summary>
Public Enum enumEMCSIndicadorExcesoDefecto As Int32
    Defecto
    Exceso
End Enum

''' <summary>
''' Members without a value continue from the previous one. RecepcionAceptadaConIncidencias is
''' 2, RecepcionRechazada 3 and RecepcionParcialmenteRechazada 4. SalidaAceptada then jumps to
''' 21, followed by 22 and 23.
''' </summary>
Public Enum enumEMCSLista116 As Int32
    RecepcionAceptada = 1
    RecepcionAceptadaConIncidencias
    RecepcionRechazada
    RecepcionParcialmenteRechazada
    SalidaAceptada = 21
    SalidaAceptadaCONIncidencias
    SalidaRechazada
End Enum

''' <summary>
''' Values run from 1 to 5, so SalidaSatisfactoria is 5 and 0 matches no member.
''' </summary>
Public Enum enumEMCSLista16 As Int32
    RecepcionAceptadaSatisfactoria = 1
    RecepcionAceptadaNOSatisfactoria
    RecepcionRechazada
    RecepcionParcialmenteRechazada
    SalidaSatisfactoria
End Enum

''' <summary>
''' Indefinido is 0 and is what an unassigned variable holds.
''' </summary>
Public Enum enumEMCSTipoMensajeBandejaEntrada As Integer
    Indefinido = 0
    PeticionLista = 1
    RecogidaDAAInterno = 2
    RecogidaDAAIntracomunitario = 3
    RecogidaCertificadoRecepcionInterno = 4
    RecogidaCertificadoRecepcionIntracomunitario = 5
    RecogidaCancelacionDAAInterno = 6
    RecogidaCancelacionDAAIntracomunitario = 7
    RecogidaCambioDestinoDAAInterno = 8
    RecogidaCambioDestinatarioDAAIntracomunitario = 9
    RecogidaCambioLugarEntregaDAAIntracomunitario = 10
    ' The list of pending messages (IE704 request), as the EMCS services (025) name it.
    EMCSBandejaEntrada_Tipos_IE704 = PeticionLista
End Enum
