Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class GeneralProduccion

#Region "Clases de datos para los métodos de la clase"

    ''' <summary>
    ''' Input for TiempoOperacion: a duration expressed in the unit given by UDTiempo.
    ''' </summary>
    <Serializable()> _
    Public Class DataTiempoOper
        Public Tiempo As Double
        Public UDTiempo As enumstdUdTiempo

        Public Sub New()
        End Sub

        Public Sub New(ByVal Tiempo As Double, ByVal UDTiempo As enumstdUdTiempo)
            Me.Tiempo = Tiempo
            Me.UDTiempo = UDTiempo
        End Sub
    End Class

    <Serializable()> _
    Public Class DataFormatoRellenarCon
        Public Cadena As String
        Public LongitudHasta As Integer
        Public [Char] As Byte
        Public Sub New()
        End Sub

        Public Sub New(ByVal Cadena As String, ByVal LongitudHasta As Integer, ByVal [Char] As Byte)
            Me.Cadena = Cadena
            Me.LongitudHasta = LongitudHasta
            Me.Char = [Char]
        End Sub
    End Class

#End Region
    'Calculamos la duración en horas de la operación/parte de trabajo
    <Task()> Public Shared Function TiempoOperacion(ByVal data As DataTiempoOper, ByVal services As ServiceProvider) As Double
        ' For example, 2 days give 48 hours and 90 minutes give 1.5. A unit not listed here falls
        ' through, and the function returns 0.
        Select Case data.UDTiempo
            Case enumstdUdTiempo.Dia : Return data.Tiempo * 24
            Case enumstdUdTiempo.Hora : Return data.Tiempo
            Case enumstdUdTiempo.Minuto : Return data.Tiempo / 60
            Case enumstdUdTiempo.Segundo : Return data.Tiempo / 3600
        End Select
    End Function

    <Task()> Public Shared Function FormatoCadena(ByVal strCadena As String, ByVal services As ServiceProvider) As String
        ' Dots are removed first, then hyphens, so "12.345-A" becomes "12345A".
        Dim strRutaResultado As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf FormatoEliminarPunto, strCadena, services)
        strRutaResultado = ProcessServer.ExecuteTask(Of String, String)(AddressOf FormatoEliminarGuion, strRutaResultado, services)
        Return strRutaResultado
    End Function

    <Task()> Public Shared Function FormatoCambiarComaPorPunto(ByVal strCadena As String, ByVal services As ServiceProvider) As String
        Return Replace(strCadena, ",", ".")
    End Function

    <Task()> Public Shared Function FormatoEliminarPunto(ByVal strCadena As String, ByVal services As ServiceProvider) As String
        Return Replace(strCadena, ".", Nothing)
    End Function

    <Task()> Public Shared Function FormatoEliminarGuion(ByVal strCadena As String, ByVal services As ServiceProvider) As String
        Return Replace(strCadena, "-", Nothing)
    End Function

    ''' <summary>
    ''' Pads on the right with the character code Char up to LongitudHasta, or cuts to that length.
    ''' "AB" padded to 5 gains three fill characters, and "ABCDEF" cut to 4 becomes "ABCD".
    ''' LongitudHasta must not be negative, or Left throws.
    ''' </summary>
    <Task()> Public Shared Function FormatoRellenarCon(ByVal data As DataFormatoRellenarCon, ByVal services As ServiceProvider) As String
        If Len(data.Cadena) < data.LongitudHasta Then
            Return data.Cadena & New String(Chr(data.Char), data.LongitudHasta - Len(data.Cadena))
        Else
            Return Left(data.Cadena, data.LongitudHasta)
        End If
    End Function

    ''' <summary>
    ''' Returns whole hours from the dates plus minutes from the times. It returns 0 when the row is
    ''' Nothing or FechaInicio is not a date.
    ''' </summary>
    <Task()> Public Shared Function IntervaloTiempoParteTrabajo(ByVal parteTrabajo As DataRow, ByVal services As ServiceProvider) As Double
        If Not parteTrabajo Is Nothing Then
            Dim dteFechaInicio, dteFechaFin, dteHoraInicio, dteHoraFin As Date
            Dim dblNumHoras, dblNumMinutos As Double

            If IsDate(parteTrabajo("FechaInicio")) Then
                dteFechaInicio = CDate(parteTrabajo("FechaInicio"))

                'Si la fecha fin no es una fecha válida, tomaremos la fecha de inicio como fecha fin
                If IsDate(parteTrabajo("FechaFin")) Then
                    dteFechaFin = CDate(parteTrabajo("FechaFin"))
                Else
                    dteFechaFin = dteFechaInicio
                End If

                'Diferencia de horas en función de las fechas de Inicio y Fin
                dblNumHoras = DateDiff(DateInterval.Hour, dteFechaInicio, dteFechaFin)
                ' DateDiff counts hour boundaries crossed, not elapsed time, so date-only values
                ' give 24 per day. A FechaFin before FechaInicio counts as 0.
                If dblNumHoras < 0 Then dblNumHoras = 0

                'Si la hora de inicio no es una fecha válida, no calcularemos minutos
                If IsDate(parteTrabajo("HoraInicio")) Then
                    dteHoraInicio = CDate(parteTrabajo("HoraInicio"))
                    'Si la hora fin no es una fecha válida, tomaremos la hora de inicio como hora fin
                    If IsDate(parteTrabajo("HoraFin")) Then
                        dteHoraFin = CDate(parteTrabajo("HoraFin"))
                    Else
                        dteHoraFin = dteHoraInicio
                    End If
                End If

                'Diferencia de minutos en función de las horas de Inicio y Fin
                dblNumMinutos = DateDiff(DateInterval.Minute, dteHoraInicio, dteHoraFin)
                ' Without a valid HoraInicio, both times keep the Date default and give 0 minutes.
                ' A HoraFin before HoraInicio is also clamped to 0, separately from the hour part.
                If dblNumMinutos < 0 Then dblNumMinutos = 0

                ' For example, the same date with 08:00 to 10:30 gives 0 + 150 / 60 = 2.5 hours.
                Return dblNumHoras + (dblNumMinutos / 60)
            Else
                'Si la fecha inicio no es una fecha válida, no calculamos el intervalo
            End If
        Else
            'No hay parte de trabajo, no se calculará el tiempo
        End If
    End Function

    ''' <summary>
    ''' Builds an out-of-process rework operation from operacionOrigen: a copy of its row with a new
    ''' IDOrdenRuta, zero quantities and the default rework operation and work centre. Returns
    ''' Nothing when the source is Nothing.
    ''' </summary>
    <Task()> Public Shared Function NuevaOperacionFueraDeProceso(ByVal operacionOrigen As DataRow, ByVal services As ServiceProvider) As DataRow
        If Not operacionOrigen Is Nothing Then

            Dim intIDOrdenRuta As Integer = AdminData.GetAutoNumeric
            Dim dtNewRuta As DataTable = New OrdenRuta().AddNewForm
            Dim oDrOperacion As DataRow
            Dim strOperCod As String
            Dim oCentro As CentroInfo

            Dim dtDatosOp As DataTable
            Dim oParam As ParametroProduccion = services.GetService(Of ParametroProduccion)()

            'Operación de Recuperación
            strOperCod = oParam.OperacionRecuperacionPorDefecto
            ' Both parameters are checked before the new row is filled, so a missing setting
            ' raises before any value is copied.
            If Len(strOperCod) = 0 Then Throw New Exception("El parámetro 'OPEREC' no existe o no está correctamente configurado.")
            dtDatosOp = New Operacion().SelOnPrimaryKey(strOperCod)
            If dtDatosOp.Rows.Count = 0 Then Throw New Exception("El parámetro establecido como operación de recuperación por defecto " & Quoted(strOperCod) & " no existe.")

            'Centro de Recuperación (Rediseñado para reducir llamadas a la BBDD)
            strOperCod = oParam.CentroRecuperacionPorDefecto
            ' strOperCod is reused here to hold the work centre code.
            If Len(strOperCod) = 0 Then Throw New Exception("El parámetro 'CENREC' no existe o no está correctamente configurado.")
            With services.GetService(Of EntityInfoCache(Of CentroInfo))()
                oCentro = .GetEntity(strOperCod)
            End With

            ' Relies on AddNewForm returning a table whose first row has the same column layout as
            ' operacionOrigen, because ItemArray copies by position.
            oDrOperacion = dtNewRuta.Rows(0)

            'Recuperación de la Operación Origen
            With oDrOperacion
                ' The whole source row is copied first. Every assignment below must come after it,
                ' or it would be overwritten.
                .ItemArray = operacionOrigen.ItemArray
                'IDOrdenRuta es autonumérico para el cliente como servidor: Garantía de que el valor será siempre distinto
                .Item("IDOrdenRuta") = intIDOrdenRuta
                'La cantidad fabricada, buena, rechazada y dudosa (tanto en unidad tiempo como en unidad producción) serán 0
                .Item("QFabricar") = 0
                .Item("QBuena") = 0
                .Item("QRechazada") = 0
                .Item("QDudosa") = 0
                .Item("QBuenaUdProduccion") = 0
                .Item("QRechazadaUdProduccion") = 0
                .Item("QDudosaUdProduccion") = 0
                .Item("IDOrdenRutaPadre") = operacionOrigen("IDOrdenRuta")
                .Item("FueraProceso") = True
                .Item("GestionDudosa") = True

                'Actualizamos la Operación a la de Recuperación
                .Item("IDOperacion") = dtDatosOp.Rows(0)("IDOperacion")
                .Item("DescOperacion") = dtDatosOp.Rows(0)("DescOperacion")

                'Actualizamos el Centro al de recuperación
                .Item("IDCentro") = oCentro.IDCentro

                'En la duplicación trasvasamos el lote
                .Item("IDOFControlOrigen") = DBNull.Value
                .Item("IDIncidencia") = DBNull.Value

                'El tiempo de ejecución de la nueva operación será 0
                .Item("TiempoEjecUnit") = 0
                .Item("UdTiempoEjec") = enumorTiempo.orDia

            End With
            Return oDrOperacion

        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Reads the work centre code through a new Parametro rather than the ParametroProduccion
    ''' service, and returns the matching work centre table.
    ''' </summary>
    <Task()> Public Shared Function CentroDeRecuperacionPorDefecto(ByVal obj As Object, ByVal services As ServiceProvider) As DataTable
        Dim mdatosSalida As DataTable
        Dim objParam As Parametro, mstr As String

        objParam = New Parametro()
        mstr = objParam.CentroRecuperacionPorDefecto()

        If Length(mstr) Then
            mdatosSalida = New Centro().SelOnPrimaryKey(mstr)
            If Not mdatosSalida Is Nothing Then _
                If mdatosSalida.Rows.Count = 0 Then ApplicationService.GenerateError("El Centro no existe.", "CentroDeRecuperacionPorDefecto")
        Else
            'Sólo devuelvo el error cuando el parámetro no exista / No este asignado
            ApplicationService.GenerateError("El parámetro {0} no existe o no está correctamente configurado", "CentroDeRecuperacionPorDefecto", Quoted("CENREC"))
        End If

        Return mdatosSalida
    End Function

    ''' <summary>
    ''' Same lookup as CentroDeRecuperacionPorDefecto, for the default rework operation.
    ''' </summary>
    <Task()> Public Shared Function OperacionDeRecuperacionPorDefecto(ByVal obj As Object, ByVal services As ServiceProvider) As DataTable
        Dim mdatosSalida As DataTable
        Dim objParam As Parametro, mstr As String

        objParam = New Parametro()
        mstr = objParam.OperacionRecuperacionPorDefecto()

        If Length(mstr) Then
            mdatosSalida = New Operacion().SelOnPrimaryKey(mstr)
            If Not mdatosSalida Is Nothing Then _
                If mdatosSalida.Rows.Count = 0 Then ApplicationService.GenerateError("La Operación no existe.", "OperacionDeRecuperacionPorDefecto")
        Else
            'Sólo devuelvo el error cuando el parámetro no exista / No este asignado
            ApplicationService.GenerateError("El parámetro | no existe o no está correctamente configurado", "OperacionDeRecuperacionPorDefecto", Quoted("OPEREC"))
        End If

        Return mdatosSalida
    End Function


End Class
