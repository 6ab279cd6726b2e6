' Declares serializable data holders nested in FicherosModeloDetalle that bundle the arguments and
' results of file generation: text declarations, generic XML, Facturae XML, EDI, Intrastat and a
' GAIA XML layout, plus field and number formatting, template copying and path updates. Most come
' in pairs: a Preparar class carries the source DataTable and the
' PlantillaPersonalizadaInfoRequest for a whole file, and a matching ProcesarBucle class carries
' row-level state such as the current rows and a target DataRow or XmlNode. Every constructor only
' copies its arguments into public fields without checks, so any reference field can be Nothing.
' Option Compare Text makes string = and Like comparisons in this file ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System.Xml
Imports Cyrinex.Expertis.Business.ImportExport
Imports Cyrinex.Expertis.Engine.DAL
Imports System.math

Partial Public Class FicherosModeloDetalle
	Inherits BusinessHelper

	''' <summary>
	''' IDPrimaryKey is an array left as Nothing until assigned, so readers must handle Nothing as
	''' well as an empty array.
	''' </summary>
	<Serializable()>
	Public Class EstDatosFicheroEDI
		Public IDPrimaryKey() As Integer
		Public IDAgrupEDI As BusinessEnum.enumFichEDIAgrup
		Public IDEDIFormato As String
	End Class
	''' <summary>
	''' Both declaration values are plain Integers, so an unset instance carries 0 for each rather
	''' than Nothing.
	''' </summary>
	<Serializable()>
	Public Class EstDatosFicheroIntrastat
		Public IDFichero As String
		Public NDeclaracionIVA As Integer
		Public AñoDeclaracionIVA As Integer
	End Class
	<Serializable()>
	Partial Public Class EstFinalDataFile
		''' <summary>
		''' The Nullable members (PeriodoDeclaracion, Mes, Trimestre and the date limits) let a
		''' period stay unset instead of holding 0 or a default date, so readers must test HasValue
		''' before reading Value.
		''' </summary>
		Public IDTipoFichero As String
		Public Año As Integer
		Public PeriodoDeclaracion As Nullable(Of BusinessEnum.enumFichPeriodoDeclaracion)
		Public AñoDeclaracionIVA As Integer
		Public NDeclaracionIVA As Integer
		Public Mes As Nullable(Of Integer)
		Public DescMes As String
		Public Trimestre As Nullable(Of BusinessEnum.EnumTrimestreDeclaracion)
		Public TextoTrimestre As String
		Public FechaDesde As Nullable(Of Date)
		Public FechaHasta As Nullable(Of Date)
		Public CodAdmon As String
		Public EscribirEnLinea As Boolean
		Public DeclaComplemen As String
		Public DeclaSustit As String
		Public NumDeclaAnt As String
		Public TipoSalida As BusinessEnum.enumTipoSalidaFicheroDeclaracion
		Public FiltroFacturae As Filter
		Public Periodo As String
		Public CIF As String
		Public DeclararResultadoTabla As Boolean
		Public IDDeclaracion As Integer
		Public TipoCuestionarioRMDesc As String
		Public TipoCuestionarioRM As Integer
		''' <summary>
		''' Starts as Nothing and no schema is imposed here; its columns are whatever the producer
		''' builds.
		''' </summary>
		Public ClavesBalances As DataTable
		''' <summary>
		''' A second date range beside FechaDesde/FechaHasta; each limit is Nullable on its own, so
		''' one can be set without the other.
		''' </summary>
		Public FechaDesdeAnterior As Nullable(Of Date)
		Public FechaHastaAnterior As Nullable(Of Date)
		''' <summary>
		''' Four independent flags; nothing here prevents all being False or all being True.
		''' </summary>
		Public Balance As Boolean
		Public PYG As Boolean
		Public FlujosEfectivo As Boolean
		Public Patrimonio As Boolean
	End Class

	''' <summary>
	''' Paths and printer name are plain strings with no validation at this level.
	''' </summary>
	<Serializable()>
	Public Class EstConfFichero
		Public CopiaAdic As Boolean
		Public StrRutaProgram As String
		Public NomImpresora As String
		Public StrRutaPDF As String
	End Class


	''' <summary>
	''' Datos is created by its field initializer, so a new instance never starts with Nothing
	''' there; CIF exists both here and inside Datos, and the two are not kept in step.
	''' </summary>
	<Serializable()>
	Public Class DatosInforme
		Public Datos As New EstFinalDataFile
		Public Procedure As String
		Public CIF As String
	End Class

	<Serializable()>
	Public Class DataReordenarSec
		Public IDModelo As String
		Public Pagina As String
		Public Longitud As Integer
		Public Numero As Integer
		Public NumeroAnterior As Integer
		Public Delete As Boolean

		''' <summary>
		''' Leaves strings as Nothing, the integers as 0 and Delete as False, which differs from the
		''' other overload where NumeroAnterior defaults to -1.
		''' </summary>
		Public Sub New()
		End Sub

		''' <summary>
		''' Parameters share the field names, and VB names ignore case, so Me. is required to reach
		''' the fields. Omitting the last two arguments gives NumeroAnterior = -1 and Delete =
		''' False.
		''' </summary>
		Public Sub New(ByVal IDModelo As String, ByVal Pagina As String, ByVal Longitud As Integer, ByVal Numero As Integer, Optional ByVal NumeroAnterior As Integer = -1, Optional ByVal Delete As Boolean = False)
			Me.IDModelo = IDModelo
			Me.Pagina = Pagina
			Me.Longitud = Longitud
			Me.Numero = Numero
			Me.NumeroAnterior = NumeroAnterior
			Me.Delete = Delete
		End Sub
	End Class

	<Serializable()>
	Public Class DataPrepararModelo
		Public DtDatos As DataTable
		Public RtReq As PlantillaPersonalizadaInfoRequest

		Public Sub New()
		End Sub

		Public Sub New(ByVal DtDatos As DataTable, ByVal RtReq As PlantillaPersonalizadaInfoRequest)
			Me.DtDatos = DtDatos
			Me.RtReq = RtReq
		End Sub
	End Class

	''' <summary>
	''' Same shape as an output of table preparation: the resulting table plus a
	''' DataFicheroTextoLog.
	''' </summary>
	<Serializable()>
	Public Class DataResultPrepararModelo
		Public dt As DataTable
		Public Log As DataFicheroTextoLog

		Public Sub New()
		End Sub

		''' <summary>
		''' Because VB identifiers ignore case, Log on the right resolves to the parameter log, not
		''' the field, so the argument is what gets stored.
		''' </summary>
		Public Sub New(ByVal dt As DataTable, ByVal log As DataFicheroTextoLog)
			Me.dt = dt
			Me.Log = Log
		End Sub
	End Class

	<Serializable()>
	Public Class DataProcesarBucle
		Public DrNewLinea As DataRow
		Public DtAux As DataTable
		Public DrFil As DataRow()
		Public DrS As DataRow
		Public RtReq As PlantillaPersonalizadaInfoRequest
		Public DsDatosBucle As DataSet
		''' <summary>
		''' False both by initializer and by the optional parameter, so either constructor leaves it
		''' False unless passed explicitly.
		''' </summary>
		Public EsFicheroModeloDeclaDatos As Boolean = False
		Public Sub New()

		End Sub

		''' <summary>
		''' DsDatosBucle is optional and stays Nothing when omitted.
		''' </summary>
		Public Sub New(ByVal DrNewLinea As DataRow, ByVal DtAux As DataTable, ByVal DrFil As DataRow(), ByVal DrS As DataRow, ByVal RtReq As PlantillaPersonalizadaInfoRequest, Optional ByVal DsDatosBucle As DataSet = Nothing, Optional ByVal EsFicheroModeloDeclaDatos As Boolean = False)
			Me.DrNewLinea = DrNewLinea
			Me.DtAux = DtAux
			Me.DrFil = DrFil
			Me.DrS = DrS
			Me.RtReq = RtReq
			Me.DsDatosBucle = DsDatosBucle
			Me.EsFicheroModeloDeclaDatos = EsFicheroModeloDeclaDatos
		End Sub
	End Class


	<Serializable()>
	Public Class DataPrepararModeloXML
		Public DtDatos As DataTable
		Public RtReq As PlantillaPersonalizadaInfoRequest
		Public NomFichero As String

		Public Sub New()
		End Sub
		Public Sub New(ByVal DtDatos As DataTable, ByVal RtReq As PlantillaPersonalizadaInfoRequest, ByVal NomFichero As String)
			Me.DtDatos = DtDatos
			Me.RtReq = RtReq
			Me.NomFichero = NomFichero
		End Sub
	End Class

	''' <summary>
	''' The field is spelled Drbucle and the parameter DrBucle; since case is ignored, the parameter
	''' hides the field and only Me.Drbucle reaches it.
	''' </summary>
	<Serializable()>
	Public Class DataProcesarBucleXML
		Public XMLDoc As XmlDocument
		Public XNodo As XmlNode
		Public Dr As DataRow
		Public Dt As DataTable
		Public RtReq As PlantillaPersonalizadaInfoRequest
		Public Drbucle As DataRow

		Public Sub New()
		End Sub
		Public Sub New(ByVal XMLDoc As XmlDocument, ByVal XNodo As XmlNode, ByVal Dr As DataRow, ByVal Dt As DataTable, ByVal RtReq As PlantillaPersonalizadaInfoRequest, Optional ByVal DrBucle As DataRow = Nothing)
			Me.XMLDoc = XMLDoc
			Me.XNodo = XNodo
			Me.Dr = Dr
			Me.Dt = Dt
			Me.RtReq = RtReq
			Me.Drbucle = DrBucle
		End Sub
	End Class

	''' <summary>
	''' Extends the XML input shape with FichResult and the Filter FilFact.
	''' </summary>
	<Serializable()>
	Public Class DataPrepararModeloXMLFacturae
		Public DtDatos As DataTable
		Public RtReq As PlantillaPersonalizadaInfoRequest
		Public FichResult As EstDatosFichero
		Public FilFact As Filter

		Public Sub New()
		End Sub
		Public Sub New(ByVal DtDatos As DataTable, ByVal RtReq As PlantillaPersonalizadaInfoRequest, ByVal FichResult As EstDatosFichero, ByVal FilFact As Filter)
			Me.DtDatos = DtDatos
			Me.RtReq = RtReq
			Me.FichResult = FichResult
			Me.FilFact = FilFact
		End Sub
	End Class

	''' <summary>
	''' Mirrors DataProcesarBucleXML with FilFact added; DrBucle is optional and stays Nothing when
	''' omitted.
	''' </summary>
	<Serializable()>
	Public Class DataProcesarBucleXMLFacturae
		Public XmlDoc As XmlDocument
		Public XNodo As XmlNode
		Public Dr As DataRow
		Public Dt As DataTable
		Public RtReq As PlantillaPersonalizadaInfoRequest
		Public FilFact As Filter
		Public DrBucle As DataRow

		Public Sub New()
		End Sub
		Public Sub New(ByVal XmlDoc As XmlDocument, ByVal XNodo As XmlNode, ByVal Dr As DataRow, ByVal Dt As DataTable, ByVal RtReq As PlantillaPersonalizadaInfoRequest, ByVal FilFact As Filter, Optional ByVal DrBucle As DataRow = Nothing)
			Me.XmlDoc = XmlDoc
			Me.XNodo = XNodo
			Me.Dr = Dr
			Me.Dt = Dt
			Me.RtReq = RtReq
			Me.FilFact = FilFact
			Me.DrBucle = DrBucle
		End Sub
	End Class


	<Serializable()>
	Public Class DataPrepararModeloEDI
		Public DtDatos As DataTable
		Public RtReq As PlantillaPersonalizadaInfoRequest
		''' <summary>
		''' Created by the initializer, but the parameterized constructor overwrites it with its
		''' argument, which may be Nothing.
		''' </summary>
		Public DatosEdi As New EstDatosFicheroEDI

		Public Sub New()
		End Sub

		Public Sub New(ByVal DtDatos As DataTable, ByVal RtReq As PlantillaPersonalizadaInfoRequest, ByVal DatosEdi As EstDatosFicheroEDI)
			Me.DtDatos = DtDatos
			Me.RtReq = RtReq
			Me.DatosEdi = DatosEdi
		End Sub
	End Class

	<Serializable()>
	Public Class DataProcesarBucleEDI
		Public DrNewLinea As DataRow
		Public DtAux As DataTable
		Public DrFil As DataRow()
		Public DrS As DataRow
		Public RtReq As PlantillaPersonalizadaInfoRequest
		''' <summary>
		''' Carries a single Integer key, where EstDatosFicheroEDI holds an array of them.
		''' </summary>
		Public IDKey As Integer
		Public TipoEDI As BusinessEnum.enumFichEDIAgrup

		Public Sub New()
		End Sub
		Public Sub New(ByVal DrNewLinea As DataRow, ByVal DtAux As DataTable, ByVal DrFil As DataRow(), ByVal DrS As DataRow, ByVal RtReq As PlantillaPersonalizadaInfoRequest, ByVal IDKey As Integer, ByVal TipoEDI As BusinessEnum.enumFichEDIAgrup)
			Me.DrNewLinea = DrNewLinea
			Me.DtAux = DtAux
			Me.DrFil = DrFil
			Me.DrS = DrS
			Me.RtReq = RtReq
			Me.IDKey = IDKey
			Me.TipoEDI = TipoEDI
		End Sub
	End Class


	<Serializable()>
	Public Class DataPrepararModeloIntrastat
		Public DtDatos As DataTable
		Public RtReq As PlantillaPersonalizadaInfoRequest
		''' <summary>
		''' Created by the initializer, but the parameterized constructor overwrites it with its
		''' argument, which may be Nothing.
		''' </summary>
		Public DatosIns As New EstDatosFicheroIntrastat

		Public Sub New()
		End Sub

		Public Sub New(ByVal DtDatos As DataTable, ByVal RtReq As PlantillaPersonalizadaInfoRequest, ByVal DatosIns As EstDatosFicheroIntrastat)
			Me.DtDatos = DtDatos
			Me.RtReq = RtReq
			Me.DatosIns = DatosIns
		End Sub
	End Class

	<Serializable()>
	Public Class DataProcesarBucleIntrastat
		Public DrNewLinea As DataRow
		Public DtAux As DataTable
		Public DrFil As DataRow()
		Public DrS As DataRow
		Public RtReq As PlantillaPersonalizadaInfoRequest
		Public NDeclaracionIVA As Integer
		Public AñoDeclaracionIVA As Integer

		Public Sub New()
		End Sub
		''' <summary>
		''' The year comes before the number here, the reverse of the field order, so positional
		''' callers must pass AñoDeclaracionIVA first; swapping them compiles silently since both
		''' are Integer.
		''' </summary>
		Public Sub New(ByVal DrNewLinea As DataRow, ByVal DtAux As DataTable, ByVal DrFil As DataRow(), ByVal DrS As DataRow, ByVal RtReq As PlantillaPersonalizadaInfoRequest, ByVal AñoDeclaracionIVA As Integer, ByVal NDeclaracionIVA As Integer)
			Me.DrNewLinea = DrNewLinea
			Me.DtAux = DtAux
			Me.DrFil = DrFil
			Me.DrS = DrS
			Me.RtReq = RtReq
			Me.AñoDeclaracionIVA = AñoDeclaracionIVA
			Me.NDeclaracionIVA = NDeclaracionIVA
		End Sub
	End Class


	''' <summary>
	''' Field for field the same as DataPrepararModeloXML, kept as a separate type.
	''' </summary>
	<Serializable()>
	Public Class DataPrepararModeloGAIAXMLTLR
		Public DtDatos As DataTable
		Public RtReq As PlantillaPersonalizadaInfoRequest
		Public NomFichero As String

		Public Sub New()
		End Sub
		Public Sub New(ByVal DtDatos As DataTable, ByVal RtReq As PlantillaPersonalizadaInfoRequest, ByVal NomFichero As String)
			Me.DtDatos = DtDatos
			Me.RtReq = RtReq
			Me.NomFichero = NomFichero
		End Sub
	End Class

	''' <summary>
	''' Field for field the same as DataProcesarBucleXML, including the Drbucle/DrBucle case
	''' shadowing.
	''' </summary>
	<Serializable()>
	Public Class DataProcesarBucleGAIAXMLTLR
		Public XMLDoc As XmlDocument
		Public XNodo As XmlNode
		Public Dr As DataRow
		Public Dt As DataTable
		Public RtReq As PlantillaPersonalizadaInfoRequest
		Public Drbucle As DataRow

		Public Sub New()
		End Sub
		Public Sub New(ByVal XMLDoc As XmlDocument, ByVal XNodo As XmlNode, ByVal Dr As DataRow, ByVal Dt As DataTable, ByVal RtReq As PlantillaPersonalizadaInfoRequest, Optional ByVal DrBucle As DataRow = Nothing)
			Me.XMLDoc = XMLDoc
			Me.XNodo = XNodo
			Me.Dr = Dr
			Me.Dt = Dt
			Me.RtReq = RtReq
			Me.Drbucle = DrBucle
		End Sub
	End Class


	''' <summary>
	''' Adds no members; it carries all of EstFinalDataFile under its own type name.
	''' </summary>
	<Serializable()>
	Public Class DataGenFichGAIAXMLTLR
		Inherits EstFinalDataFile
	End Class

	''' <summary>
	''' DataSet plus two name-keyed dictionaries; all three start as Nothing until filled.
	''' </summary>
	<Serializable()>
	Public Class DataImprimirInformesFicherosResult
		Public DataSource As DataSet
		Public Parameters As Dictionary(Of String, Object)
		Public Formulas As Dictionary(Of String, Object)
	End Class

	<Serializable()>
	Public Class DataTratarCampo
		Public DrOrigen As DataRow
		Public DrTipo As DataRow
		Public Bucle As Boolean
		Public Campo As String
		Public RtReq As PlantillaPersonalizadaInfoRequest

		Public Sub New()
		End Sub

		''' <summary>
		''' Argument order differs from field order: RtReq is third, and Bucle and Campo are
		''' optional, Bucle defaulting to False.
		''' </summary>
		Public Sub New(ByVal DrOrigen As DataRow, ByVal DrTipo As DataRow, ByVal RtReq As PlantillaPersonalizadaInfoRequest, Optional ByVal Bucle As Boolean = False, Optional Campo As String = "")
			Me.DrOrigen = DrOrigen
			Me.DrTipo = DrTipo
			Me.RtReq = RtReq
			Me.Bucle = Bucle
			Me.Campo = Campo
		End Sub
	End Class

	<Serializable()>
	Public Class DataTrataCampoDel
		Public StrReturn As String
		Public RtReq As PlantillaPersonalizadaInfoRequest

		Public Sub New()
		End Sub

		Public Sub New(ByVal StrReturn As String, ByVal RtReq As PlantillaPersonalizadaInfoRequest)
			Me.StrReturn = StrReturn
			Me.RtReq = RtReq
		End Sub
	End Class

	''' <summary>
	''' Relleno is Nullable, so formatting code must cope with a missing padding length.
	''' </summary>
	<Serializable()>
	Public Class DataFormatearAlfaNum
		Public Numero As Double
		Public Relleno As Nullable(Of Integer)

		Public Sub New()
		End Sub

		Public Sub New(ByVal Numero As Double, ByVal Relleno As Nullable(Of Integer))
			Me.Numero = Numero
			Me.Relleno = Relleno
		End Sub
	End Class


	<Serializable()>
	Public Class DataFormatearNumeros
		Public Numero As Double
		Public Relleno As Nullable(Of Integer)
		Public IDFichero As String

		Public Sub New()
		End Sub

		Public Sub New(ByVal Numero As Double, ByVal Relleno As Nullable(Of Integer), ByVal IDFichero As String)
			Me.Numero = Numero
			Me.Relleno = Relleno
			Me.IDFichero = IDFichero
		End Sub
	End Class

	<Serializable()>
	Public Class DataFormatearNumerosEDI
		Public Numero As Double
		Public Relleno As Nullable(Of Integer)

		Public Sub New()
		End Sub

		Public Sub New(ByVal Numero As Double, ByVal Relleno As Nullable(Of Integer))
			Me.Numero = Numero
			Me.Relleno = Relleno
		End Sub
	End Class

	''' <summary>
	''' Has no parameterless constructor, so every instance must be built with both values.
	''' </summary>
	<Serializable()>
	Public Class DataFormatearNumerosNAEAT
		Public Numero As Double
		Public Relleno As Nullable(Of Integer)

		Public Sub New(ByVal Numero As Double, ByVal Relleno As Nullable(Of Integer))
			Me.Numero = Numero
			Me.Relleno = Relleno
		End Sub
	End Class

	<Serializable()>
	Public Class DataFormatearCadenas
		Public Cadena As String
		Public Relleno As Nullable(Of Integer)
		Public SimbEsp As Boolean

		''' <summary>
		''' Unlike the other overload, this leaves SimbEsp False, the Boolean default.
		''' </summary>
		Public Sub New()
		End Sub

		''' <summary>
		''' SimbEsp defaults to True here, so omitting it gives the opposite value from the empty
		''' constructor.
		''' </summary>
		Public Sub New(ByVal Cadena As String, ByVal Relleno As Nullable(Of Integer), Optional ByVal SimbEsp As Boolean = True)
			Me.Cadena = Cadena
			Me.Relleno = Relleno
			Me.SimbEsp = SimbEsp
		End Sub
	End Class

	<Serializable()>
	Public Class DataTratarSimEsp
		Public Cadena As String
		Public ExcluirN As Boolean

		''' <summary>
		''' Leaves ExcluirN False, whereas the other overload defaults it to True.
		''' </summary>
		Public Sub New()
		End Sub

		Public Sub New(ByVal Cadena As String, Optional ByVal ExcluirN As Boolean = True)
			Me.Cadena = Cadena
			Me.ExcluirN = ExcluirN
		End Sub
	End Class

	<Serializable()>
	Public Class DataCopiarPlantillaModelo
		Public IDOrigen As String
		Public IDDestino As String

		Public Sub New()
		End Sub

		Public Sub New(ByVal IDOrigen As String, ByVal IDDestino As String)
			Me.IDOrigen = IDOrigen
			Me.IDDestino = IDDestino
		End Sub
	End Class


	''' <summary>
	''' No parameterless constructor exists, so a type id and path must always be given;
	''' esRutaPrograma is False unless passed.
	''' </summary>
	<Serializable()>
	Public Class DataActualizarRutaFichero
		Public idTipoFichero As String
		Public path As String
		Public esRutaPrograma As Boolean

		Public Sub New(ByVal idTipoFichero As String, ByVal path As String, Optional esRutaPrograma As Boolean = False)
			Me.idTipoFichero = idTipoFichero
			Me.path = path
			Me.esRutaPrograma = esRutaPrograma
		End Sub

	End Class

	''' <summary>
	''' Every member has an explicit value, so its integer does not depend on position; variants of
	''' a kind are not contiguous, e.g. CambioDestinoF3 is 9 while the other F3 members are 2 to 4.
	''' </summary>
	Public Enum enumTipoFicheroDAA As Integer
		Normal = 0
		Anulacion = 1
		NormalF3 = 2
		AnulacionF3 = 3
		PerdidasExcesosF3 = 4
		NormalInterno = 5
		AnulacionInterno = 6
		PerdidasExcesosInterno = 7
		CambioDestinoInterno = 8
		CambioDestinoF3 = 9
	End Enum

End Class
