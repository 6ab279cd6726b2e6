' Reads one fixed-width delivery schedule file segment by segment and turns it into EDI sales
' order header and line rows held in two DataTables, which are saved only after the whole file has
' been read. Leer reads a five-character tag and hands the open file number to the matching
' procesar routine. That routine reads the segment body with FileGet into a fixed-width structure,
' and Leer then skips a two-character separator before reading the next tag. Header and line data
' build up in two ByRef structures: NAD02 sets the customer, LIN01 sets the article, a QTY01 with
' qualifier 113 or 99 adds the header row, and each DTM08 with a delivery date adds a line row.
' Lookup problems are written at once as EDIError rows. Option Compare Text makes every tag and
' qualifier comparison in the Select Case blocks ignore case.
Option Compare Text

Imports System.IO
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.EDI

''' <summary>
''' The base class GestionEDI supplies DirectorioFichero, the path that Leer opens as the input
''' file, and DirectorioCopia, the folder that file is moved into after it is stored.
''' </summary>
Public Class GestionDelfor97
    Inherits GestionEDI
    ''' <summary>
    ''' Working state for the order header. Leer keeps one instance and passes it ByRef from segment
    ''' to segment. Values are never reset between orders, so any field a later segment does not
    ''' overwrite keeps the value from the previous order in the file.
    ''' </summary>
    Private Structure PedidosCabEDI
        Public numero_pedido As String
        Public fecha_pedido As Date
        Public cliente As String
        Public pedido_cliente As String
        Public fecha_entrega As Date
        Public ESTADO_PEDIDO As Long
        Public almacen As String
        Public programa As String
        ''' <summary>
        ''' Filled from RFF03 through an implicit conversion of the reference text to Long, and
        ''' written to IDUltimoAlbaran.
        ''' </summary>
        Public ultimo_albaran As Long
        Public CODIGO_CONSIGNATORIO As String
        Public CANTIDAD_ACUMULADA_PRO As Double 'cantidad de pedido contabilizada hasta hoy(programada)
        Public cantidad_acumulada_recibida As Double 'cantidad de pedido contabilizada hasta hoy(albarán)
        Public cantidad_acumulada_retrasada As Double 'cantidad de pedido contabilizada hasta hoy(retraso)
        Public NOMBRE_CONSIGNATORIO As String
        Public CODIGO_PLANTA_DESTINO As String
        Public PUNTO_DESCARGA As String
        ''' <summary>
        ''' IDDireccion of the customer's default delivery address, looked up in procesarNAD02.
        ''' </summary>
        Public id_direccion_envio As Long
        ''' <summary>
        ''' Set by procesarLIN01 and used both in the header row and in the ProgramaCabecera lookup
        ''' in procesarQTY01.
        ''' </summary>
        Public articulo As String
    End Structure

    ''' <summary>
    ''' Working state for the current schedule line, passed ByRef through LIN01, SCC01, QTY01 and
    ''' DTM08. Like the header structure it is never cleared, so fields carry over from line to
    ''' line.
    ''' </summary>
    Private Structure PedidosLinEDI
        Public linea_pedido As Long
        Public numero_pedido As Long
        Public articulo As String
        Public descripcion_articulo As String
        Public almacen As String
        Public fecha_entrega As Date
        Public CANTIDAD_PROGRAMADA As String 'cantidad programada a fecha hoy
        ''' <summary>
        ''' Set from a QTY01 segment with qualifier 113 or 99 and copied into QProgramada of every
        ''' line row added after it.
        ''' </summary>
        Public cantidad_pedida As Double     'cantidad total del pedido
        Public estado_linea As String        '(1 eliminada ;2 anulada)
        Public confirmado As String
        Public referencia_cliente As String
        Public DENOMINACION_REFERENCIA As String
        ''' <summary>
        ''' Set from the first field of SCC01 and written to IDEstadoEDI.
        ''' </summary>
        Public Estado_EDI As String
        Public procesar As Boolean
        Public Revision As String
    End Structure

    ''' <summary>
    ''' Fixed-width layouts of the segment bodies. FileGet reads the fields in declaration
    ''' order, and each VBFixedString width is the number of characters consumed. Field order and
    ''' widths must therefore match the file exactly, including fields that are never used.
    ''' </summary>
    Private Structure TpBGM01_DELFOR
        ''' <summary>
        ''' The seven fields add up to 170 characters read after the BGM01 tag.
        ''' </summary>
        <VBFixedString(6)> Public D01_NOMBRE_DOCUMENTO_COD As String
        <VBFixedString(6)> Public D02_CALIF_LISTA_COD As String
        <VBFixedString(6)> Public D03_CODIGO_LISTA_AGE_RES_COD As String
        <VBFixedString(70)> Public D04_NOMBRE_DOCUMENTO_MEN As String
        <VBFixedString(70)> Public D05_NUMERO_DOCUMENTO As String
        <VBFixedString(6)> Public D06_PROPOSITO_DOCUMENTO_COD As String
        <VBFixedString(6)> Public D07_PETICION_RESPUESTA_COD As String
    End Structure

    ''' <summary>
    ''' 110 characters in all: 6 + 34 + 70.
    ''' </summary>
    Private Structure TpCTA01_DELFOR
        <VBFixedString(6)> Public D01_TIPO_CONTRATO As String
        <VBFixedString(34)> Public D02_DPTO_EMPLEADO_COD As String
        <VBFixedString(70)> Public D03_DPTO_EMPLEADO As String
    End Structure

    ''' <summary>
    ''' All five DTM layouts are the same 6 + 70 + 6 = 82 characters. The date text sits in the
    ''' 70-character D02 field.
    ''' </summary>
    Private Structure TpDTM01_DELFOR
        <VBFixedString(6)> Public D01_CALIF_FECHA_PER As String
        <VBFixedString(70)> Public D02_FECHA_PERIODO As String
        <VBFixedString(6)> Public D03_CALIF_FORMATO_FEC As String
    End Structure

    Private Structure TpDTM06_DELFOR
        <VBFixedString(6)> Public D01_CALIF_FECHA_PER As String
        <VBFixedString(70)> Public D02_FECHA_PERIODO As String
        <VBFixedString(6)> Public D03_CALIF_FORMATO_FEC As String
    End Structure

    ''' <summary>
    ''' This layout is also used for segments tagged DTM08, because Leer routes that tag to
    ''' procesarDTM07.
    ''' </summary>
    Private Structure TpDTM07_DELFOR
        <VBFixedString(6)> Public D01_CALIF_FECHA_PER As String
        <VBFixedString(70)> Public D02_FECHA_PERIODO As String
        <VBFixedString(6)> Public D03_CALIF_FORMATO_FEC As String
    End Structure

    Private Structure TpDTM08_DELFOR
        <VBFixedString(6)> Public D01_CALIF_FECHA_PER As String
        <VBFixedString(70)> Public D02_FECHA_PERIODO As String
        <VBFixedString(6)> Public D03_CALIF_FORMATO_FEC As String
    End Structure

    Private Structure TpDTM09_DELFOR
        <VBFixedString(6)> Public D01_CALIF_FECHA_PER As String
        <VBFixedString(70)> Public D02_FECHA_PERIODO As String
        <VBFixedString(6)> Public D03_CALIF_FORMATO_FEC As String
    End Structure

    ''' <summary>
    ''' 52 characters in all; read and discarded.
    ''' </summary>
    Private Structure TpGIS01_DELFOR
        <VBFixedString(6)> Public D01_DATA As String
        <VBFixedString(6)> Public D02_DATA As String
        <VBFixedString(6)> Public D03_DATA As String
        <VBFixedString(34)> Public D04_DATA As String
    End Structure

    ''' <summary>
    ''' 184 characters in all: 6 + 6 + 14 + 6 + 6 + 70 + 70 + 6.
    ''' </summary>
    Private Structure TpIMD01_DELFOR
        <VBFixedString(6)> Public D01_TIPO_DESCRIPCION_COD As String
        <VBFixedString(6)> Public D02_CARACTERISTICAS_COD As String
        <VBFixedString(14)> Public D03_ID_PRODUCTO As String
        <VBFixedString(6)> Public D04_CALIF_LISTA_COD As String
        <VBFixedString(6)> Public D05_CODIGO_LISTA_AGE_RES_COD As String
        <VBFixedString(70)> Public D06_DESCRIPCION As String
        <VBFixedString(70)> Public D07_DESCRIPCION As String
        <VBFixedString(6)> Public D08_INDICADOR_SUPERFICIE_EST_COD As String
    End Structure

    ''' <summary>
    ''' 122 characters in all. D03 holds the customer's part reference, which procesarLIN01 trims
    ''' and strips of leading zeros before looking it up.
    ''' </summary>
    Private Structure TpLIN01_DELFOR
        <VBFixedString(12)> Public D01_NUM_LINEA_PRO As String
        <VBFixedString(6)> Public D02_ACCION_SOLICITUD_NOT As String
        <VBFixedString(70)> Public D03_ID_PRODUCTO As String
        <VBFixedString(6)> Public D04_NUMERO_TIPO_PAR_COD As String
        <VBFixedString(6)> Public D05_CALIF_LISTA_COD As String
        <VBFixedString(6)> Public D06_CODIGO_LISTA_AGE_RES_COD As String
        <VBFixedString(6)> Public D07_INDICADOR_SUBLINEA_COD As String
        <VBFixedString(4)> Public D08_NIVEL_CONFIGURACION As String
        <VBFixedString(6)> Public D09_CONFIGURACION_COD As String
    End Structure

    ''' <summary>
    ''' 512 characters in all. LOC01 and LOC02 share this layout, with 34 characters in the fifth
    ''' field.
    ''' </summary>
    Private Structure TpLOC01_DELFOR
        <VBFixedString(6)> Public D01_IDENTIFICACION_CALIFICADOR As String
        <VBFixedString(50)> Public D02_IDENTIFICACION_CODIGO As String
        <VBFixedString(6)> Public D03_LISTA_CODIGOS As String
        <VBFixedString(6)> Public D04_AGENCIA_RESPONSABLE As String
        <VBFixedString(34)> Public D05_LOCALIZACION As String
        <VBFixedString(50)> Public D06_IDENTIFICACION_DE_LOCALIZAION As String
        <VBFixedString(6)> Public D07_LISTA_CODIGOS As String
        <VBFixedString(6)> Public D08_CODIGO_AGENCIA_RESPONSABLE As String
        <VBFixedString(140)> Public D09_LOCALIZACION_1 As String
        <VBFixedString(50)> Public D010_LOCALIZACION_2 As String
        <VBFixedString(6)> Public D011_LISTA_CODIGOS As String
        <VBFixedString(6)> Public D012_LISTA_AGENCIA_RESPONSABLE As String
        <VBFixedString(140)> Public D013_LOCALIZACION_2 As String
        <VBFixedString(6)> Public D014_RELACION_CODIFICADA As String
    End Structure

    Private Structure TpLOC02_DELFOR
        <VBFixedString(6)> Public D01_IDENTIFICACION_CALIFICADOR As String
        <VBFixedString(50)> Public D02_IDENTIFICACION_CODIGO As String
        <VBFixedString(6)> Public D03_LISTA_CODIGOS As String
        <VBFixedString(6)> Public D04_AGENCIA_RESPONSABLE As String
        <VBFixedString(34)> Public D05_LOCALIZACION As String
        <VBFixedString(50)> Public D06_IDENTIFICACION_DE_LOCALIZAION As String
        <VBFixedString(6)> Public D07_LISTA_CODIGOS As String
        <VBFixedString(6)> Public D08_CODIGO_AGENCIA_RESPONSABLE As String
        <VBFixedString(140)> Public D09_LOCALIZACION_1 As String
        <VBFixedString(50)> Public D010_LOCALIZACION_2 As String
        <VBFixedString(6)> Public D011_LISTA_CODIGOS As String
        <VBFixedString(6)> Public D012_LISTA_AGENCIA_RESPONSABLE As String
        <VBFixedString(140)> Public D013_LOCALIZACION_2 As String
        <VBFixedString(6)> Public D014_RELACION_CODIFICADA As String
    End Structure

    ''' <summary>
    ''' 618 characters in all. It differs from the LOC01 and LOC02 layouts because the fifth field
    ''' here is 140 characters, not 34, so the three layouts cannot be swapped.
    ''' </summary>
    Private Structure TpLOC03_DELFOR
        <VBFixedString(6)> Public D01_CALIF_LUGAR As String
        <VBFixedString(50)> Public D02_DESC_LUGAR As String
        <VBFixedString(6)> Public D04_CALIF_LISTA As String
        <VBFixedString(6)> Public D05_CODIGO_AGENCIA_RESPON As String
        <VBFixedString(140)> Public D06_LUGAR As String
        <VBFixedString(50)> Public D07_ID_LUGAR As String
        <VBFixedString(6)> Public D08_CALIF_LISTA As String
        <VBFixedString(6)> Public D09_CODIGO_AGENCIA_RESPON As String
        <VBFixedString(140)> Public D10_LOCALIZACION_1 As String
        <VBFixedString(50)> Public D10_ID_LOCALIZACION_2 As String
        <VBFixedString(6)> Public D11_CALIF_LISTA As String
        <VBFixedString(6)> Public D12_CODIGO_AGENCIA_RESPON As String
        <VBFixedString(140)> Public D13_LOCALIZACION_2 As String
        <VBFixedString(6)> Public D15_CODIGO_RELACION As String
    End Structure

    ''' <summary>
    ''' 934 characters in all: 6 + 34 + 6 + 6, twelve 70-character fields, then 18 + 18 + 6. NAD02
    ''' has the same widths.
    ''' </summary>
    Private Structure TpNAD01_DELFOR
        <VBFixedString(6)> Public D01_CALIF_PARTE As String
        <VBFixedString(34)> Public D02_ID_PARTE As String
        <VBFixedString(6)> Public D03_CALIF_LISTA_COD As String
        <VBFixedString(6)> Public D04_CODIGO_LISTA_AGE_RES_COD As String
        <VBFixedString(70)> Public D05_NOMBRE_DIRECCION_LIN As String
        <VBFixedString(70)> Public D06_NOMBRE_DIRECCION_LIN As String
        <VBFixedString(70)> Public D07_NOMBRE_DIRECCION_LIN As String
        <VBFixedString(70)> Public D08_NOMBRE_DIRECCION_LIN As String
        <VBFixedString(70)> Public D09_NOMBRE_DIRECCION_LIN As String
        <VBFixedString(70)> Public D010_NOMBRE_PARTE As String
        <VBFixedString(70)> Public D011_NOMBRE_PARTE As String
        <VBFixedString(70)> Public D012_NOMBRE_PARTE As String
        <VBFixedString(70)> Public D013_DIRECCION_PARTE As String
        <VBFixedString(70)> Public D014_DIRECCION_PARTE As String
        <VBFixedString(70)> Public D015_DIRECCION_PARTE As String
        <VBFixedString(70)> Public D016_CIUDAD As String
        <VBFixedString(18)> Public D017_IDENTIFICACION_SUBENTIDAD_PAI As String
        <VBFixedString(18)> Public D018_CODIGO_POSTAL As String
        <VBFixedString(6)> Public D019_PAIS As String
    End Structure

    ''' <summary>
    ''' Only D02_ID_PARTE is used. procesarNAD02 matches it against IDConsignatario.
    ''' </summary>
    Private Structure TpNAD02_DELFOR
        <VBFixedString(6)> Public D01_CALIF_PARTE As String
        <VBFixedString(34)> Public D02_ID_PARTE As String
        <VBFixedString(6)> Public D03_CALIF_LISTA_COD As String
        <VBFixedString(6)> Public D04_CODIGO_LISTA_AGE_RES_COD As String
        <VBFixedString(70)> Public D05_NOMBRE_DIRECCION_LINEA As String
        <VBFixedString(70)> Public D06_NOMBRE_DIRECCION_LINEA As String
        <VBFixedString(70)> Public D07_NOMBRE_DIRECCION_LINEA As String
        <VBFixedString(70)> Public D08_NOMBRE_DIRECCION_LINEA As String
        <VBFixedString(70)> Public D09_NOMBRE_DIRECCION_LINEA As String
        <VBFixedString(70)> Public D010_NOMBRE_PARTE As String
        <VBFixedString(70)> Public D011_NOMBRE_PARTE As String
        <VBFixedString(70)> Public D012_NOMBRE_PARTE As String
        <VBFixedString(70)> Public D013_DIRECCION_PARTE As String
        <VBFixedString(70)> Public D014_DIRECCION_PARTE As String
        <VBFixedString(70)> Public D015_DIRECCION_PARTE As String
        <VBFixedString(70)> Public D016_CIUDAD As String
        <VBFixedString(18)> Public D017_IDENTIFICACION_SUBENTIDAD_PAI As String
        <VBFixedString(18)> Public D018_CODIGO_POSTAL As String
        <VBFixedString(6)> Public D019_PAIS As String
    End Structure

    ''' <summary>
    ''' 446 characters in all: five 70-character fields and sixteen 6-character fields; read and
    ''' discarded.
    ''' </summary>
    Private Structure TpPIA01_DELFOR
        <VBFixedString(6)> Public D01_DATA As String
        <VBFixedString(70)> Public D02_DATA As String
        <VBFixedString(6)> Public D03_DATA As String
        <VBFixedString(6)> Public D04_DATA As String
        <VBFixedString(6)> Public D05_DATA As String
        <VBFixedString(70)> Public D06_DATA As String
        <VBFixedString(6)> Public D07_DATA As String
        <VBFixedString(6)> Public D08_DATA As String
        <VBFixedString(6)> Public D09_DATA As String
        <VBFixedString(70)> Public D010_DATA As String
        <VBFixedString(6)> Public D011_DATA As String
        <VBFixedString(6)> Public D012_DATA As String
        <VBFixedString(6)> Public D013_DATA As String
        <VBFixedString(70)> Public D014_DATA As String
        <VBFixedString(6)> Public D015_DATA As String
        <VBFixedString(6)> Public D016_DATA As String
        <VBFixedString(6)> Public D017_DATA As String
        <VBFixedString(70)> Public D018_DATA As String
        <VBFixedString(6)> Public D019_DATA As String
        <VBFixedString(6)> Public D020_DATA As String
        <VBFixedString(6)> Public D021_DATA As String
    End Structure

    ''' <summary>
    ''' 42 characters in all. D02 holds the quantity as text, which procesarQTY01 converts with
    ''' CDbl.
    ''' </summary>
    Private Structure TpQTY01_DELFOR
        <VBFixedString(6)> Public D01_CALIF_CANTIDAD As String
        <VBFixedString(30)> Public D02_CANTIDAD As String
        <VBFixedString(6)> Public D03_CALIF_UNIDAD_MED As String
    End Structure

    ''' <summary>
    ''' The three RFF layouts are each 6 + 70 + 12 = 88 characters.
    ''' </summary>
    Private Structure TpRFF01_DELFOR
        <VBFixedString(6)> Public D01_CALIF_REFERENCIA As String
        <VBFixedString(70)> Public D02_NUMERO_REFERENCIA As String
        <VBFixedString(12)> Public D03_NUMERO_LINEA As String 'No almacena
    End Structure

    Private Structure TpRFF02_DELFOR
        <VBFixedString(6)> Public D01_CALIF_REFERENCIA As String
        <VBFixedString(70)> Public D02_NUMERO_REFERENCIA As String
        <VBFixedString(12)> Public D03_NUMERO_LINEA As String 'No almacena
    End Structure

    Private Structure TpRFF03_DELFOR
        <VBFixedString(6)> Public D01_CALIF_REFERENCIA As String
        <VBFixedString(70)> Public D02_NUMERO_REFERENCIA As String
        <VBFixedString(12)> Public D03_NUMERO_LINEA As String 'No almacena
    End Structure

    ''' <summary>
    ''' 30 characters in all; only the first field is kept.
    ''' </summary>
    Private Structure TpSCC01_DELFOR
        <VBFixedString(6)> Public D01_INDICADOR_ESTADO_PLA_ENT_COD As String
        <VBFixedString(6)> Public D02_REQUISITOS_ENTREGA_COD As String
        <VBFixedString(6)> Public D03_FRECUENCIA_CODIFICADA As String
        <VBFixedString(6)> Public D04_PLANTILLA_DISPTACH_COD As String
        <VBFixedString(6)> Public D05_TEMPORIZACION_PLANTILLA_DIS_COD As String
    End Structure

    ''' <summary>
    ''' 398 characters in all. Only the sender identification in D01 is used, as the EDI mailbox key
    ''' for the customer lookup.
    ''' </summary>
    Private Structure TpUNB01_DELFOR
        <VBFixedString(70)> Public D01_IDENTIFICACION_EMISOR As String
        <VBFixedString(8)> Public D02_ID_COMPAÑERO_CON_EMI As String
        <VBFixedString(28)> Public D03_DIRECCION_PARA_INV As String
        <VBFixedString(70)> Public D04_IDENTIFICACION_RECIPIENTE As String
        <VBFixedString(8)> Public D05__ID_COMPAÑERO_CON_EMI As String
        <VBFixedString(28)> Public D06_DIRECCION_RUTA As String 'No almacena
        <VBFixedString(186)> Public D07_BLANCOS As String 'No lleva información
    End Structure

    ''' <summary>
    ''' Two characters with no further content.
    ''' </summary>
    Private Structure TpUNS01_DELFOR
        <VBFixedString(2)> Public D01_IDENTIFICACION_SECCION As String
    End Structure

    Private Structure TpUNS02_DELFOR
        <VBFixedString(2)> Public D01_IDENTIFICACION_SECCION As String
    End Structure

    ''' <summary>
    ''' IDEDIFormato is converted with CInt before it reaches the base constructor, so text that is
    ''' not numeric throws here.
    ''' </summary>
    Public Sub New(ByVal IDEDIFormato As String, ByVal Entidad As String, ByVal DirectorioFichero As String, ByVal DirectorioCopia As String)
        MyBase.New(CInt(IDEDIFormato), Entidad, DirectorioFichero, DirectorioCopia)
    End Sub

    ''' <summary>
    ''' Both steps always run, because they are called before their results are combined. A failed
    ''' delete does not stop the read, and the result is True only when both return True.
    ''' </summary>
    Public Overrides Function BorrarLeer() As Boolean
        Dim BorrarOK As Boolean
        Dim LeerOK As Boolean
        Dim MandatoryOK As Boolean

        BorrarOK = Borrar()
        LeerOK = Leer()

        MandatoryOK = BorrarOK And LeerOK
        Return MandatoryOK
    End Function

    ''' <summary>
    ''' Removes all existing EDI sales order headers through ExpertisApp.ExecuteTask. Any exception
    ''' is caught and reported only as False.
    ''' </summary>
    Public Overrides Function Borrar() As Boolean
        Try
            ExpertisApp.ExecuteTask(Of Object)(AddressOf EDIPedidoVentaCabecera.DeleteAll, Nothing)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Drives the whole import: it reads tags in a loop, dispatches each segment, stops at the
    ''' first segment that sets blnError, and then either stores the collected rows and moves the
    ''' file or asks the user first.
    ''' </summary>
    Public Overrides Function Leer() As Boolean
        Dim intFile As Integer
        Dim strBuzon As String = String.Empty
        Dim CliCabEDI As PedidosCabEDI
        Dim blnError As Boolean
        'Variables para la interpretación del fichero EDI
        Dim strTipoSalto As String = String.Empty
        Dim strArticulo As String = String.Empty
        Dim CliLinEDI As PedidosLinEDI
        Dim dtPVC As DataTable
        Dim dtPVL As DataTable
        Dim intSaltoSegmento As Integer

        Dim blnPedidoGuardado As Boolean    'Indica si se ha guardado el pedido o se tiene que añadir la fila

        Dim strNomFichero As String

        ' The default result is True, so an empty path returns True without reading anything.
        Leer = True
        If DirectorioFichero.Length > 0 Then
            strNomFichero = FileName(DirectorioFichero)

            ' FreeFile supplies an unused file number, which every procesar routine receives and
            ' reads from.
            intFile = FreeFile()

            Dim strSalto As String
            ' In Binary mode FileGet on a String reads as many characters as the string already
            ' holds. These five spaces make each tag read exactly five characters.
            strSalto = New String(" "c, 5)
            Dim strPosicionSalto As String
            ' Likewise sized to read the two separator characters that follow each segment body.
            strPosicionSalto = New String(" "c, 2)

            ' Errors from an earlier run are cleared first, so the error list afterwards describes
            ' only this file.
            DeleteEDIErrors()

            Dim PedidoVentaCab As New EDIPedidoVentaCabecera
            Dim PedidoVentaLin As New EDIPedidoVentaLinea

            ' The rows collected during reading go into these two tables. Nothing reaches the
            ' database until the Update calls after the loop.
            dtPVC = PedidoVentaCab.AddNew
            dtPVL = PedidoVentaLin.AddNew

            FileOpen(intFile, DirectorioFichero, OpenMode.Binary, OpenAccess.Read)
            Try

            ' The first tag is read before the loop, and each later tag at the end of the loop
            ' body, so EOF is tested right after every tag read.
            FileGet(intFile, strSalto)

            While Not EOF(intFile)
                Select Case strSalto
                    Case "UNB01"
                        procesarUNB01(intFile, strBuzon)
                    Case "BGM01"
                        procesarBGM01(intFile)
                    Case "DTM01"
                        procesarDTM01(intFile, CliCabEDI)
                    Case "NAD01"
                        procesarNAD01(intFile)
                    Case "CTA01"
                        procesarCTA01(intFile)
                    Case "UNS01"
                        procesarUNS01(intFile)
                    Case "NAD02"
                        ' strBuzon must already hold the sender from UNB01, because procesarNAD02
                        ' filters customers by it. NAD02 also resets blnPedidoGuardado, so the
                        ' next 113 or 99 quantity starts a new header.
                        procesarNAD02(intFile, strTipoSalto, CliCabEDI, blnPedidoGuardado, blnError, strBuzon)
                    Case "LOC01"
                        procesarLOC01(intFile)
                    Case "LOC02"
                        procesarLOC02(intFile)
                    Case "LOC03"
                        procesarLOC03(intFile, CliCabEDI, blnError)
                    Case "LIN01"
                        ' LIN01 sets the article on both the header and the line and resets
                        ' blnPedidoGuardado, so each product line gets its own header row.
                        procesarLIN01(intFile, strArticulo, CliCabEDI, CliLinEDI, blnPedidoGuardado, blnError)
                    Case "IMD01"
                        procesarIMD01(intFile)
                    Case "QTY01"
                        ' intSaltoSegmento receives the IDPedidoEDI of the header row created here
                        ' and later links the line rows to it.
                        procesarQTY01(intFile, CliCabEDI, CliLinEDI, blnPedidoGuardado, intSaltoSegmento, dtPVC, blnError)
                    Case "RFF03"
                        procesarRFF03(intFile, CliCabEDI)
                    Case "RFF02"
                        procesarRFF02(intFile, CliCabEDI, blnError)
                    ' RFF01 and RFF04 share the 88-character layout and are read only to move past
                    ' them.
                    Case "RFF01", "RFF04"
                        'No se procesan los segmentos
                        procesarRFF01(intFile)
                    Case "DTM06"
                        procesarDTM06(intFile)
                    Case "DTM09"
                        procesarDTM09(intFile)
                    Case "SCC01"
                        procesarSCC01(intFile, CliLinEDI)
                    Case "DTM08"
                        ' DTM08 segments are read with the DTM07 layout and handler, which adds a
                        ' line row for the current header ID and the customer's article data.
                        procesarDTM07(intFile, CliLinEDI, intSaltoSegmento, CliCabEDI.cliente, dtPVL, blnError)
                    Case "UNS02"
                        procesarUNS02(intFile)
                    Case "GIS01"
                        procesarGIS01(intFile)
                    Case "PIA01"
                        procesarPIA01(intFile)
                    Case Else
                        ' The error is logged but blnError is not changed, so reading goes on. No
                        ' body is consumed for the unknown tag, so the next separator and tag are
                        ' read from the characters right after it.
                        WriteEDIError("Tag de segmento desconocido: " & strSalto, String.Empty, String.Empty, "Determinar si es un segmento erróneo o si se debe incluir el procesamiento de este segmento en la interpretación de mensajes")
                End Select

                'Comprobar Errores, Saltar procesamiento del fichero
                If blnError Then
                    Leer = False
                    Exit While
                End If

                'Comprueba el siguiente segmento
                FileGet(intFile, strPosicionSalto)
                FileGet(intFile, strSalto)
            End While

            Finally
                ' The file is closed even when a handler throws, for example on a quantity or
                ' reference that does not convert. Such an exception then leaves Leer without
                ' storing anything.
                FileClose(intFile)
            End Try

            ' The headers and lines read are stored and the file archived only when reading
            ' finished without error, or when the user agrees to continue. Otherwise nothing is
            ' stored and the file stays where it is. Leer still returns False after an error,
            ' even if the user continues.
            If Not blnError Then
                ' Headers are stored before lines, in the same order in both branches.
                Dim PedidoClienteCab As New EDIPedidoVentaCabecera
                PedidoClienteCab.Update(dtPVC)
                PedidoVentaLin.Update(dtPVL)
                ' The file is moved to DirectorioCopia under its own name, so it is not picked up
                ' again. A failed move is caught inside MoveAFile.
                MoveAFile(DirectorioFichero, DirectorioCopia & "\" & strNomFichero)
            Else
                ' Answering No leaves both tables unsaved and the file where it is. The EDIError
                ' rows already written stay.
                If MessageBox.Show("Durante el proceso de interpretación se han detectado cabeceras de segmentos o calificadores desconocidos, para más información ver el listado de errores. ¿Desea continuar el proceso?", ExpertisApp.Title(), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim RecepCab As New EDIPedidoVentaCabecera
                    RecepCab.Update(dtPVC)
                    PedidoVentaLin.Update(dtPVL)
                    MoveAFile(DirectorioFichero, DirectorioCopia & "\" & strNomFichero)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Writes one error row straight to the database through EDIError, independently of the order
    ''' tables, so the row stays even if the import is later abandoned.
    ''' </summary>
    Private Sub WriteEDIError(ByVal strErrorDesc As String, ByVal strSegment As String, ByVal strTable As String, ByVal strProcedure As String)
        Dim dtError As DataTable
        Dim NewError As New EDIError

        dtError = NewError.AddNewForm

        dtError.Rows(0).Item("DescError") = strErrorDesc
        dtError.Rows(0).Item("Segmento") = strSegment
        dtError.Rows(0).Item("Tabla") = strTable
        dtError.Rows(0).Item("Procedimiento") = strProcedure

        NewError.Update(dtError)
    End Sub

    ''' <summary>
    ''' Turns yyyymmdd into dd/mm/yyyy, e.g. "20030525" becomes "25/05/2003". With fewer than 6
    ''' characters it returns Nothing, which callers treat as length 0, leaving the date unchanged.
    ''' With fewer than 8 characters it returns Nothing as well.
    ''' </summary>
    Private Function Date2000(ByVal strDate As String) As String
        'Ej. 20030525
        If strDate.Length >= 8 Then
            ' Day comes from positions 6–7, month from 4–5 and year from 0–3. Anything after the
            ' eighth character, such as a time part, is ignored. The caller then assigns the text
            ' to a Date field, which parses it with the current culture's date rules.
            Date2000 = strDate.Substring(6, 2) & "/" & strDate.Substring(4, 2) & "/" & strDate.Substring(0, 4)
        End If
    End Function

    ''' <summary>
    ''' Strips leading zeros one at a time: "000123" becomes "123", and "000" becomes an empty
    ''' string, because Mid on an empty string returns "" and ends the loop.
    ''' </summary>
    Private Function RemoveZero(ByVal strOriginal As String) As String
        While Mid(strOriginal, 1, 1) = "0"
            strOriginal = strOriginal.Substring(1)
        End While
        RemoveZero = strOriginal
    End Function

    ''' <summary>
    ''' Uses File.Move, which fails if the destination already exists; every exception is reported
    ''' only as False.
    ''' </summary>
    Private Function MoveAFile(ByVal strSourceFile As String, ByVal strDestinationFile As String) As Boolean
        Try
            System.IO.File.Move(strSourceFile, strDestinationFile)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the text after the last backslash, e.g. "C:\in\f.edi" gives "f.edi". With no
    ''' backslash, LastIndexOf returns -1 and the whole string is returned.
    ''' </summary>
    Private Function FileName(ByVal DirectorioFichero As String) As String
        If (DirectorioFichero.Length > 0) Then
            Dim Pos As Integer
            Pos = DirectorioFichero.LastIndexOf("\")
            Return DirectorioFichero.Substring(Pos + 1)
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Deletes every stored EDI error through ExpertisApp.ExecuteTask before a new file is read.
    ''' </summary>
    Private Sub DeleteEDIErrors()
        ExpertisApp.ExecuteTask(Of Object)(AddressOf EDIError.DeleteErrores, Nothing)
    End Sub

    ''' <summary>
    ''' The sender identification, trimmed, is handed back ByRef as strBuzon for the customer lookup
    ''' in procesarNAD02.
    ''' </summary>
    Private Sub procesarUNB01(ByVal intFile As Integer, ByRef strBuzon As String)
        Dim UNB01 As New TpUNB01_DELFOR
        FileGet(intFile, UNB01)
        strBuzon = Trim(UNB01.D01_IDENTIFICACION_EMISOR)
    End Sub
    ''' <summary>
    ''' The body is read only to move the file position past it; the same holds for every procesar
    ''' routine that only calls FileGet.
    ''' </summary>
    Private Sub procesarBGM01(ByVal intFile As Integer)
        Dim BGM01 As New TpBGM01_DELFOR
        FileGet(intFile, BGM01)
    End Sub
    ''' <summary>
    ''' The order date comes from the 70-character date field. If Date2000 returns Nothing, the
    ''' header keeps its previous fecha_pedido.
    ''' </summary>
    Private Sub procesarDTM01(ByVal intFile As Integer, ByRef Cabecera As PedidosCabEDI)
        Dim DTM01 As New TpDTM01_DELFOR
        Dim dtmFechaEDI As String
        FileGet(intFile, DTM01)

        dtmFechaEDI = DTM01.D02_FECHA_PERIODO
        dtmFechaEDI = Date2000(Trim(dtmFechaEDI))
        If Len(dtmFechaEDI) > 0 Then Cabecera.fecha_pedido = dtmFechaEDI
    End Sub


    Private Sub procesarNAD01(ByVal intFile As Integer)
        Dim NAD01 As New TpNAD01_DELFOR
        FileGet(intFile, NAD01)
    End Sub
    Private Sub procesarCTA01(ByVal intFile As Integer)
        Dim CTA01 As New TpCTA01_DELFOR
        FileGet(intFile, CTA01)
    End Sub
    Private Sub procesarUNS01(ByVal intFile As Integer)
        Dim UNS01 As New TpUNS01_DELFOR
        FileGet(intFile, UNS01)
    End Sub
    ''' <summary>
    ''' Finds the customer by consignee code and mailbox, then the customer's default delivery
    ''' address. blnError starts True and is cleared only when both lookups find a row, so either
    ''' failure stops Leer at this segment.
    ''' </summary>
    Private Sub procesarNAD02(ByVal intFile As Integer, ByRef strCliente As String, ByRef Cabecera As PedidosCabEDI, ByRef blnPedidoGuardado As Boolean, ByRef blnError As Boolean, ByVal strBuzon As String)
        blnError = True
        Dim dtClientes As DataTable
        Dim NAD02 As New TpNAD02_DELFOR
        Dim strCodAcceso As String
        Dim dtClienteDir As DataTable
        FileGet(intFile, NAD02)

        strCodAcceso = Trim(NAD02.D02_ID_PARTE)
        Dim Cliente As New Cliente
        Dim Filtro As New Filter
        ' Both conditions must match: the trimmed party ID as IDConsignatario and the UNB01 sender
        ' as IdBuzonEDI.
        Filtro.Add(New StringFilterItem("IDConsignatario", strCodAcceso))
        Filtro.Add(New StringFilterItem("IdBuzonEDI", strBuzon))
        dtClientes = Cliente.Filter(Filtro)
        If Not IsNothing(dtClientes) AndAlso dtClientes.Rows.Count > 0 Then
            ' When several customers match, only the first row is used.
            Cabecera.cliente = dtClientes.Rows(0).Item("IDCliente")
            Cabecera.CODIGO_CONSIGNATORIO = strCodAcceso
            'Busca la dirección de envío
            Dim ClienteDireccion As New ClienteDireccion
            Filtro.Clear()
            Filtro.Add(New StringFilterItem("IDCliente", Cabecera.cliente))
            ' Only an address flagged Predeterminada qualifies, and the first such row is taken.
            Filtro.Add(New BooleanFilterItem("Predeterminada", True))
            dtClienteDir = ClienteDireccion.Filter(Filtro)
            If Not IsNothing(dtClienteDir) AndAlso dtClienteDir.Rows.Count > 0 Then
                Cabecera.id_direccion_envio = dtClienteDir.Rows(0).Item("IDDireccion")
                blnError = False
            Else
                WriteEDIError(" No se ha encontrado una direción de envío predeterminada para el cliente : " & Cabecera.cliente, "NAD02", "tbClienteDireccion", "Revise en la tabla de direcciones de clientes si tiene el campo Prederminada = 1 para el cliente " & Cabecera.cliente)
            End If
        Else
            WriteEDIError(" No se ha encontrado un cliente con el código de consignatario: " & strCodAcceso & " y Buzón EDI: " & strBuzon, "NAD02", "tbMaestroCliente", "Revise en la tabla maestro de clientes esta información en los campos IDConsignatario e IDBuzonEDI")
        End If
        ' Reset whatever the outcome, so the next 113 or 99 quantity creates a new header row.
        blnPedidoGuardado = False
    End Sub
    Private Sub procesarLOC01(ByVal intFile As Integer)
        Dim LOC01 As New TpLOC01_DELFOR
        FileGet(intFile, LOC01)
    End Sub

    Private Sub procesarLOC02(ByVal intFile As Integer)
        Dim LOC02 As New TpLOC02_DELFOR
        FileGet(intFile, LOC02)
    End Sub


    ''' <summary>
    ''' Fills the destination plant or the unloading point from the location description. An unknown
    ''' qualifier is logged and blnError stays False, so reading continues.
    ''' </summary>
    Private Sub procesarLOC03(ByVal intFile As Integer, ByRef Cabecera As PedidosCabEDI, ByRef blnError As Boolean)
        blnError = False
        Dim LOC03 As New TpLOC03_DELFOR
        FileGet(intFile, LOC03)
        Dim strCalificador As String
        strCalificador = Trim(LOC03.D01_CALIF_LUGAR)

        Select Case strCalificador
            ' Qualifier 11 becomes CODIGO_PLANTA_DESTINO, later stored as Muelle in the header
            ' row.
            Case "11"
                Cabecera.CODIGO_PLANTA_DESTINO = Trim(LOC03.D02_DESC_LUGAR)
            Case "159"
                Cabecera.PUNTO_DESCARGA = Trim(LOC03.D02_DESC_LUGAR)
            Case Else
                WriteEDIError("Calificador de segmento desconocido: " & Trim(LOC03.D01_CALIF_LUGAR), "LOC03", String.Empty, "Determinar si es un calificador erróneo o si se debe incluir el procesamiento de este calificador en la interpretación de mensajes")
        End Select
    End Sub

    ''' <summary>
    ''' Maps the customer's part reference to an internal article and loads its description,
    ''' customer reference data, revision and default warehouse into the line. A missing
    ''' customer-article link or a missing article leaves blnError True and stops the file.
    ''' </summary>
    Private Sub procesarLIN01(ByVal intFile As Integer, ByRef strArticulo As String, ByRef Cabecera As PedidosCabEDI, ByRef Linea As PedidosLinEDI, ByRef blnPedidoGuardado As Boolean, ByRef blnError As Boolean)
        blnError = True
        Dim LIN01 As New TpLIN01_DELFOR
        FileGet(intFile, LIN01)

        Dim strCliente As String
        Dim strRefArticuloCliente As String

        strCliente = Cabecera.cliente
        ' Leading zeros are stripped, so a reference "000456" is looked up as "456" in RefCliente.
        strRefArticuloCliente = RemoveZero(Trim(LIN01.D03_ID_PRODUCTO))

        Dim dtArticulo As DataTable

        ''Buscamos el articulo interno a partir del codigo de pieza de cliente.
        ''Recogemos tambien la referencia y el alamcen asociados a este
        Dim ArticuloCliente As New ArticuloCliente
        Dim Filtro As New Filter
        Filtro.Add(New StringFilterItem("IDCliente", strCliente))
        Filtro.Add(New StringFilterItem("RefCliente", strRefArticuloCliente))
        ' The lookup uses Cabecera.cliente, so NAD02 must come before LIN01 for a match.
        dtArticulo = ArticuloCliente.Filter(Filtro)

        If Not IsNothing(dtArticulo) AndAlso dtArticulo.Rows.Count > 0 Then
            strArticulo = Nz(dtArticulo.Rows(0).Item("IDArticulo"), String.Empty)

            ''Comprobamos que existe el artículo 
            Dim Articulo As New Articulo
            Dim dtArticuloAux As DataTable
            dtArticuloAux = Articulo.Filter(New StringFilterItem("IDArticulo", strArticulo))

            If Not IsNothing(dtArticuloAux) AndAlso dtArticuloAux.Rows.Count > 0 Then
                Cabecera.articulo = strArticulo
                Linea.articulo = strArticulo
                Linea.referencia_cliente = strRefArticuloCliente
                Linea.descripcion_articulo = Nz(dtArticuloAux.Rows(0).Item("DescArticulo"), String.Empty)
                Linea.DENOMINACION_REFERENCIA = Nz(dtArticulo.Rows(0).Item("DescRefCliente"), String.Empty)
                Linea.Revision = Nz(dtArticulo.Rows(0).Item("Revision"), String.Empty)
                ' The error is cleared before the warehouse lookup, so a missing default warehouse
                ' is only logged and Linea.almacen keeps its previous value.
                blnError = False

                'Recuperamos el almacen predeterminado que tiene el artículo
                Dim ArticuloAlmacen As New ArticuloAlmacen
                Dim dtArticuloAlmacen As DataTable
                Filtro.Clear()
                Filtro.Add(New StringFilterItem("IDArticulo", strArticulo))
                Filtro.Add(New BooleanFilterItem("Predeterminado", True))
                dtArticuloAlmacen = ArticuloAlmacen.Filter(Filtro)

                If Not IsNothing(dtArticuloAlmacen) AndAlso dtArticuloAlmacen.Rows.Count > 0 Then
                    Linea.almacen = Nz(dtArticuloAlmacen.Rows(0).Item("IDAlmacen"), String.Empty)
                Else
                    WriteEDIError("El artículo : " & strArticulo & " no tiene un almacén predeterminado asociado", "LIN01", "tbMaestroArticuloAlmacen", "Revisar el maestro artículo almacén.")
                End If
            Else
                WriteEDIError("El codigo de artículo : " & strRefArticuloCliente & " no existe.", "LIN01", "tbMaestroArticulo", "Revisar el maestro artículos.")
            End If
        Else
            WriteEDIError("El codigo de artículo : " & strRefArticuloCliente & " no existe", "LIN01", "tbArticuloCliente", "Revisar dentro las piezas suministradas al cliente: " & strCliente & " si no existe, hay que darla de alta.")
        End If

        ' Reset after every LIN01, so its first 113 or 99 quantity creates a fresh header row.
        blnPedidoGuardado = False
    End Sub

    Private Sub procesarIMD01(ByVal intFile As Integer)
        Dim IMD01 As New TpIMD01_DELFOR
        FileGet(intFile, IMD01)
    End Sub

    ''' <summary>
    ''' Stores cumulative header quantities by qualifier. For 113 or 99 it also creates the header
    ''' row once per NAD02 or LIN01 and sets the line quantity that later DTM08 rows use.
    ''' </summary>
    Private Sub procesarQTY01(ByVal intFile As Integer, ByRef Cabecera As PedidosCabEDI, ByRef Linea As PedidosLinEDI, ByRef blnPedidoGuardado As Boolean, ByRef lngIDPedido As Long, ByRef dtPVC As DataTable, ByRef blnError As Boolean)
        blnError = False
        Dim QTY01 As New TpQTY01_DELFOR
        Dim strCalificador As String
        FileGet(intFile, QTY01)

        strCalificador = Trim(QTY01.D01_CALIF_CANTIDAD)

        Select Case strCalificador
            ' Qualifiers 48 and 71 are accepted without storing anything; only unlisted qualifiers
            ' are logged.
            Case "48"

            Case "70"
                If Len(Trim(QTY01.D02_CANTIDAD)) > 0 Then Cabecera.cantidad_acumulada_recibida = CDbl(Trim(QTY01.D02_CANTIDAD))
            Case "71"

            Case "78"
                If Len(Trim(QTY01.D02_CANTIDAD)) > 0 Then Cabecera.CANTIDAD_ACUMULADA_PRO = CDbl(Trim(QTY01.D02_CANTIDAD))
            Case "83"
                If Len(Trim(QTY01.D02_CANTIDAD)) > 0 Then Cabecera.cantidad_acumulada_retrasada = CDbl(Trim(QTY01.D02_CANTIDAD))
            ' Example: after LIN01, a QTY01 with qualifier 113 and quantity "500" adds one header
            ' row. A second 113 for the same line adds no header but changes cantidad_pedida for
            ' the rows that follow.
            Case "113", "99"
                If Not blnPedidoGuardado Then
                    'Guardar la cabecera del pedido

                    Dim PedidoVentaEDI As New EDIPedidoVentaCabecera
                    Dim dtEDI As DataTable
                    ' AddNewForm is used only to get a new IDPedidoEDI; the row it returns is not
                    ' stored.
                    dtEDI = PedidoVentaEDI.AddNewForm()
                    Dim Fila As DataRow = dtPVC.NewRow()
                    Fila.Item("IDPedidoEDI") = dtEDI.Rows(0).Item("IDPedidoEDI")
                    Fila.Item("FechaPedido") = Cabecera.fecha_pedido
                    Fila.Item("IDCliente") = Cabecera.cliente
                    Fila.Item("IDArticulo") = Cabecera.articulo
                    Fila.Item("IDConsignatario") = Cabecera.CODIGO_CONSIGNATORIO
                    Fila.Item("IDDireccionEnvio") = Cabecera.id_direccion_envio

                    Fila.Item("PedidoCliente") = Cabecera.pedido_cliente
                    Fila.Item("Muelle") = Cabecera.CODIGO_PLANTA_DESTINO
                    Fila.Item("PuntoDescarga") = Cabecera.PUNTO_DESCARGA
                    Fila.Item("IDUltimoAlbaran") = Cabecera.ultimo_albaran
                    Fila.Item("QAcumuladaRecibida") = Cabecera.cantidad_acumulada_recibida
                    Fila.Item("QAcumuladaPrograma") = Cabecera.CANTIDAD_ACUMULADA_PRO
                    Fila.Item("QAcumuladaRetrasada") = Cabecera.cantidad_acumulada_retrasada
                    ' The ID is passed back ByRef to Leer, which hands it to every later DTM08
                    ' line row.
                    lngIDPedido = Fila.Item("IDPedidoEDI")

                    Dim ProgramaCabecera As New ProgramaCabecera
                    Dim dtAuxPrograma As DataTable
                    Dim Filtro As New Filter
                    Filtro.Add(New StringFilterItem("IDCliente", Cabecera.cliente))
                    Filtro.Add(New StringFilterItem("IDArticulo", Cabecera.articulo))
                    Filtro.Add(New BooleanFilterItem("Activo", True))
                    Filtro.Add(New BooleanFilterItem("EDI", True))
                    ' Looks for an active EDI program for this customer and article. When one
                    ' matches, the first row supplies IDPedido and IDPrograma; otherwise those
                    ' columns stay unset.
                    dtAuxPrograma = ProgramaCabecera.Filter(Filtro)

                    If Not IsNothing(dtAuxPrograma) AndAlso dtAuxPrograma.Rows.Count > 0 Then
                        Fila.Item("IDPedido") = dtAuxPrograma.Rows(0).Item("IDPedido")
                        Fila.Item("IDPrograma") = dtAuxPrograma.Rows(0).Item("IDPrograma")
                    End If

                    ' The row is only added to dtPVC here and is written to the database by Leer
                    ' at the end.
                    dtPVC.Rows.Add(Fila)
                    blnPedidoGuardado = True
                End If

                'Guardar la Linea
                Linea.numero_pedido = lngIDPedido
                If Len(Trim(QTY01.D02_CANTIDAD)) > 0 Then Linea.cantidad_pedida = CDbl(Trim(QTY01.D02_CANTIDAD))

            Case Else
                WriteEDIError("Calificador de segmento desconocido: " & strCalificador, "QTY01", String.Empty, "Determinar si es un calificador erróneo o si se debe incluir el procesamiento de este calificador en la interpretación de mensajes")
        End Select

    End Sub

    ''' <summary>
    ''' The last delivery note number is stored, or 0 when the reference is blank. The text goes to
    ''' a Long field, so a reference that is not numeric throws.
    ''' </summary>
    Private Sub procesarRFF03(ByVal intFile As Integer, ByRef Cabecera As PedidosCabEDI)
        Dim RFF03 As New TpRFF03_DELFOR
        Dim strNumReferencia As String

        FileGet(intFile, RFF03)

        If Len(Trim(RFF03.D02_NUMERO_REFERENCIA)) > 0 Then
            strNumReferencia = Trim(RFF03.D02_NUMERO_REFERENCIA)
            Cabecera.ultimo_albaran = strNumReferencia
        Else
            Cabecera.ultimo_albaran = 0
        End If
    End Sub

    Private Sub procesarRFF01(ByVal intFile As Integer)
        Dim RFF01 As New TpRFF01_DELFOR
        FileGet(intFile, RFF01)
    End Sub


    ''' <summary>
    ''' Sets the customer's order number from qualifiers BO or ON. CO and AAL are accepted silently,
    ''' and other qualifiers are logged without stopping the file.
    ''' </summary>
    Private Sub procesarRFF02(ByVal intFile As Integer, ByRef Cabecera As PedidosCabEDI, ByRef blnError As Boolean)
        blnError = False
        Dim RFF02 As New TpRFF02_DELFOR
        Dim strCalificador As String
        FileGet(intFile, RFF02)

        strCalificador = Trim(RFF02.D01_CALIF_REFERENCIA)
        Select Case strCalificador
            Case "BO", "ON"
                ' Leading zeros are dropped, e.g. "00789" becomes "789".
                Cabecera.pedido_cliente = RemoveZero(Trim(RFF02.D02_NUMERO_REFERENCIA))
            Case "CO"

            Case "AAL"
                'Valor no implementado (Número de crédito emitido)
            Case Else
                WriteEDIError("Calificador de segmento desconocido: " & strCalificador, "RFF02", String.Empty, "Determinar si es un calificador erróneo o si se debe incluir el procesamiento de este calificador en la interpretación de mensajes")
        End Select
    End Sub

    ''' <summary>
    ''' Read only to move past it; the date is not kept.
    ''' </summary>
    Private Sub procesarDTM06(ByVal intFile As Integer)
        Dim DTM06 As New TpDTM06_DELFOR
        FileGet(intFile, DTM06)
        'Foto de la fecha de planificación del año acumulado
    End Sub
    Private Sub procesarDTM08(ByVal intFile As Integer)
        Dim DTM08 As New TpDTM08_DELFOR
        FileGet(intFile, DTM08)
    End Sub


    ''' <summary>
    ''' Read and discarded.
    ''' </summary>
    Private Sub procesarDTM09(ByVal intFile As Integer)
        Dim DTM09 As New TpDTM09_DELFOR
        FileGet(intFile, DTM09)
    End Sub
    ''' <summary>
    ''' Only the trimmed first field is kept, as the line's EDI status for the next line rows.
    ''' </summary>
    Private Sub procesarSCC01(ByVal intFile As Integer, ByRef Linea As PedidosLinEDI)
        Dim SCC01 As New TpSCC01_DELFOR
        FileGet(intFile, SCC01)

        Linea.Estado_EDI = Trim(SCC01.D01_INDICADOR_ESTADO_PLA_ENT_COD)
    End Sub
    ''' <summary>
    ''' Handles segments tagged DTM08. For qualifiers 17, 2 and 64 it sets the delivery date and
    ''' adds a line row built from the current line state and header ID; qualifiers 50, 51 and 52
    ''' are accepted without effect.
    ''' </summary>
    Private Sub procesarDTM07(ByVal intFile As Integer, ByRef Linea As PedidosLinEDI, ByRef lngIDPedido As Long, ByRef strCliente As String, ByRef dtPVL As DataTable, ByRef blnError As Boolean)
        blnError = False
        Dim DTM07 As New TpDTM07_DELFOR
        Dim dtmFechaEDI As String

        FileGet(intFile, DTM07)
        Dim strCalificador As String
        strCalificador = Trim(DTM07.D01_CALIF_FECHA_PER)
        Select Case strCalificador
            ' Example: qualifier 2 with "20030525" gives FechaEntrega 25/05/2003 and QProgramada
            ' from the last 113 or 99 quantity. An empty date still adds a row, with the previous
            ' fecha_entrega.
            Case "17", "2", "64"
                dtmFechaEDI = Date2000(Trim(DTM07.D02_FECHA_PERIODO))
                If Len(dtmFechaEDI) > 0 Then Linea.fecha_entrega = dtmFechaEDI
                'Se crea el segmento de PVL
                Dim datFila As DataRow
                datFila = dtPVL.NewRow
                datFila.Item("IDPedidoEDI") = lngIDPedido
                datFila.Item("IDArticulo") = Linea.articulo
                datFila.Item("DescArticulo") = Linea.descripcion_articulo
                datFila.Item("RefCliente") = Linea.referencia_cliente
                datFila.Item("DescRefCliente") = Linea.DENOMINACION_REFERENCIA
                datFila.Item("Revision") = Linea.Revision
                datFila.Item("IDAlmacen") = Linea.almacen
                datFila.Item("FechaEntrega") = Linea.fecha_entrega
                datFila.Item("QProgramada") = Linea.cantidad_pedida
                datFila.Item("IDEstadoEDI") = Linea.Estado_EDI
                ' Every line row is created flagged for processing.
                datFila.Item("Procesar") = 1
                dtPVL.Rows.Add(datFila)
            Case "50"
                ' Valor no implementado (Fecha (del último albarán emitido))
            Case "52"
                ' Valor no implementado (Fecha de prevista recepción)
            Case "51"
                ' Valor no implementado (Fecha de entrega(planta descarga))
            Case Else
                WriteEDIError("Calificador de segmento desconocido: " & Trim(DTM07.D01_CALIF_FECHA_PER), "DTM07", String.Empty, "Determinar si es un calificador erróneo o si se debe incluir el procesamiento de este calificador en la interpretación de mensajes")
        End Select

    End Sub

    ''' <summary>
    ''' Two characters read and discarded.
    ''' </summary>
    Private Sub procesarUNS02(ByVal intFile As Integer)
        Dim UNS02 As New TpUNS02_DELFOR
        FileGet(intFile, UNS02)
    End Sub

    ''' <summary>
    ''' Read and discarded.
    ''' </summary>
    Private Sub procesarGIS01(ByVal intFile As Integer)
        Dim GIS01 As New TpGIS01_DELFOR
        FileGet(intFile, GIS01)
    End Sub

    ''' <summary>
    ''' Read and discarded.
    ''' </summary>
    Private Sub procesarPIA01(ByVal intFile As Integer)
        Dim PIA01 As New TpPIA01_DELFOR
        FileGet(intFile, PIA01)
    End Sub
End Class
