' Builds fixed-width production capture records for manufacturing orders and appends them to text
' files named in each order's capture data. CapturaDeDatosArray runs CapturaDeDatos once per order
' ID. Each run reads the order's capture-operation rows, the order and its article, derives an
' order-type letter and a two-character production type, and builds one header string. For each
' row with a capture ID it appends that header to the row's Fichero1 and a per-operation detail
' string to its Fichero2. Any exception ends that order's run and is appended to
' CapturaDeDatos.log instead of propagating.
Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum


''' <summary>
''' Business entity bound to tbMaestroTipoCaptura; the capture-file export is exposed as shared
''' tasks that need no instance.
''' </summary>
Public Class TipoCaptura
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroTipoCaptura"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Orders are processed in array order; because CapturaDeDatos catches and logs its own
    ''' exceptions, a failing order does not stop the remaining ones.
    ''' </summary>
    <Task()> Public Shared Sub CapturaDeDatosArray(ByVal IDOrden() As Integer, ByVal services As ServiceProvider)

        Dim oV As Integer
        For Each oV In IDOrden

            ProcessServer.ExecuteTask(Of Integer)(AddressOf CapturaDeDatos, oV, services)

        Next

    End Sub

    <Task()> Public Shared Sub CapturaDeDatos(ByVal IDOrden As Integer, ByVal services As ServiceProvider)
        Dim cFile As String
        Dim sNomArch As String
        Try
            Dim dttCapturaDatos As DataTable
            ' Every operation row of the order comes from this view; an order with no rows
            ' produces no files.
            dttCapturaDatos = New DataEngine().Filter("vNegDatosOperacionesCapturaDatos", New NumberFilterItem("IDOrden", IDOrden))
            If dttCapturaDatos.Rows.Count > 0 Then

                Dim aFilterRowsByCaptura() As DataRow
                ' Used only as an existence check: if no row has IDCaptura the order is skipped,
                ' otherwise the loop below still walks all rows and tests IDCaptura per row.
                aFilterRowsByCaptura = dttCapturaDatos.Select(New IsNullFilterItem("IDCaptura", False).Compose(New AdoFilterComposer))

                If aFilterRowsByCaptura.Length > 0 Then

                    'Entidades utilizadas
                    Dim drOrden As DataRow
                    drOrden = New OrdenFabricacion().GetItemRow(IDOrden)
                    Dim drArticulo As DataRow
                    drArticulo = New Negocio.Articulo().GetItemRow(drOrden("IDArticulo"))

                    Dim CodOrden As String
                    Dim TipoOrden As String
                    Dim TipoProduccion As String

                    'Estado OF
                    Select Case CInt(drOrden("Estado"))
                        Case 4
                            TipoOrden = "F"
                        Case 5
                            TipoOrden = "B"
                        Case Else
                            TipoOrden = "P"
                    End Select

                    'Tipo Producción
                    If Length(drOrden("IDRuta")) > 0 Then

                        Dim filterRuta As New Filter
                        filterRuta.Add(New StringFilterItem("IDArticulo", drOrden("IDArticulo")))
                        filterRuta.Add(New StringFilterItem("IDRuta", drOrden("IDRuta")))
                        filterRuta.Add(New BooleanFilterItem("Principal", True))

                        Dim dtRuta As DataTable = New Negocio.ArticuloRuta().Filter(filterRuta)

                        ' A match means the order's route is the article's principal route, which
                        ' is written as "00".
                        If dtRuta.Rows.Count > 0 Then
                            TipoProduccion = "00"
                        Else
                            ' For a non-principal route the code is "0" plus the route's last
                            ' character, e.g. IDRuta "R3" becomes "03".
                            TipoProduccion = "0" + Strings.Right(drOrden("IDRuta"), 1)
                        End If

                    Else
                        ' With neither IDRuta nor IDTipoRuta set, TipoProduccion is two spaces
                        ' so that every later column keeps its position.
                        If Length(drOrden("IDTipoRuta")) > 0 Then
                            TipoProduccion = "0" + Strings.Right(drOrden("IDTipoRuta"), 1)
                        Else
                            TipoProduccion = Space(2)
                        End If

                    End If

                    ' Article code and NivelPlano are concatenated, formatted, then cut to 12
                    ' characters; cFile keeps this value so the detail record can start from it
                    ' again.
                    cFile = ProcessServer.ExecuteTask(Of String, String)(AddressOf GeneralProduccion.FormatoCadena, drOrden("IDArticulo") & drOrden("NivelPlano"), services)
                    cFile = Strings.Left(cFile, 12)
                    CodOrden = cFile

                    'INCLUSIÓN DE LA CABECERA DE LA ORDEN
                    'Artículo
                    Dim dfCodArt As New GeneralProduccion.DataFormatoRellenarCon(CodOrden, 12, CByte(Asc(Space(1))))
                    CodOrden = ProcessServer.ExecuteTask(Of GeneralProduccion.DataFormatoRellenarCon, String)(AddressOf GeneralProduccion.FormatoRellenarCon, dfCodArt, services)

                    'Descripción artículo
                    Dim dfDescArt As New GeneralProduccion.DataFormatoRellenarCon(drArticulo("DescArticulo") & Nothing, 30, CByte(Asc(Space(1))))
                    CodOrden = CodOrden + ProcessServer.ExecuteTask(Of GeneralProduccion.DataFormatoRellenarCon, String)(AddressOf GeneralProduccion.FormatoRellenarCon, dfDescArt, services)

                    'Cliente
                    CodOrden = CodOrden + Space(16)

                    'Pedido
                    CodOrden = CodOrden + Space(16)

                    'Nº Orden
                    CodOrden = CodOrden + Right("00000000" & drOrden("NOrden"), 8) + "0000"

                    'Operación
                    CodOrden = CodOrden + Space(4)

                    'Tipo Orden
                    CodOrden = CodOrden + TipoOrden

                    'Tipo Producción
                    CodOrden = CodOrden + TipoProduccion + Space(8)

                    'Fecha inicio
                    CodOrden = CodOrden + Format(Nz(drOrden("FechaInicioProg"), Today), "yyyyMMdd")
                    CodOrden = CodOrden + "0000"

                    'Fecha fin
                    CodOrden = CodOrden + Format(Nz(drOrden("FechaFinProg"), Today), "yyyyMMdd")
                    CodOrden = CodOrden + "0000"

                    'Cantidad
                    CodOrden = CodOrden + Format(drOrden("QFabricar"), "000000")

                    'Creación del fichero con la cabecera
                    For Each drCaptura As DataRow In dttCapturaDatos.Rows
                        Dim swSalida As IO.StreamWriter
                        Dim Centro As String
                        Dim TiempoOper As Double
                        Dim CodOrdenCapOper As String

                        TiempoOper = 0
                        Centro = String.Empty
                        CodOrdenCapOper = String.Empty

                        If Length(drCaptura("IDCaptura")) > 0 Then

                            ' Captura
                            If Length(drCaptura("Fichero1")) > 0 Then

                                ' sNomArch is set before opening so a failure while writing is
                                ' logged with this file's name.
                                sNomArch = drCaptura("Fichero1")
                                ' Opened in append mode, and Write adds no line terminator, so
                                ' records run together in the file; the header is appended once
                                ' for every qualifying row that names a Fichero1.
                                swSalida = New IO.StreamWriter(drCaptura("Fichero1"), True)
                                swSalida.Write(CodOrden)
                                swSalida.Flush()
                                swSalida.Close()

                            End If

                            'Detalle captura operación (T80.DA0)
                            CodOrdenCapOper = cFile

                            'Artículo
                            Dim dfCodArtCapOper As New GeneralProduccion.DataFormatoRellenarCon(CodOrdenCapOper, 12, CByte(Asc(Space(1))))
                            CodOrdenCapOper = ProcessServer.ExecuteTask(Of GeneralProduccion.DataFormatoRellenarCon, String)(AddressOf GeneralProduccion.FormatoRellenarCon, dfCodArtCapOper, services)

                            ' Nº Orden
                            CodOrdenCapOper = CodOrdenCapOper + Right("00000000" & drOrden("NOrden"), 8) + "0000"

                            'Tipo Producción
                            CodOrdenCapOper = CodOrdenCapOper + TipoProduccion + Space(8)

                            'Separador Operación
                            CodOrdenCapOper = CodOrdenCapOper + "0000"

                            'Secuencia
                            CodOrdenCapOper = CodOrdenCapOper + Format(drCaptura("secuencia"), "000000")

                            If Length(drCaptura("IDCentro")) > 0 Then
                                If Length(drCaptura("DescCentro")) > 0 Then
                                    ' DescCentro is preferred over IDCentro, each cut to 15
                                    ' characters; with no IDCentro the field is built from an
                                    ' empty string and padded to 15.
                                    Centro = Left(drCaptura("DescCentro"), 15)
                                Else
                                    Centro = Left(drCaptura("IDCentro"), 15)
                                End If
                            End If

                            Dim dfCodCentro As New GeneralProduccion.DataFormatoRellenarCon(Centro, 15, CByte(Asc(Space(1))))
                            Centro = ProcessServer.ExecuteTask(Of GeneralProduccion.DataFormatoRellenarCon, String)(AddressOf GeneralProduccion.FormatoRellenarCon, dfCodCentro, services)
                            CodOrdenCapOper = CodOrdenCapOper + Centro

                            'Descripción operación
                            Dim dfOperCapOper As New GeneralProduccion.DataFormatoRellenarCon(Left(drCaptura("DescOperacion") & DBNull.Value.ToString, 12), 12, CByte(Asc(Space(1))))
                            CodOrdenCapOper = CodOrdenCapOper + ProcessServer.ExecuteTask(Of GeneralProduccion.DataFormatoRellenarCon, String)(AddressOf GeneralProduccion.FormatoRellenarCon, dfOperCapOper, services)

                            'Tipo Orden
                            CodOrdenCapOper = CodOrdenCapOper + TipoOrden

                            'Fecha inicio
                            CodOrdenCapOper = CodOrdenCapOper + Format(Nz(drOrden("FechaInicioProg"), Today), "yyyyMMdd")
                            CodOrdenCapOper = CodOrdenCapOper + "0000"

                            'Fecha fin
                            CodOrdenCapOper = CodOrdenCapOper + Format(Nz(drOrden("FechaFinProg"), Today), "yyyyMMdd")
                            CodOrdenCapOper = CodOrdenCapOper + "0000"

                            'Cantidad
                            CodOrdenCapOper = CodOrdenCapOper + Format(drOrden("QFabricar"), "000000")

                            'Tiempo preparación
                            Dim dataTiempo As New GeneralProduccion.DataTiempoOper(drCaptura("TiempoPrep"), CType(drCaptura("UdTiempoPrep"), enumstdUdTiempo))
                            ' TiempoOper holds the preparation time after conversion by
                            ' TiempoOperacion according to the row's time unit; it is used only in
                            ' the next two fields.
                            TiempoOper = ProcessServer.ExecuteTask(Of GeneralProduccion.DataTiempoOper, Double)(AddressOf GeneralProduccion.TiempoOperacion, dataTiempo, services)
                            ' Writes quantity times unit execution time as 8 digits, rounded by
                            ' Format, e.g. 100 × 0.5 = 50 gives "00000050".
                            CodOrdenCapOper = CodOrdenCapOper + Format(drOrden("QFabricar") * drCaptura("TiempoEjecUnit"), "00000000")

                            'Tiempo posición
                            CodOrdenCapOper = CodOrdenCapOper + Format(60 * TiempoOper, "00000")

                            'Tiempo operación
                            CodOrdenCapOper = CodOrdenCapOper + Format(60 * TiempoOper + drOrden("QFabricar") * drCaptura("TiempoEjecUnit"), "0000000000")

                            'Precio en Ptas.
                            CodOrdenCapOper = CodOrdenCapOper + "00000000.00"

                            'Tiempo unitario
                            CodOrdenCapOper = CodOrdenCapOper + ProcessServer.ExecuteTask(Of String, String)(AddressOf GeneralProduccion.FormatoCambiarComaPorPunto, Format(drCaptura("TiempoEjecUnit"), "00000000.00"), services)

                            'Frecuencia de inspeccion
                            CodOrdenCapOper = CodOrdenCapOper + Format(drCaptura("TiempoEjecUnit") * Nz(drCaptura("FrecuenciaControl"), 0), "000000")

                            'Tiempo de parada estimado
                            CodOrdenCapOper = CodOrdenCapOper + Format(Nz(drCaptura("TiempoParada"), 0), "00000")

                            'Indicador de necesidad de inspeccion
                            CodOrdenCapOper = CodOrdenCapOper + "N"

                            'Almacen de comienzo
                            CodOrdenCapOper = CodOrdenCapOper + "0000000"

                            'Almacen fin
                            CodOrdenCapOper = CodOrdenCapOper + "0000000"

                            'Tamaño Lote
                            CodOrdenCapOper = CodOrdenCapOper + Format(Nz(drCaptura("LoteCiclo"), 0), "00000")

                            'Creación del fichero con el detalle
                            If Length(drCaptura("Fichero2")) > 0 Then
                                sNomArch = drCaptura("Fichero2")
                                swSalida = New IO.StreamWriter(drCaptura("Fichero2"), True)
                                swSalida.Write(CodOrdenCapOper)
                                swSalida.Flush()
                                swSalida.Close()
                            End If

                        End If

                    Next

                End If

            End If

        Catch ex As System.Exception
            ' The log sits in the application's startup folder and is opened for append; each
            ' failure adds one line: time, message and the last file name assigned.
            Dim swSalida As New IO.StreamWriter(IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "CapturaDatos.log"), True)
            ' sNomArch is empty when the failure happens before any file name is assigned.
            Dim sLineaOut As String = Now & vbTab & ex.Message & vbTab & sNomArch & vbNewLine
            swSalida.Write(sLineaOut)
            swSalida.Flush()
            swSalida.Close()

        End Try
    End Sub

End Class
