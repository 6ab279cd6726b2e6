Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports cyrinex.Expertis.Business.financiero.PgcBusinessHelper
Imports Cyrinex.Expertis.Business.General

<Serializable()> _
Public Class DataPrcAddApunteModificacion : Inherits DataPrcAddApuntes
    Public IDEjercicio As String
    Public NAsientoOld As Integer
    Public Sub New(ByVal IDEjercicio As String, ByVal NAsientoOld As Integer, ByVal ApuntesNuevos As DataTable, ByVal AnaliticaNueva As DataTable)
        ' A replacement entry is never flagged as manual.
        MyBase.New(ApuntesNuevos, AnaliticaNueva, False)
        Me.IDEjercicio = IDEjercicio
        Me.NAsientoOld = NAsientoOld
    End Sub
End Class

<Serializable()> _
Public Class DataPrcAddApuntes
    Public Apuntes As DataTable
    Public Analitica As DataTable
    Public AsientoManual As Boolean
    Public Sub New(ByVal Apuntes As DataTable, ByVal Analitica As DataTable, Optional ByVal AsientoManual As Boolean = False)
        Me.Apuntes = Apuntes
        Me.Analitica = Analitica
        Me.AsientoManual = AsientoManual
    End Sub
End Class

''' <summary>
''' Clase de ayuda que se pasa cuantro se llama al proceso PrcAddApuntes desde
''' el proceso de cambio de estados de las cabeceras de documentos
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class DataPrcAddApuntesSituacion : Inherits Cyrinex.Expertis.Business.Financiero.DataPrcAddApuntes

    Public NuevaSituacion As Integer?

    Public Sub New(ByVal Apuntes As DataTable, ByVal Analitica As DataTable, Optional ByVal NuevaSituacion As Integer = -1)
        MyBase.New(Apuntes, Analitica, False)
        ' -1 means no new state, leaving NuevaSituacion as Nothing, so -1 cannot be passed as
        ' a real state.
        If NuevaSituacion <> -1 Then Me.NuevaSituacion = NuevaSituacion
    End Sub
End Class

''' <summary>
''' Clase de ayuda que se pasa cuando se generan apuntes con transferencias y se modifica
''' el banco propio
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class DataPrcAddApuntesSituacionConBanco : Inherits DataPrcAddApuntesSituacion

    Public BancoPropio As String

    Public Sub New(ByVal Apuntes As DataTable, ByVal Analitica As DataTable, ByVal BancoPropio As String, Optional ByVal NuevaSituacion As Integer = -1)
        ' NuevaSituacion is passed on unchanged, so the same -1 rule applies here.
        MyBase.New(Apuntes, Analitica, NuevaSituacion)
        Me.BancoPropio = BancoPropio
    End Sub
End Class

''' <summary>
''' Clase de ayuda que contiene los asientos y estados de cada asiento generado
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class DataResultadoAddApuntes
    Public Asientos As DataPrcAddApuntes
    Public Estados As EstadosAsiento
    Public NumApuntesGenerados As Integer
End Class

''' <summary>
''' Almacena datos estadísticos de los asientos generados y que se segmentan por
''' ejercicio y asientos
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class EstadosAsiento
    ''' <summary>
    ''' The dictionary uses the default string comparer, so keys are compared by exact case.
    ''' Option Compare Text does not change this.
    ''' </summary>
    Private m_Est As New Dictionary(Of String, DataAsientoEstado)

    ''' <summary>
    ''' Añade la información de un asiento si no existe. 
    ''' </summary>
    ''' <param name="IDEjercicio"></param>
    ''' <param name="NAsiento"></param>
    ''' <param name="EstadoAsiento"></param>
    ''' <remarks></remarks>
    Public Sub AddEstado(ByVal IDEjercicio As String, ByVal NAsiento As Integer, ByVal EstadoAsiento As DataAsientoEstado)
        Dim key As String = GetKey(IDEjercicio, NAsiento)
        ' A later call for the same ejercicio and number replaces the stored state instead of
        ' keeping the first one.
        m_Est(key) = EstadoAsiento
    End Sub

    ''' <summary>
    ''' Devuelve la información de un asiento. Si el parámetro no existe en la colección devuelve nothing
    ''' </summary>
    ''' <param name="IDEjercicio"></param>
    ''' <param name="NAsiento"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEstado(ByVal IDEjercicio As String, ByVal NAsiento As Integer) As DataAsientoEstado
        Dim Est As DataAsientoEstado = Nothing
        ' Empty ejercicio or a number of zero or less returns Nothing without touching the
        ' collection. Otherwise an unknown pair is added with state -1, so this call can grow
        ' Items and Keys.
        If Length(IDEjercicio) > 0 AndAlso NAsiento > 0 Then
            Dim Key As String = GetKey(IDEjercicio, NAsiento)
            If m_Est.ContainsKey(Key) Then
                Est = m_Est(Key)
            Else
                'Le ponemos un estado raro para detectar posibles errores en el programa
                Dim newEst As New DataAsientoEstado(IDEjercicio, NAsiento, -1)
                ' The placeholder -1 matches no case in GetMensajeError, so an entry that was
                ' never given a real state yields an empty message.
                m_Est.Add(Key, newEst)
                Est = m_Est(Key)
            End If
        End If
        Return Est
    End Function

    ''' <summary>
    ''' This returns the internal dictionary itself, so changes made by the caller alter the
    ''' stored states.
    ''' </summary>
    Public Function Items() As Dictionary(Of String, DataAsientoEstado)
        Return m_Est
    End Function

    Public Function Keys() As Dictionary(Of String, DataAsientoEstado).KeyCollection
        Return m_Est.Keys
    End Function

    Private Function GetKey(ByVal IDEjercicio As String, ByVal NAsiento As Integer) As String
        Dim key As String = String.Empty
        ' An empty ejercicio or a non-positive number gives an empty key, so all such entries
        ' share one slot. Ejercicio "E1" with asiento 15 gives "E1/15".
        If Length(IDEjercicio) > 0 AndAlso NAsiento > 0 Then
            key = IDEjercicio & "/" & NAsiento
        End If
        Return key
    End Function

End Class

''' <summary>
''' Almacena la información de un asiento
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class DataAsientoEstado
    Public IDEjercicio As String
    Public NAsiento As Integer
    Public Estado As ResultadoADDApuntes
    Public IDCContable As String
    Public Mes As Integer
    Public MensajeError As String

    ''' <summary>
    ''' Mes defaults to -1 and IDCContable to empty, and only some messages in GetMensajeError
    ''' read them.
    ''' </summary>
    Public Sub New(ByVal IDEjercicio As String, ByVal NAsiento As Integer, ByVal Estado As ResultadoADDApuntes, Optional ByVal IDCContable As String = "", Optional ByVal Mes As Integer = -1, Optional ByVal MensajeError As String = "")
        Me.IDEjercicio = IDEjercicio
        Me.NAsiento = NAsiento
        Me.Estado = Estado
        Me.IDCContable = IDCContable
        Me.Mes = Mes
        Me.MensajeError = MensajeError
    End Sub

    <Task()> Public Shared Function GetMensajeError(ByVal data As DataAsientoEstado, ByVal services As ServiceProvider) As String
        Dim Mensaje As String = String.Empty
        ' Any state not listed here returns an empty string.
        Select Case data.Estado
            Case ResultadoADDApuntes.Descuadrada
                Mensaje = AdminData.GetMessageText(ParseFormatString("Revise los datos del Asiento | del Ejercicio | , está descuadrado.", Quoted(data.NAsiento), Quoted(data.IDEjercicio)))
            Case ResultadoADDApuntes.CodigoAnaliticaNoIntroducido
                Mensaje = AdminData.GetMessageText(ParseFormatString("No se ha especificado desglose analítico para la Cuenta Contable |.", Quoted(data.IDCContable)))
            Case ResultadoADDApuntes.MesCerrado
                Mensaje = AdminData.GetMessageText(ParseFormatString("El período | del Ejercicio | está cerrado. No se permite introducir apuntes en períodos cerrados.", Quoted(data.Mes), Quoted(data.IDEjercicio)))
            Case ResultadoADDApuntes.Exitoso
                Mensaje = AdminData.GetMessageText(ParseFormatString("Asiento | del Ejercicio | generado con éxito.", Quoted(data.NAsiento), Quoted(data.IDEjercicio)))
            Case ResultadoADDApuntes.ImporteErroneo
                Mensaje = AdminData.GetMessageText(ParseFormatString("La suma de los Importes de las líneas, no coincide con el Importe del Apunte para la Cuenta Contable |.", Quoted(data.IDCContable)))
            Case ResultadoADDApuntes.ErrorPerdidas
                ' The stored error text goes on its own line after the entry and ejercicio.
                Mensaje = AdminData.GetMessageText(ParseFormatString("Error en el Asiento | del Ejercicio |:||", Quoted(data.NAsiento), Quoted(data.IDEjercicio), Environment.NewLine, data.MensajeError))
        End Select
        Return Mensaje
    End Function
End Class

''' <summary>
''' Proceso que añade apuntes, contables y aplicaciones tesoreria desde un documento a un asiento contable. 
''' </summary>
''' <remarks></remarks>
Public Class PrcAddApunteModificacion : Inherits Process(Of DataPrcAddApunteModificacion, DataResultadoAddApuntes)

    Public Overrides Sub RegisterTasks()

        ' The transaction is opened first so that the later steps, including removing the
        ' edited entry, run inside it.
        AddTask(Of DataPrcAddApunteModificacion)(AddressOf Comunes.BeginTransaction)
        AddTask(Of DataPrcAddApunteModificacion)(AddressOf ProcesoAddApuntes.ActualizarTipoGeneracion)
        ' The edited entry is removed before the new lines are turned into documents and
        ' validated.
        AddTask(Of DataPrcAddApunteModificacion)(AddressOf ProcesoAddApuntes.EliminarAsientoModificado)
        AddTask(Of DataPrcAddApunteModificacion, ArrayList)(AddressOf ProcesoAddApuntes.TransformarEnDocumentos)
        AddTask(Of ArrayList)(AddressOf ProcesoAddApuntes.ValidarAsientosContables)
        ' With ContinueNextTask, a failing entry does not stop the others, and
        ' GetResultadoAddApuntes still runs to collect every state.
        AddForEachTask(Of PrcAddAsientoTx)(OnExceptionBehaviour.ContinueNextTask)
        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)

    End Sub

    Protected Overrides Function OnException(ByVal exceptionArgs As Engine.BE.BusinessProcesses.ProcessExceptionArgs) As OnExceptionBehaviour
        ' Exception handling is left entirely to the base process.
        Return MyBase.OnException(exceptionArgs)
    End Function
End Class

''' <summary>
''' Proceso que añade apuntes, contables y aplicaciones tesoreria desde un documento a un asiento contable. 
''' </summary>
''' <remarks></remarks>
Public Class PrcAddApuntes : Inherits Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcAddApuntes, ArrayList)(AddressOf ProcesoAddApuntes.TransformarEnDocumentos)
        AddTask(Of ArrayList)(AddressOf ProcesoAddApuntes.ValidarAsientosContables)
        ' One failing entry does not stop the rest, and the result is still built for every
        ' entry.
        AddForEachTask(Of PrcAddAsientoTx)(OnExceptionBehaviour.ContinueNextTask)
        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

End Class
