' Defines the data carriers for posting remittances. These are a journal header extended with bank
' posting data, an input for adding remittance postings with advance and credit details, and a
' simulation info object plus the accounting request built from it. The simulation info fixes its
' accounting type to Remesa, and DataPrcContabilizacionRemesa copies its remittance fields into
' the request passed to the accounting process.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Global

Namespace Global.Cyrinex.Expertis.Business.Financiero
    ''' <summary>
    ''' Adds bank-side account codes and amounts to the plain header so that bank postings can be
    ''' built from a single object. The header fields still come only from the base constructor.
    ''' </summary>
    Public Class AsientoCabRemesa
        Inherits AsientoCab
        ' Información para crear apuntes del banco

        Public DescBanco As String
        Public IDCContableBanco As String
        Public IDCContableEfectosBanco As String
        Public IDCContableAnticipoBanco As String
        Public IDDocumento As Integer
        Public NDocumento As String
        Public Comision As Double
        Public FactorIVA As Double
        Public ImporteBanco As Double
        Public ImporteTotal As Double
        ''' <summary>
        ''' Nullable, so "no currency total" stays distinct from a total of zero.
        ''' </summary>
        Public ImporteTotalDivisa As Double?

        Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte)
            MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
        End Sub

    End Class

    <Serializable()> _
    Public Class DataPrcAddApuntesRemesas
        Inherits DataPrcAddApuntes

        Public Anticipo As Boolean
        Public FechaAbono As Date?
        Public ReferenciaAbono As String

        ''' <summary>
        ''' Only the advance flag is set here. FechaAbono and ReferenciaAbono keep Nothing until a
        ''' caller assigns them.
        ''' </summary>
        Public Sub New(ByVal Apuntes As DataTable, ByVal Analitica As DataTable, Optional ByVal AsientoManual As Boolean = False, Optional ByVal Anticipo As Boolean = False)
            MyBase.New(Apuntes, Analitica, AsientoManual)
            Me.Anticipo = Anticipo
        End Sub

    End Class

    <Serializable()> _
    Public Class DataPrcContabilizacionRemesa
        Inherits DataPrcContabilizacion

        Public IdRemesa As Integer
        Public TipoRemesa As Cyrinex.Expertis.Business.BusinessEnum.enumTipoRemesa
        Public IDBancoPropio As String
        Public FechaValor As Date?
        Public Anticipo As Boolean
        Public FechaAbono As Date?
        Public ReferenciaAbono As String

        ''' <summary>
        ''' Copies every remittance field from the simulation info, so a field added to one class
        ''' and not copied here will silently stay at its default in the request.
        ''' </summary>
        Public Sub New(ByVal data As DataSimulacionContableInfoRemesa)
            MyBase.New(data)
            Me.IdRemesa = data.IDRemesa
            Me.TipoRemesa = data.TipoRemesa
            Me.IDBancoPropio = data.IDBancoPropio
            Me.FechaValor = data.FechaValor
            Me.Anticipo = data.Anticipo
            Me.FechaAbono = data.FechaAbono
            Me.ReferenciaAbono = data.ReferenciaAbono
        End Sub
    End Class

    <Serializable()> _
    Public Class DataSimulacionContableInfoRemesa
        Inherits DataSimulacionContableInfo

        Public IDRemesa As Integer
        Public TipoRemesa As enumTipoRemesa
        Public Anticipo As Boolean
        Public FechaAbono As Date?
        Public ReferenciaAbono As String

        ''' <summary>
        ''' The accounting type is always Remesa for this class; the remaining fields are left for
        ''' the caller to fill in.
        ''' </summary>
        Public Sub New()
            MyBase.New(enumTipoContabilizacion.Remesa)
        End Sub
    End Class

End Namespace
