' Shared task routines for maintenance records. They cover validation rules that reject missing,
' duplicate or unknown keys, lookups that copy descriptions and related fields from master tables
' into the record being edited, and time and cost arithmetic. Each routine takes one data
' argument, usually one of the nested serializable parameter classes, plus a ServiceProvider. They
' call one another through ProcessServer.ExecuteTask rather than directly. Every unit conversion
' goes through FactorTiempo, which CalcularTiempo and CalcularImporteMOD use, and
' CalcularImporteContratas uses it through CalcularImporteMOD. The lookup routines end by running
' ValoresPorDefecto, directly or through Contrata, so numeric fields left empty get defaults after
' each lookup.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Public Class Comunes
    Inherits Cyrinex.Expertis.Business.General.Comunes

#Region " Prepare Data "

    Public Const NUMERO_MEDIDAS_CONTADOR As Integer = 3

    ''' <summary>
    ''' Status codes are held as two-letter strings; under Option Compare Text, any = or &lt;&gt;
    ''' comparison against them in this file ignores case.
    ''' </summary>
    Public Const ESTADOOT_SOLICITADA As String = "SO"
    Public Const ESTADOOT_LANZADA As String = "LA"
    Public Const ESTADOOT_ENCURSO As String = "EC"
    Public Const ESTADOOT_CERRADA As String = "CE"
    Public Const ESTADOOT_ESPERA_MATERIAL As String = "EM"

#End Region

#Region " Public Functions "

    ''' <summary>
    ''' Parameter bag shared by the three Validar* tasks. Entidad is the business object queried,
    ''' Campos names the fields checked, Data holds the record (a BusinessRuleData, a DataRow or
    ''' anything indexable by field name) and ValorKeyField is the key value, which
    ''' ValidarExisteCampoObligatorio may overwrite from Data.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidateEntity

        Public ValorKeyField As String
        Public Entidad As BusinessHelper
        Public Data As Object
        Public Campos() As String

    End Class

    ''' <summary>
    ''' Input for FactorTiempo: UDTiempo is the unit converted from and UDTiempo2 the unit converted
    ''' to, both held as integers and matched against enumorTiempo values.
    ''' </summary>
    <Serializable()> _
    Public Class DataFactorTiempo

        Public UDTiempo As Integer
        Public UDTiempo2 As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal UDTiempo As Integer, ByVal UDTiempo2 As Integer)
            Me.UDTiempo = UDTiempo
            Me.UDTiempo2 = UDTiempo2
        End Sub

    End Class

    ''' <summary>
    ''' Input for CalcularTiempo; only the date part of FechaInicio/FechaFin and the time of day of
    ''' HoraInicio/HoraFin, to the minute, enter the result, which is expressed in UDTiempo.
    ''' </summary>
    <Serializable()> _
    Public Class DataCalcTiempo

        Public FechaInicio As Date
        Public FechaFin As Date
        Public HoraInicio As Date
        Public HoraFin As Date
        Public UDTiempo As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal HoraInicio As Date, ByVal HoraFin As Date, ByVal UDTiempo As Integer)
            Me.FechaInicio = FechaInicio
            Me.FechaFin = FechaFin
            Me.HoraInicio = HoraInicio
            Me.HoraFin = HoraFin
            Me.UDTiempo = UDTiempo
        End Sub

    End Class

    <Serializable()> _
    Public Class DataRecupTasaCategoriaHora
        Public IDCategoria As String
        Public IDHora As String
        Public Fecha As Date

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The default #12:00:00 AM# is the default Date value; RecuperarTasaCategoriaHora reads it
        ''' as "no date given" and prices at today instead.
        ''' </summary>
        Public Sub New(ByVal IDCategoria As String, ByVal IDHora As String, Optional ByVal Fecha As Date = #12:00:00 AM#)
            Me.IDCategoria = IDCategoria
            Me.IDHora = IDHora
            Me.Fecha = Fecha
        End Sub

    End Class

    <Serializable()> _
    Public Class DataCalcImpMOD

        Public TiempoOperario As Double
        Public Tasa As Double
        Public NumOperarios As Integer
        Public UDTiempo As enumorTiempo

        Public Sub New()
        End Sub

        ''' <summary>
        ''' With the defaults of one operator and Hora, CalcularImporteMOD does a plain time × rate
        ''' product with no unit rescaling.
        ''' </summary>
        Public Sub New(ByVal TiempoOperario As Double, ByVal Tasa As Double, Optional ByVal NumOperarios As Integer = 1, Optional ByVal UDTiempo As enumorTiempo = enumorTiempo.Hora)
            Me.TiempoOperario = TiempoOperario
            Me.Tasa = Tasa
            Me.NumOperarios = NumOperarios
            Me.UDTiempo = UDTiempo
        End Sub

    End Class

    ''' <summary>
    ''' Input for CalcularImporteMateriales; Dto1 to Dto3 are percentages (10 means 10 %) and
    ''' UDValoracion is the divisor applied to Tasa.
    ''' </summary>
    <Serializable()> _
    Public Class DataCalcImpMat

        Public Q As Double
        Public Tasa As Double
        Public Dto1 As Double
        Public Dto2 As Double
        Public Dto3 As Double
        Public UDValoracion As Double

        Public Sub New()
        End Sub

        Public Sub New(ByVal Q As Double, ByVal Tasa As Double, ByVal Dto1 As Double, ByVal Dto2 As Double, ByVal Dto3 As Double, ByVal UDValoracion As Double)
            Me.Q = Q
            Me.Tasa = Tasa
            Me.Dto1 = Dto1
            Me.Dto2 = Dto2
            Me.Dto3 = Dto3
            Me.UDValoracion = UDValoracion
        End Sub

    End Class

    <Serializable()> _
    Public Class DataContrata

        Public Current As BusinessData
        Public Context As BusinessData

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Contrata reads and updates Current in place, so the caller sees the filled description
        ''' afterwards.
        ''' </summary>
        Public Sub New(ByVal Current As BusinessData, Optional ByVal Context As BusinessData = Nothing)
            Me.Current = Current
            Me.Context = Context
        End Sub

    End Class

    ''' <summary>
    ''' Input for CalcularImporteContratas: TasaMat and TasaOtros are added as given, while
    ''' TiempoOperario and TasaOperario become labour cost for one operator in unit UDTiempo.
    ''' </summary>
    <Serializable()> _
    Public Class DataCalcImpContratas

        Public TasaOtros As Double
        Public TiempoOperario As Double
        Public UDTiempo As Integer
        Public TasaOperario As Double
        Public TasaMat As Double

        Public Sub New()
        End Sub

        Public Sub New(ByVal TasaOtros As Double, ByVal TiempoOperario As Double, ByVal UDTiempo As Integer, ByVal TasaOperario As Double, ByVal TasaMat As Double)
            Me.TasaOtros = TasaOtros
            Me.TiempoOperario = TiempoOperario
            Me.UDTiempo = UDTiempo
            Me.TasaOperario = TasaOperario
            Me.TasaMat = TasaMat
        End Sub

    End Class

    <Serializable()> _
    Public Class DataOperario

        Public Current As BusinessData
        Public BlnContrata As Boolean

        Public Sub New()
        End Sub

        ''' <summary>
        ''' BlnContrata makes Operario also run ContrataOperario, which checks or fills the supplier
        ''' of an external operator.
        ''' </summary>
        Public Sub New(ByVal Current As BusinessData, Optional ByVal BlnContrata As Boolean = False)
            Me.Current = Current
            Me.BlnContrata = BlnContrata
        End Sub

    End Class

    <Task()> Public Shared Sub ComprobarClaseActivo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty value passes this rule; a non-empty one must match an IDClaseActivo row through
        ' Filter, otherwise an error is raised.
        If Length(data.Value) > 0 Then
            Dim dtClase As DataTable = New MntoClaseActivo().Filter(New FilterItem("IDClaseActivo", FilterOperator.Equal, data.Value, FilterType.String), Nothing, Nothing)
            If dtClase Is Nothing OrElse dtClase.Rows.Count = 0 Then
                ApplicationService.GenerateError("No se ha encontrado la Clase de Activo.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataValidateEntity, ByVal services As ServiceProvider)
        Dim dtValor As DataTable

        ' Uniqueness check: any existing row with this primary key is an error, so a Nothing or
        ' empty result means the key is free to use.
        dtValor = data.Entidad.SelOnPrimaryKey(data.ValorKeyField)

        If Not dtValor Is Nothing AndAlso dtValor.Rows.Count > 0 Then
            ApplicationService.GenerateError("El valor | introducido para la entidad | ya existe.", data.ValorKeyField, data.Entidad.Entity)
        End If
    End Sub

    <Task()> Public Shared Sub ValidarDatosClavePrimaria(ByVal data As DataValidateEntity, ByVal services As ServiceProvider)
        ' Each name in Campos must give a non-empty value on Data; the first empty field raises
        ' the error. Campos must not be Nothing, since its Length is read first.
        If data.Campos.Length > 0 Then
            For i As Integer = 0 To data.Campos.Length - 1
                If Length(data.Data(data.Campos(i))) = 0 Then
                    ApplicationService.GenerateError("El Campo: | es Obligatorio.", data.Campos(i))
                End If
            Next
        End If
    End Sub

    <Task()> Public Shared Sub ValidarExisteCampoObligatorio(ByVal StData As DataValidateEntity, ByVal services As ServiceProvider)
        ' The type test is exact, so a type derived from BusinessRuleData or DataRow is not
        ' recognised, and ValorKeyField then keeps whatever the caller already put in it.
        Dim IsBRD As Boolean = StData.Data.GetType Is GetType(BusinessRuleData)

        If IsBRD Then
            Dim RData As BusinessRuleData = CType(StData.Data, BusinessRuleData)
            StData.ValorKeyField = RData.Value
        ElseIf StData.Data.GetType Is GetType(DataRow) Then
            ' For a DataRow the key is read from the column named by Campos(0), the same field
            ' later used in the filter and in both error messages.
            StData.ValorKeyField = CType(StData.Data, DataRow)(StData.Campos(0))
        End If

        If Length(StData.ValorKeyField) = 0 Then
            ApplicationService.GenerateError("El | es un dato obligatorio.", StData.Campos(0))
        Else
            Dim data As DataTable

            ' Existence is checked with Filter on Campos(0) rather than SelOnPrimaryKey, so any
            ' field of the entity can be validated; the empty Then branch means a found row simply
            ' passes.
            data = StData.Entidad.Filter(New FilterItem(StData.Campos(0), FilterOperator.Equal, StData.ValorKeyField), Nothing, Nothing)
            If Not data Is Nothing AndAlso data.Rows.Count > 0 Then
            Else
                ApplicationService.GenerateError("El | introducido no existe.", StData.Campos(0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns how many UDTiempo2 units fit in one UDTiempo unit, worked out via hours: the first
    ''' Select turns one UDTiempo into hours, the second divides by the hours in one UDTiempo2.
    ''' Example Dia to Minuto: 24 / (1/60) = 1440; Minuto to Hora: (1/60) / 1 = 1/60.
    ''' </summary>
    <Task()> Public Shared Function FactorTiempo(ByVal data As DataFactorTiempo, ByVal services As ServiceProvider) As Double
        Dim Factor As Double
        ' A UDTiempo that matches no case leaves Factor at 0, so the whole result is 0; an
        ' unmatched UDTiempo2 leaves the value in hours.
        Select Case data.UDTiempo
            Case enumorTiempo.Dia : Factor = 24
            Case enumorTiempo.Hora : Factor = 1
            Case enumorTiempo.Minuto : Factor = 1 / 60
            Case enumorTiempo.Segundo : Factor = 1 / 3600
        End Select

        Select Case data.UDTiempo2
            Case enumorTiempo.Dia : Factor = Factor / 24
            Case enumorTiempo.Hora : Factor = Factor / 1
            Case enumorTiempo.Minuto : Factor = Factor / (1 / 60)
            Case enumorTiempo.Segundo : Factor = Factor / (1 / 3600)
        End Select
        Return Factor
    End Function

    <Task()> Public Shared Function CalcularTiempo(ByVal data As DataCalcTiempo, ByVal services As ServiceProvider) As Double

        ' When this guard fails, the function ends without Return and so yields 0, the default for
        ' Double; the same holds for a UDTiempo that matches no case below.
        If Length(data.HoraInicio) > 0 AndAlso Length(data.HoraFin) > 0 Then

            Dim Tiempo As Double
            ' Whole calendar days between the two dates; any time of day stored in these fields
            ' plays no part.
            Dim Dias As Integer = DateDiff("d", data.FechaInicio, data.FechaFin)
            ' Minutes between the two times of day only: ToShortTimeString drops seconds, and both
            ' strings convert back to dates on the same day. An end time earlier than the start
            ' therefore gives a negative count, added to the day part; 22:00 to 06:00 gives -960.
            Dim Minutos As Integer = DateDiff("n", data.HoraInicio.ToShortTimeString, data.HoraFin.ToShortTimeString)

            Dim DataF As New DataFactorTiempo()

            Select Case data.UDTiempo
                Case enumorTiempo.Dia
                    DataF.UDTiempo = enumorTiempo.Minuto
                    DataF.UDTiempo2 = data.UDTiempo

                    ' The Minuto to Dia factor is 1/1440, so days add directly: 2 days with 09:00
                    ' to 15:00 gives round(360/1440, 2) + 2 = 2.25.
                    Tiempo = xRound(Minutos * ProcessServer.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, DataF, services), 2) + xRound(Dias, 2)

                Case enumorTiempo.Hora
                    'Minutos
                    DataF.UDTiempo = enumorTiempo.Minuto
                    DataF.UDTiempo2 = data.UDTiempo
                    Dim Minutos_A_Horas As Double = ProcessServer.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, DataF, services)
                    'Horas
                    DataF.UDTiempo = enumorTiempo.Dia
                    DataF.UDTiempo2 = data.UDTiempo
                    Dim Dias_A_Horas As Double = ProcessServer.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, DataF, services)

                    ' The factors here are 1/60 and 24. For 1 day with 08:00 to 10:30:
                    ' round(150/60, 2) + 1 × 24 = 26.5. Rounding Dias_A_Horas to 0 decimals keeps
                    ' the whole-number factor free of floating-point residue.
                    Tiempo = xRound(Minutos * Minutos_A_Horas, 2) + xRound(Dias * xRound(Dias_A_Horas, 0), 2)

                Case enumorTiempo.Minuto
                    DataF.UDTiempo = enumorTiempo.Dia
                    DataF.UDTiempo2 = data.UDTiempo

                    ' The Dia to Minuto factor is 1440, so 1 day with 10:00 to 10:45 gives 45 +
                    ' 1440 = 1485.
                    Tiempo = xRound(Minutos, 2) + xRound(Dias * xRound(ProcessServer.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, DataF, services), 0), 2)

                Case enumorTiempo.Segundo
                    'Minutos
                    DataF.UDTiempo = enumorTiempo.Minuto
                    DataF.UDTiempo2 = data.UDTiempo
                    Dim Minutos_A_Segundos As Double = ProcessServer.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, DataF, services)
                    'Dias
                    DataF.UDTiempo = enumorTiempo.Dia
                    DataF.UDTiempo2 = enumorTiempo.Minuto
                    Dim Dias_A_Minutos As Double = ProcessServer.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, DataF, services)
                    'Segundos
                    DataF.UDTiempo = enumorTiempo.Minuto
                    DataF.UDTiempo2 = data.UDTiempo
                    Dim Minutos_A_Seg As Double = ProcessServer.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, DataF, services)

                    ' The factors are 60, 1440 and 60, so the result is Minutos × 60 + Dias × 1440
                    ' × 60. For 0 days and 10 minutes that is 600. Leftover seconds never count,
                    ' since minutes were truncated above.
                    Tiempo = xRound(Minutos * xRound(Minutos_A_Segundos, 0), 2) + xRound(Dias * xRound(Dias_A_Minutos, 0) * xRound(Minutos_A_Seg, 0), 2)

            End Select

            Return Tiempo

        End If
    End Function

    <Task()> Public Shared Function RecuperarTasaCategoriaHora(ByVal data As DataRecupTasaCategoriaHora, ByVal services As ServiceProvider) As Double
        ' Default Date means no date was supplied; the caller's object itself is changed to today.
        If data.Fecha = #12:00:00 AM# Then
            data.Fecha = Today
        End If

        ' Category and hour must both be given and both exist; any miss falls out of the function
        ' and returns 0, the same as when no price row is found.
        If Length(data.IDCategoria) > 0 AndAlso Length(data.IDHora) > 0 Then
            Dim objCat As New Categoria
            Dim dtCat As DataTable = objCat.SelOnPrimaryKey(data.IDCategoria)
            If Not dtCat Is Nothing AndAlso dtCat.Rows.Count > 0 Then
                Dim objHora As New Hora
                Dim dtHora As DataTable = objHora.SelOnPrimaryKey(data.IDHora)
                If Not dtHora Is Nothing AndAlso dtHora.Rows.Count > 0 Then

                    Dim objCatHora As New HoraCategoria.DatosPrecioHoraCat
                    objCatHora.IDCategoria = data.IDCategoria
                    objCatHora.IDHora = data.IDHora
                    objCatHora.Fecha = data.Fecha

                    ' Runs with a new ServiceProvider rather than the services passed in; only the
                    ' PrecioHoraA of the first returned row is used.
                    Dim dtPrecioHoraCat As DataTable = ProcessServer.ExecuteTask(Of HoraCategoria.DatosPrecioHoraCat, DataTable)(AddressOf HoraCategoria.ObtenerPrecioHoraCategoriaFecha, objCatHora, New ServiceProvider)

                    If Not dtPrecioHoraCat Is Nothing AndAlso dtPrecioHoraCat.Rows.Count > 0 Then
                        Return dtPrecioHoraCat.Rows(0)("PrecioHoraA")
                    Else
                        Return 0
                    End If
                End If
            End If
        End If
    End Function

    <Task()> Public Shared Function CalcularImporteMOD(ByVal data As DataCalcImpMOD, ByVal services As ServiceProvider) As Double

        Dim Importe As Double
        ' For hours: 2.5 × 20 × 2 operators = 100. Tasa is taken per hour, so other units are
        ' rescaled below.
        Importe = data.TiempoOperario * data.Tasa * data.NumOperarios

        If data.UDTiempo <> enumorTiempo.Hora Then
            ' Rescales with FactorTiempo from UDTiempo to the unit whose value is 1; a UDTiempo
            ' outside FactorTiempo's cases turns the amount to 0.
            Importe *= ProcessServer.ExecuteTask(Of DataFactorTiempo, Double)(AddressOf FactorTiempo, New DataFactorTiempo(data.UDTiempo, 1), services)
        End If

        Return Importe
    End Function

    <Task()> Public Shared Sub Articulo(ByVal current As BusinessData, ByVal services As ServiceProvider)
        ' A missing IDArticulo raises the error, and no defaults are applied.
        If Length(current("IDArticulo")) = 0 Then
            ApplicationService.GenerateError("El Artículo es un dato obligatorio.")
        Else
            Dim objArt As New Articulo
            Dim dtArt As DataTable = objArt.SelOnPrimaryKey(current("IDArticulo"))

            If Not IsNothing(dtArt) AndAlso dtArt.Rows.Count > 0 Then
                ' Each field is copied only if the record has it, so one task serves records with
                ' different column sets; PrecioMatA and TasaPrevMatA both take the article's
                ' standard price.
                If current.ContainsKey("DescArticulo") Then current("DescArticulo") = dtArt.Rows(0)("DescArticulo")
                If current.ContainsKey("PrecioMatA") Then current("PrecioMatA") = dtArt.Rows(0)("PrecioEstandarA")
                If current.ContainsKey("GestionStockPorLotes") Then current("GestionStockPorLotes") = dtArt.Rows(0)("GestionStockPorLotes")
                If current.ContainsKey("IDUDMedida") Then current("IDUDMedida") = dtArt.Rows(0)("IDUDInterna")
                If current.ContainsKey("TasaPrevMatA") Then current("TasaPrevMatA") = dtArt.Rows(0)("PrecioEstandarA")

                Dim objTipoArt As New TipoArticulo
                Dim dtTipoArticulo As DataTable = objTipoArt.SelOnPrimaryKey(dtArt.Rows(0)("IDTipo"))
                If Not IsNothing(dtTipoArticulo) AndAlso dtTipoArticulo.Rows.Count > 0 Then
                    ' Article types with GestionStock 0 mark the record as not stock-managed;
                    ' otherwise EstadoStock keeps its earlier value.
                    If dtTipoArticulo.Rows(0)("GestionStock") = 0 Then
                        If current.ContainsKey("EstadoStock") Then current("EstadoStock") = enumavlEstadoStock.NoGestionadoStock
                    End If
                End If
            Else
                ' For an unknown article only the description is cleared; price, unit and lot
                ' fields keep their earlier values.
                If current.ContainsKey("DescArticulo") Then current("DescArticulo") = String.Empty
            End If
            ProcessServer.ExecuteTask(Of BusinessData)(AddressOf ValoresPorDefecto, current, services)
        End If
    End Sub

    <Task()> Public Shared Function CalcularImporteMateriales(ByVal data As DataCalcImpMat, ByVal services As ServiceProvider) As Double

        Dim Importe As Double
        ' Example: Q 10, Tasa 50, UDValoracion 1, Dto1 10, Dto2 5, Dto3 0 gives 500 × 0.9 × 0.95 =
        ' 427.5.
        Importe = data.Q * (data.Tasa / data.UDValoracion)
        ' Discounts compound, so 10 % then 5 % takes 14.5 % off, not 15 %. A UDValoracion of 0
        ' gives Infinity or NaN under Double division rather than an exception.
        Importe *= (1 - data.Dto1 / 100)
        Importe *= (1 - data.Dto2 / 100)
        Importe *= (1 - data.Dto3 / 100)

        Return Importe
    End Function

    <Task()> Public Shared Sub Contrata(ByVal data As DataContrata, ByVal services As ServiceProvider)
        If Length(data.Current("IDContrata")) = 0 Then
            ApplicationService.GenerateError("La Contrata es un dato obligatorio.")
        Else
            Dim objProvee As New Proveedor
            Dim dtProvee As DataTable = objProvee.SelOnPrimaryKey(data.Current("IDContrata"))
            ' An unknown supplier only clears DescContrata; no error is raised for it here.
            If Not IsNothing(dtProvee) AndAlso dtProvee.Rows.Count > 0 Then
                If data.Current.ContainsKey("DescContrata") Then data.Current("DescContrata") = dtProvee.Rows(0)("DescProveedor")
            Else
                If data.Current.ContainsKey("DescContrata") Then data.Current("DescContrata") = String.Empty
            End If
            ProcessServer.ExecuteTask(Of BusinessData)(AddressOf ValoresPorDefecto, data.Current, services)
        End If
    End Sub

    <Task()> Public Shared Sub ContrataOperario(ByVal current As BusinessData, ByVal services As ServiceProvider)
        ' The operator checks run only when IDOperario is set.
        If Length(current("IDOperario")) > 0 Then
            Dim objOperario As New Operario
            Dim dtOperario As DataTable = objOperario.SelOnPrimaryKey(current("IDOperario"))

            Dim IDProveedor As String
            Dim Externo As Boolean
            ' An operator that is not found leaves Externo False, so it gets the same error as a
            ' non-external operator.
            If Not IsNothing(dtOperario) AndAlso dtOperario.Rows.Count > 0 Then
                ' Concatenating String.Empty turns a DBNull supplier into an empty string.
                IDProveedor = dtOperario.Rows(0)("IDProveedor") & String.Empty
                Externo = CType(dtOperario.Rows(0)("Externo"), Boolean)
            End If

            If Externo Then
                ' An empty IDContrata is filled from the operator's supplier. A different one is
                ' an error, and under Option Compare Text the comparison ignores case.
                If Length(current("IDContrata")) = 0 Then
                    current("IDContrata") = IDProveedor
                ElseIf current("IDContrata") <> IDProveedor Then
                    ApplicationService.GenerateError("El Operario no es Externo o no pertenece a la Contrata seleccionada.")
                End If
            Else
                ApplicationService.GenerateError("El Operario no es Externo o no pertenece a la Contrata seleccionada.")
            End If
        End If

        ' Contrata always runs afterwards, so IDContrata is required even with no operator, and
        ' its description is refreshed.
        Dim data As New DataContrata(current)
        ProcessServer.ExecuteTask(Of DataContrata)(AddressOf Contrata, data, services)
    End Sub

    <Task()> Public Shared Function CalcularImporteContratas(ByVal data As DataCalcImpContratas, ByVal services As ServiceProvider) As Double
        Dim Importe As Double

        Dim DataMOD As New DataCalcImpMOD(data.TiempoOperario, data.TasaOperario, 1, data.UDTiempo)
        ' Example: TasaMat 100 and TasaOtros 30, with 2 hours at 15 in Hora, gives 100 + 30 + 30 =
        ' 160.
        Importe = data.TasaMat + data.TasaOtros + ProcessServer.ExecuteTask(Of DataCalcImpMOD, Double)(AddressOf CalcularImporteMOD, DataMOD, services)

        Return Importe
    End Function

    <Task()> Public Shared Sub Gasto(ByVal current As BusinessData, ByVal services As ServiceProvider)
        If Length(current("IDGasto")) > 0 Then
            ' The Gasto object is created by name, and DescGasto is written without the
            ' ContainsKey check the other lookups use.
            Dim rowGasto As DataRow = BusinessHelper.CreateBusinessObject("Gasto").GetItemRow(current("IDGasto"))
            current("DescGasto") = rowGasto("DescGasto")
        Else
            current("DescGasto") = DBNull.Value
        End If
        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf ValoresPorDefecto, current, services)
    End Sub

    <Task()> Public Shared Sub Operario(ByVal data As DataOperario, ByVal services As ServiceProvider)
        If Length(data.Current("IDOperario")) > 0 Then
            Dim objOperario As New Operario
            Dim rowOperario As DataRow = objOperario.GetItemRow(data.Current("IDOperario"))

            ' When no operator row is found, the four copied fields are cleared to DBNull, the
            ' same as for an empty IDOperario.
            If Not IsNothing(rowOperario) Then
                If data.Current.ContainsKey("DescOperario") Then data.Current("DescOperario") = rowOperario("DescOperario")
                If data.Current.ContainsKey("IDOficio") Then data.Current("IDOficio") = rowOperario("IDOficio")
                If data.Current.ContainsKey("IDCategoria") Then data.Current("IDCategoria") = rowOperario("IDCategoria")
                If data.Current.ContainsKey("IDProveedor") Then data.Current("IDProveedor") = rowOperario("IDProveedor")
                ' With BlnContrata, ContrataOperario may fill IDContrata or raise an error. It
                ' also runs Contrata, so ValoresPorDefecto runs twice, which changes nothing
                ' because it only fills empty fields.
                If data.BlnContrata Then ProcessServer.ExecuteTask(Of BusinessData)(AddressOf ContrataOperario, data.Current, services)
            Else
                If data.Current.ContainsKey("DescOperario") Then data.Current("DescOperario") = DBNull.Value
                If data.Current.ContainsKey("IDOficio") Then data.Current("IDOficio") = DBNull.Value
                If data.Current.ContainsKey("IDCategoria") Then data.Current("IDCategoria") = DBNull.Value
                If data.Current.ContainsKey("IDProveedor") Then data.Current("IDProveedor") = DBNull.Value
            End If
        Else
            If data.Current.ContainsKey("DescOperario") Then data.Current("DescOperario") = DBNull.Value
            If data.Current.ContainsKey("IDOficio") Then data.Current("IDOficio") = DBNull.Value
            If data.Current.ContainsKey("IDCategoria") Then data.Current("IDCategoria") = DBNull.Value
            If data.Current.ContainsKey("IDProveedor") Then data.Current("IDProveedor") = DBNull.Value
        End If
        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf ValoresPorDefecto, data.Current, services)
    End Sub

    <Task()> Public Shared Sub Oficio(ByVal current As BusinessData, ByVal services As ServiceProvider)
        ' Same pattern as Operario, for a single description field; an empty IDOficio clears
        ' DescOficio.
        If Length(current("IDOficio")) > 0 Then
            Dim objOficio As New Oficio
            Dim rowOf As DataRow = objOficio.GetItemRow(current("IDOficio"))
            If current.ContainsKey("DescOficio") Then current("DescOficio") = rowOf("DescOficio")
        Else
            If current.ContainsKey("DescOficio") Then current("DescOficio") = DBNull.Value
        End If
        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf ValoresPorDefecto, current, services)
    End Sub

    <Task()> Public Shared Sub Categoria(ByVal current As BusinessData, ByVal services As ServiceProvider)
        ' Same pattern for the category; an empty IDCategoria clears DescCategoria.
        If Length(current("IDCategoria")) > 0 Then
            Dim objCat As New Categoria
            Dim rowCat As DataRow = objCat.GetItemRow(current("IDCategoria"))
            If current.ContainsKey("DescCategoria") Then current("DescCategoria") = rowCat("DescCategoria")
        Else
            If current.ContainsKey("DescCategoria") Then current("DescCategoria") = DBNull.Value
        End If
        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf ValoresPorDefecto, current, services)
    End Sub


    ''' <summary>
    ''' Fills only fields that the record has and that are empty: amounts, discounts and rates get 0
    ''' and QPrev gets 1. Values already entered are never overwritten, so running it repeatedly is
    ''' harmless.
    ''' </summary>
    <Task()> Public Shared Sub ValoresPorDefecto(ByVal current As BusinessData, ByVal services As ServiceProvider)
        If current.ContainsKey("PrecioMatA") AndAlso Length(current("PrecioMatA")) = 0 Then current("PrecioMatA") = 0
        If current.ContainsKey("Dto1") AndAlso Length(current("Dto1")) = 0 Then current("Dto1") = 0
        If current.ContainsKey("Dto2") AndAlso Length(current("Dto2")) = 0 Then current("Dto2") = 0
        If current.ContainsKey("Dto3") AndAlso Length(current("Dto3")) = 0 Then current("Dto3") = 0
        If current.ContainsKey("QPrev") AndAlso Length(current("QPrev")) = 0 Then current("QPrev") = 1

        If current.ContainsKey("TiempoParada") AndAlso Length(current("TiempoParada")) = 0 Then current("TiempoParada") = 0
        If current.ContainsKey("TiempoOperario") AndAlso Length(current("TiempoOperario")) = 0 Then current("TiempoOperario") = 0
        If current.ContainsKey("TasaPrevMatA") AndAlso Length(current("TasaPrevMatA")) = 0 Then current("TasaPrevMatA") = 0
        If current.ContainsKey("TasaPrevOtrosA") AndAlso Length(current("TasaPrevOtrosA")) = 0 Then current("TasaPrevOtrosA") = 0
        If current.ContainsKey("TasaModA") AndAlso Length(current("TasaModA")) = 0 Then current("TasaModA") = 0

        If current.ContainsKey("PrecioMat") AndAlso Length(current("PrecioMat")) = 0 Then current("PrecioMat") = 0
        If current.ContainsKey("PrecioMatA") AndAlso Length(current("PrecioMatA")) = 0 Then current("PrecioMatA") = 0
        If current.ContainsKey("TasaOtrosA") AndAlso Length(current("TasaOtrosA")) = 0 Then current("TasaOtrosA") = 0
        If current.ContainsKey("ImporteA") AndAlso Length(current("ImporteA")) = 0 Then current("ImporteA") = 0

    End Sub

#End Region

End Class
