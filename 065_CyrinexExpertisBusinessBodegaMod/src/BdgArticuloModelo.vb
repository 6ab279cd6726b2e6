' Links articles to models through rows of the model-article entity, and bulk-writes single
' attributes onto article records. Every shared task takes one serializable request object. An
' empty key or an empty list adds a single error and returns at once. Otherwise the task walks the
' items, recording per-item failures in the returned LogProcess's Errors array and successes in
' its CreatedElements array, so one bad article does not stop the rest. The tasks keep no shared
' state between calls. The only validation registered for model-article rows requires both
' IDArticulo and IDModelo.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega

''' <summary>
''' Business object for the model-article relation. The shared tasks below create their own
''' instances of it to read, insert, update and delete relation rows.
''' </summary>
Public Class BdgArticuloModelo
    Inherits BusinessHelper

    ' Declaración de la entidad
    Private Const cnEntidad As String = "tbBdgMaestroArticuloModelo"

    ' Constructor
    Public Sub New()
        ' The entity name is handed to BusinessHelper; the Filter, AddNew, Update and Delete calls
        ' made on instances in this file go through that base class.
        MyBase.New(cnEntidad)
    End Sub

#Region "Overrides"

    ''' <summary>
    ''' The base tasks are registered first, so any checks they add run before the mandatory-field
    ''' check.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

        MyBase.RegisterValidateTasks(validateProcess)

        ' ValidarDatosObligatorios runs against each DataRow passed through the validate process.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

#End Region

#Region "Tareas Básicas"

    ''' <summary>
    ''' IDArticulo is checked before IDModelo, so a row missing both reports only the article
    ''' message when GenerateError stops execution.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Length treats the column value as text, so a row whose article field gives zero length
        ' fails here.
        If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El Artículo es un dato obligatorio.")
        If Length(data("IDModelo")) = 0 Then ApplicationService.GenerateError("El Modelo es un dato obligatorio.")
    End Sub

#End Region

#Region " Asignación por Artículos "

    ''' <summary>
    ''' Request for AsignarClaveArticulo: one declaration key applied to every article ID in the
    ''' list.
    ''' </summary>
    <Serializable()> _
    Public Class DataAsignarClaveArticulo

        ''' <summary>
        ''' Elements are read as article IDs; the loops assign each one to a String variable, so
        ''' each element must convert to String at run time.
        ''' </summary>
        Public Articulos As List(Of Object)
        Public ClaveDeclaracion As String

        Public Sub New(ByVal ClaveDeclaracion As String, ByVal Articulos As List(Of Object))
            Me.ClaveDeclaracion = ClaveDeclaracion
            Me.Articulos = Articulos
        End Sub

    End Class

    ''' <summary>
    ''' Request for AsignarIDColorVino; same shape as DataAsignarClaveArticulo with a colour ID as
    ''' the value.
    ''' </summary>
    <Serializable()> _
    Public Class DataAsignarIDColorVino

        Public Articulos As List(Of Object)
        Public IDColorVino As String

        Public Sub New(ByVal IDColorVino As String, ByVal Articulos As List(Of Object))
            Me.IDColorVino = IDColorVino
            Me.Articulos = Articulos
        End Sub

    End Class

    ''' <summary>
    ''' Request for AsignarIDFormato; the format ID is written to every listed article.
    ''' </summary>
    <Serializable()> _
    Public Class DataAsignarIDFormato

        Public Articulos As List(Of Object)
        Public IDFormato As String

        Public Sub New(ByVal IDFormato As String, ByVal Articulos As List(Of Object))
            Me.IDFormato = IDFormato
            Me.Articulos = Articulos
        End Sub

    End Class

    ''' <summary>
    ''' Request for AsignarGradoAlcoholico. The value is a Double here, unlike the string values of
    ''' the sibling request classes.
    ''' </summary>
    <Serializable()> _
   Public Class DataAsignarGradoAlcoholico

        Public Articulos As List(Of Object)
        Public GradoAlcoholico As Double

        Public Sub New(ByVal GradoAlcoholico As Double, ByVal Articulos As List(Of Object))
            Me.GradoAlcoholico = GradoAlcoholico
            Me.Articulos = Articulos
        End Sub

    End Class

    ''' <summary>
    ''' Request for AsignarIDPartidaEstadistica; the value goes into the article's
    ''' IDPartidaEstadistica column.
    ''' </summary>
    <Serializable()> _
    Public Class DataAsignarIDPartidaEstadistica

        Public Articulos As List(Of Object)
        Public IDPartidaEstadistica As String

        Public Sub New(ByVal IDPartidaEstadistica As String, ByVal Articulos As List(Of Object))
            Me.IDPartidaEstadistica = IDPartidaEstadistica
            Me.Articulos = Articulos
        End Sub

    End Class

    ''' <summary>
    ''' Request for AsignarClaveProducto; the value ends up in the article's ClaveProductoSilicie
    ''' column.
    ''' </summary>
    <Serializable()> _
    Public Class DataAsignarClaveProducto

        Public Articulos As List(Of Object)
        Public ClaveProducto As String

        Public Sub New(ByVal ClaveProducto As String, ByVal Articulos As List(Of Object))
            Me.ClaveProducto = ClaveProducto
            Me.Articulos = Articulos
        End Sub

    End Class

    ''' <summary>
    ''' Request for AsignarTipoEnvase; the value ends up in the article's TipoEnvaseSilicie column.
    ''' </summary>
    <Serializable()> _
    Public Class DataAsignarTipoEnvase

        Public Articulos As List(Of Object)
        Public TipoEnvase As String

        Public Sub New(ByVal TipoEnvase As String, ByVal Articulos As List(Of Object))
            Me.TipoEnvase = TipoEnvase
            Me.Articulos = Articulos
        End Sub

    End Class

    ''' <summary>
    ''' Writes ClaveDeclaracion onto each listed article. Each article is loaded by primary key,
    ''' changed and saved with its own Update call. Saved IDs go to CreatedElements and failures go
    ''' to Errors. IDs that match no article produce neither entry. For example, with four IDs where
    ''' one is unknown and one fails to save, the log holds two created elements and one error.
    ''' </summary>
    <Task()> Public Shared Function AsignarClaveArticulo(ByVal data As DataAsignarClaveArticulo, ByVal services As ServiceProvider) As LogProcess

        ' With no request object the function exits without assigning a result, so the caller
        ' receives Nothing rather than an empty LogProcess.
        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si la clave está vacía, error
        If Length(data.ClaveDeclaracion) = 0 Then
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar la Clave para asociar."))
            ' This idiom grows the array by exactly one. A length of 2 becomes upper bound 2,
            ' which means length 3, and the new error is stored at index 2. It is repeated for
            ' every append in this file.
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        'Si no hay Artículos indicados, error
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then
            ' This is checked only after the key, so a request with an empty key and no articles
            ' reports just the key error.
            Dim ErrorArticulos As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulos
            Return oLog
        End If

        'Para cada Artículo
        Dim oArticulo As New Articulo
        Dim oArticuloBBDD As DataTable
        Dim IDArticulo As String
        Dim Error_Renamed As Boolean
        Dim ErrorNuevo As ClassErrors
        Dim eNoControlado As Exception
        ' One Articulo instance is reused for every ID; only the loaded DataTable changes per
        ' iteration.
        For Each IDArticulo In data.Articulos
            'Cargar el registro
            oArticuloBBDD = oArticulo.SelOnPrimaryKey(IDArticulo)
            ' Unknown article IDs are skipped without any log entry, so callers cannot tell them
            ' apart from IDs that were never sent.
            If oArticuloBBDD.Rows.Count > 0 Then
                'Actualizar clave
                Error_Renamed = False
                ' The new value is applied to the first, and only expected, row of the primary-key
                ' result.
                oArticuloBBDD.Rows(0)("ClaveDeclaracion") = data.ClaveDeclaracion
                Try
                    ' Saving inside the Try keeps a failure confined to this article; the loop
                    ' continues with the next ID.
                    oArticulo.Update(oArticuloBBDD)
                Catch eNoControlado
                    ' The flag is reset just before each attempt and set only here, so it always
                    ' reflects the current article's update.
                    Error_Renamed = True
                    ' The error is keyed by the article ID and carries the exception message as
                    ' its text.
                    ErrorNuevo = New ClassErrors(IDArticulo, eNoControlado.Message)
                    ReDim Preserve oLog.Errors(oLog.Errors.Length)
                    oLog.Errors(oLog.Errors.Length - 1) = ErrorNuevo
                End Try

                'Si no hay error, añadir al log
                If Error_Renamed = False Then
                    ' An update is reported through CreatedElements, which this file uses as the
                    ' list of successfully processed IDs.
                    Dim newElement As New CreateElement
                    newElement.NElement = IDArticulo
                    ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                    oLog.CreatedElements(oLog.CreatedElements.Length - 1) = newElement
                End If
            End If
        Next

        Return oLog
    End Function

    ''' <summary>
    ''' Same flow as AsignarClaveArticulo, but writes IDColorVino; unknown IDs are skipped silently
    ''' and update failures are logged per article.
    ''' </summary>
    <Task()> Public Shared Function AsignarIDColorVino(ByVal data As DataAsignarIDColorVino, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si el color vino está vacío, error
        If Length(data.IDColorVino) = 0 Then
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar el Color del Vino para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        'Si no hay Artículos indicados, error
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then
            Dim ErrorArticulos As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulos
            Return oLog
        End If

        'Para cada Artículo
        Dim oArticulo As New Articulo
        Dim oArticuloBBDD As DataTable
        Dim IDArticulo As String
        Dim Error_Renamed As Boolean
        Dim ErrorNuevo As ClassErrors
        Dim eNoControlado As Exception
        For Each IDArticulo In data.Articulos
            'Cargar el registro
            oArticuloBBDD = oArticulo.SelOnPrimaryKey(IDArticulo)
            If oArticuloBBDD.Rows.Count > 0 Then
                'Actualizar IDColorVino
                Error_Renamed = False
                ' Only the IDColorVino column is changed; the rest of the loaded article row is
                ' saved back unchanged.
                oArticuloBBDD.Rows(0)("IDColorVino") = data.IDColorVino
                Try
                    oArticulo.Update(oArticuloBBDD)
                Catch eNoControlado
                    Error_Renamed = True
                    ErrorNuevo = New ClassErrors(IDArticulo, eNoControlado.Message)
                    ReDim Preserve oLog.Errors(oLog.Errors.Length)
                    oLog.Errors(oLog.Errors.Length - 1) = ErrorNuevo
                End Try

                'Si no hay error, añadir al log
                If Error_Renamed = False Then
                    Dim newElement As New CreateElement
                    newElement.NElement = IDArticulo
                    ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                    oLog.CreatedElements(oLog.CreatedElements.Length - 1) = newElement
                End If
            End If
        Next

        Return oLog
    End Function

    ''' <summary>
    ''' Same flow as AsignarClaveArticulo, writing IDFormato onto each listed article that exists.
    ''' </summary>
    <Task()> Public Shared Function AsignarIDFormato(ByVal data As DataAsignarIDFormato, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si el formato está vacío, error
        If Length(data.IDFormato) = 0 Then
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar el Formato para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        'Si no hay Artículos indicados, error
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then
            Dim ErrorArticulos As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulos
            Return oLog
        End If

        'Para cada Artículo
        Dim oArticulo As New Articulo
        Dim oArticuloBBDD As DataTable
        Dim IDArticulo As String
        Dim Error_Renamed As Boolean
        Dim ErrorNuevo As ClassErrors
        Dim eNoControlado As Exception
        For Each IDArticulo In data.Articulos
            'Cargar el registro
            oArticuloBBDD = oArticulo.SelOnPrimaryKey(IDArticulo)
            If oArticuloBBDD.Rows.Count > 0 Then
                'Actualizar IDFormato
                Error_Renamed = False
                ' Only the IDFormato column is changed on the loaded article row before it is
                ' saved.
                oArticuloBBDD.Rows(0)("IDFormato") = data.IDFormato
                Try
                    oArticulo.Update(oArticuloBBDD)
                Catch eNoControlado
                    Error_Renamed = True
                    ErrorNuevo = New ClassErrors(IDArticulo, eNoControlado.Message)
                    ReDim Preserve oLog.Errors(oLog.Errors.Length)
                    oLog.Errors(oLog.Errors.Length - 1) = ErrorNuevo
                End Try

                'Si no hay error, añadir al log
                If Error_Renamed = False Then
                    Dim newElement As New CreateElement
                    newElement.NElement = IDArticulo
                    ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                    oLog.CreatedElements(oLog.CreatedElements.Length - 1) = newElement
                End If
            End If
        Next

        Return oLog
    End Function

    ''' <summary>
    ''' Stores the alcohol grade as an article characteristic, not as an article column. For each ID
    ''' it updates the existing characteristic row or inserts a new one. Unlike the sibling tasks,
    ''' an article with no matching row is therefore inserted rather than skipped, and every listed
    ''' ID ends up in either Errors or CreatedElements.
    ''' </summary>
    <Task()> Public Shared Function AsignarGradoAlcoholico(ByVal data As DataAsignarGradoAlcoholico, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si el grado alcohólico está vacío, error
        If Length(data.GradoAlcoholico) = 0 Then
            ' The emptiness check goes through Length on the numeric value rather than comparing
            ' it with zero.
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar el Grado Alcohólico para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        'Si no hay Artículos indicados, error
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then
            Dim ErrorArticulos As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulos
            Return oLog
        End If

        'Buscar caracteristica en parametros de Bodega
        Dim oParam As New BdgParametro
        ' The characteristic ID comes from the winery parameters and is read once per call, so
        ' every article in the request uses the same characteristic.
        Dim IDCaracteristica As String = oParam.GradoArticulo
        'Para cada Artículo
        Dim oCaracteristica As New ArticuloCaracteristica
        Dim oArticuloCaractBBDD As DataTable
        Dim oArticuloCaractReg As DataRow
        Dim IDArticulo As String
        Dim Error_Renamed As Boolean
        Dim MsgErrorNuevo As String
        Dim eNoControlado As Exception
        For Each IDArticulo In data.Articulos
            'Cargar el registro
            oArticuloCaractBBDD = oCaracteristica.SelOnPrimaryKey(IDArticulo, IDCaracteristica)
            ' Both the flag and the message are cleared on each pass, because the log entry is
            ' written after the branch from whatever this iteration set.
            Error_Renamed = False
            MsgErrorNuevo = ""
            ' An existing characteristic row means the grade is already present, so only Valor is
            ' overwritten.
            If oArticuloCaractBBDD.Rows.Count > 0 Then
                'Si el articulo ya tiene el grado alcoholico -> update
                oArticuloCaractBBDD.Rows(0)("Valor") = data.GradoAlcoholico
                Try
                    oCaracteristica.Update(oArticuloCaractBBDD)
                Catch eNoControlado
                    Error_Renamed = True
                    MsgErrorNuevo = eNoControlado.Message
                End Try
            Else
                'Si el articulo NO tiene el grado alcoholico asignado -> creamos entrada en la tabla

                Try
                    ' AddNew supplies an empty table with the characteristic schema; the new row
                    ' is built on it and saved by the same Update call used for changes.
                    oArticuloCaractBBDD = oCaracteristica.AddNew
                    oArticuloCaractReg = oArticuloCaractBBDD.NewRow
                    oArticuloCaractReg("IDArticulo") = IDArticulo
                    oArticuloCaractReg("IDCaracteristica") = IDCaracteristica
                    oArticuloCaractReg("Valor") = data.GradoAlcoholico
                    ' All three key and value columns are set before the row is added, so the
                    ' insert carries the full (article, characteristic, value) record.
                    oArticuloCaractBBDD.Rows.Add(oArticuloCaractReg)
                    oCaracteristica.Update(oArticuloCaractBBDD)
                Catch eNoControlado
                    Error_Renamed = True
                    MsgErrorNuevo = eNoControlado.Message
                End Try

            End If

            ' Logging is done once, after the branch, so an update and an insert are reported the
            ' same way.
            If Error_Renamed Then
                Dim ErrorAux As New ClassErrors(IDArticulo, MsgErrorNuevo)
                ReDim Preserve oLog.Errors(oLog.Errors.Length)
                oLog.Errors(oLog.Errors.Length - 1) = ErrorAux
            Else
                Dim newElement As New CreateElement
                newElement.NElement = IDArticulo
                ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                oLog.CreatedElements(oLog.CreatedElements.Length - 1) = newElement
            End If

        Next

        Return oLog
    End Function

    ''' <summary>
    ''' Same flow as AsignarClaveArticulo, writing IDPartidaEstadistica onto each listed article
    ''' that exists.
    ''' </summary>
    <Task()> Public Shared Function AsignarIDPartidaEstadistica(ByVal data As DataAsignarIDPartidaEstadistica, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si la partida está vacía, error
        If Length(data.IDPartidaEstadistica) = 0 Then
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar la Partida para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        'Si no hay Artículos indicados, error
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then
            Dim ErrorArticulos As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulos
            Return oLog
        End If

        'Para cada Artículo
        Dim oArticulo As New Articulo
        Dim oArticuloBBDD As DataTable
        Dim IDArticulo As String
        Dim Error_Renamed As Boolean
        Dim ErrorNuevo As ClassErrors
        Dim eNoControlado As Exception
        For Each IDArticulo In data.Articulos
            'Cargar el registro
            oArticuloBBDD = oArticulo.SelOnPrimaryKey(IDArticulo)
            If oArticuloBBDD.Rows.Count > 0 Then
                'Actualizar IDPartidaEstadistica
                Error_Renamed = False
                ' Only IDPartidaEstadistica is changed; failures are caught per article below.
                oArticuloBBDD.Rows(0)("IDPartidaEstadistica") = data.IDPartidaEstadistica
                Try
                    oArticulo.Update(oArticuloBBDD)
                Catch eNoControlado
                    Error_Renamed = True
                    ErrorNuevo = New ClassErrors(IDArticulo, eNoControlado.Message)
                    ReDim Preserve oLog.Errors(oLog.Errors.Length)
                    oLog.Errors(oLog.Errors.Length - 1) = ErrorNuevo
                End Try

                'Si no hay error, añadir al log
                If Error_Renamed = False Then
                    Dim newElement As New CreateElement
                    newElement.NElement = IDArticulo
                    ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                    oLog.CreatedElements(oLog.CreatedElements.Length - 1) = newElement
                End If
            End If
        Next

        Return oLog
    End Function

    ''' <summary>
    ''' Same flow as AsignarClaveArticulo. The request field is ClaveProducto, but the column
    ''' written is ClaveProductoSilicie.
    ''' </summary>
    <Task()> Public Shared Function AsignarClaveProducto(ByVal data As DataAsignarClaveProducto, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si la clave de producto está vacía, error
        If Length(data.ClaveProducto) = 0 Then
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar la Clave de Producto para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        'Si no hay Artículos indicados, error
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then
            Dim ErrorArticulos As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulos
            Return oLog
        End If

        'Para cada Artículo
        Dim oArticulo As New Articulo
        Dim oArticuloBBDD As DataTable
        Dim IDArticulo As String
        Dim Error_Renamed As Boolean
        Dim ErrorNuevo As ClassErrors
        Dim eNoControlado As Exception
        For Each IDArticulo In data.Articulos
            'Cargar el registro
            oArticuloBBDD = oArticulo.SelOnPrimaryKey(IDArticulo)
            If oArticuloBBDD.Rows.Count > 0 Then
                'Actualizar ClaveProductoSilicie
                Error_Renamed = False
                ' The request value is stored under the article column ClaveProductoSilicie.
                oArticuloBBDD.Rows(0)("ClaveProductoSilicie") = data.ClaveProducto
                Try
                    oArticulo.Update(oArticuloBBDD)
                Catch eNoControlado
                    Error_Renamed = True
                    ErrorNuevo = New ClassErrors(IDArticulo, eNoControlado.Message)
                    ReDim Preserve oLog.Errors(oLog.Errors.Length)
                    oLog.Errors(oLog.Errors.Length - 1) = ErrorNuevo
                End Try

                'Si no hay error, añadir al log
                If Error_Renamed = False Then
                    Dim newElement As New CreateElement
                    newElement.NElement = IDArticulo
                    ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                    oLog.CreatedElements(oLog.CreatedElements.Length - 1) = newElement
                End If
            End If
        Next

        Return oLog
    End Function

    ''' <summary>
    ''' Same flow as AsignarClaveArticulo. The request field is TipoEnvase, but the column written
    ''' is TipoEnvaseSilicie.
    ''' </summary>
    <Task()> Public Shared Function AsignarTipoEnvase(ByVal data As DataAsignarTipoEnvase, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si el tipo de envase está vacío, error
        If Length(data.TipoEnvase) = 0 Then
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar el Tipo de Envase para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        'Si no hay Artículos indicados, error
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then
            Dim ErrorArticulos As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos para asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulos
            Return oLog
        End If

        'Para cada Artículo
        Dim oArticulo As New Articulo
        Dim oArticuloBBDD As DataTable
        Dim IDArticulo As String
        Dim Error_Renamed As Boolean
        Dim ErrorNuevo As ClassErrors
        Dim eNoControlado As Exception
        For Each IDArticulo In data.Articulos
            'Cargar el registro
            oArticuloBBDD = oArticulo.SelOnPrimaryKey(IDArticulo)
            If oArticuloBBDD.Rows.Count > 0 Then
                'Actualizar TipoEnvaseSilicie
                Error_Renamed = False
                ' The request value is stored under the article column TipoEnvaseSilicie.
                oArticuloBBDD.Rows(0)("TipoEnvaseSilicie") = data.TipoEnvase
                Try
                    oArticulo.Update(oArticuloBBDD)
                Catch eNoControlado
                    Error_Renamed = True
                    ErrorNuevo = New ClassErrors(IDArticulo, eNoControlado.Message)
                    ReDim Preserve oLog.Errors(oLog.Errors.Length)
                    oLog.Errors(oLog.Errors.Length - 1) = ErrorNuevo
                End Try

                'Si no hay error, añadir al log
                If Error_Renamed = False Then
                    Dim newElement As New CreateElement
                    newElement.NElement = IDArticulo
                    ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                    oLog.CreatedElements(oLog.CreatedElements.Length - 1) = newElement
                End If
            End If
        Next

        Return oLog
    End Function

#End Region

#Region " Asignar Modelo "

    ''' <summary>
    ''' Request for AsignarArticuloModelo: one model and the article IDs to link to it.
    ''' </summary>
    <Serializable()> _
    Public Class DataAsignarArticuloModelo

        Public Articulos As List(Of Object)
        Public IDModelo As String

        Public Sub New(ByVal IDModelo As String, ByVal Articulos As List(Of Object))
            Me.IDModelo = IDModelo
            Me.Articulos = Articulos
        End Sub

    End Class

    ''' <summary>
    ''' Links each listed article to one model by queuing new relation rows and saving them all with
    ''' a single Update at the end. An article already linked, either in the database or earlier in
    ''' this same list, gets an error instead. For example, IDs [A, B, A] with B already linked give
    ''' one row for A and errors for B and for the second A. Articles are logged as created when
    ''' they are queued, before the save.
    ''' </summary>
    <Task()> Public Shared Function AsignarArticuloModelo(ByVal data As DataAsignarArticuloModelo, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si el modelo está vacío, error
        If Length(data.IDModelo) = 0 Then
            ' The model is checked first; with an empty model and no articles, only this error is
            ' returned.
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar el Modelo a asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        'Si no hay artículos definidos, error
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then
            Dim ErrorArticulo As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos a asociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulo
            Return oLog
        End If

        'Para cada artículo, comprobar que no está asignado al modelo
        Dim oArticuloModelo As New BdgArticuloModelo
        ' The model's existing links are read once before the loop, so later checks see the
        ' database state from the start of the call.
        Dim oArticuloModeloBBDD As DataTable = oArticuloModelo.Filter(New FilterItem("IDModelo", data.IDModelo))
        Dim IDArticulo As String
        Dim oArticuloModeloReg As DataRow

        ' AddNew gives an empty table with the relation schema; it collects every row to insert
        ' and doubles as the record of what this call has already queued.
        Dim oArticuloModeloAAsignar As DataTable = oArticuloModelo.AddNew

        ' Each list element is converted to String by the loop variable before it is compared or
        ' stored.
        For Each IDArticulo In data.Articulos
            ' Comprobamos que el artículo no esté ya asignado al modelo 
            Dim ArticuloAsignado As List(Of DataRow) = (From entity In oArticuloModeloBBDD Where entity("IDArticulo") = IDArticulo Select entity).ToList
            ' Checking the queued table as well catches duplicates within the request itself.
            ' Under Option Compare Text these comparisons ignore letter case, so "a1" and "A1"
            ' count as the same article.
            ArticuloAsignado.AddRange(From entity In oArticuloModeloAAsignar Where entity("IDArticulo") = IDArticulo Select entity)

            ' Any match, stored or queued, rejects this occurrence, and the error names both the
            ' article and the model.
            If Not ArticuloAsignado Is Nothing AndAlso ArticuloAsignado.Count > 0 Then
                Dim ErrorArticulo As New ClassErrors(IDArticulo, ParseFormatString(AdminData.GetMessageText("El Artículo {0} ya está asociado al Modelo {1}."), Quoted(IDArticulo), Quoted(data.IDModelo)))
                ReDim Preserve oLog.Errors(oLog.Errors.Length)
                oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulo
            Else
                ' The new row is only added to the in-memory table here; nothing reaches the
                ' database until the Update after the loop.
                oArticuloModeloReg = oArticuloModeloAAsignar.NewRow
                oArticuloModeloReg("IDModelo") = data.IDModelo
                oArticuloModeloReg("IDArticulo") = IDArticulo
                oArticuloModeloAAsignar.Rows.Add(oArticuloModeloReg)

                ' Añadir info al log
                Dim nuevoElemento As New CreateElement
                nuevoElemento.NElement = IDArticulo
                ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                oLog.CreatedElements(oLog.CreatedElements.Length - 1) = nuevoElemento
            End If
        Next

        ' One save inserts every queued row. It is not wrapped in Try, so an exception here leaves
        ' the function, and the log built so far is not returned.
        oArticuloModelo.Update(oArticuloModeloAAsignar)

        Return oLog

    End Function

    ''' <summary>
    ''' Request for EliminarArticuloModelo: explicit (article, model) pairs, so different articles
    ''' can be unlinked from different models in one call.
    ''' </summary>
    <Serializable()> _
    Public Class DataEliminarArticuloModelo

        Public Articulos As List(Of DataArticuloModelo)
        
        Public Sub New(ByVal Articulos As List(Of DataArticuloModelo))
            Me.Articulos = Articulos
        End Sub

    End Class

    ''' <summary>
    ''' An article-model pair, used by both the remove and the replace tasks.
    ''' </summary>
    <Serializable()> _
    Public Class DataArticuloModelo

        Public IDArticulo As String
        Public IDModelo As String

        Public Sub New(ByVal IDArticulo As String, ByVal IDModelo As String)
            Me.IDArticulo = IDArticulo
            Me.IDModelo = IDModelo
        End Sub

    End Class

    ''' <summary>
    ''' Removes each listed (article, model) link. Every pair is looked up on both keys. A pair with
    ''' no stored row is logged as an error, and a found pair is deleted at once and logged under
    ''' CreatedElements, which here lists the removed links.
    ''' </summary>
    <Task()> Public Shared Function EliminarArticuloModelo(ByVal data As DataEliminarArticuloModelo, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si no hay artículos definidos, error
        If data.Articulos Is Nothing OrElse data.Articulos.Count = 0 Then
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos a desasociar."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        ' A single Filter object is reused for all pairs; it must be cleared on each pass or the
        ' conditions would pile up across iterations.
        Dim oFy As New Filter

        Dim oArticuloModeloDel As New BdgArticuloModelo
        Dim oArticuloModeloBBDD As DataTable
        Dim oArticuloModelo As DataArticuloModelo

        For Each oArticuloModelo In data.Articulos
            oFy.Clear()
            oFy.Add(New StringFilterItem("IDArticulo", oArticuloModelo.IDArticulo))
            oFy.Add(New StringFilterItem("IDModelo", oArticuloModelo.IDModelo))
            ' With both keys set, the result holds the rows linking exactly this article to this
            ' model.
            oArticuloModeloBBDD = oArticuloModeloDel.Filter(oFy)

            ' A missing link is reported per article, and the remaining pairs are still processed.
            If oArticuloModeloBBDD.Rows.Count = 0 Then
                Dim ErrorArticulo As New ClassErrors(oArticuloModelo.IDArticulo, _
                                                        ParseFormatString(DAL.AdminData.GetMessageText("El Artículo {0} no está asociado al Modelo {1}."), Quoted(oArticuloModelo.IDArticulo), Quoted(oArticuloModelo.IDModelo)))
                ReDim Preserve oLog.Errors(oLog.Errors.Length)
                oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulo
            Else
                ' Delete receives the whole filtered table, so every row matching the pair is
                ' removed in this one call, outside any Try.
                oArticuloModeloDel.Delete(oArticuloModeloBBDD)

                'Se añade el artículo eliminado a los elementos del proceso.
                Dim newElement As New CreateElement
                newElement.NElement = oArticuloModelo.IDArticulo
                ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                oLog.CreatedElements(oLog.CreatedElements.Length - 1) = newElement
            End If
        Next

        Return oLog

    End Function

    ''' <summary>
    ''' Request for SustituirArticuloModelo: the target model plus the current (article, model)
    ''' pairs to move into it.
    ''' </summary>
    <Serializable()> _
    Public Class DataSustituirArticuloModelo

        Public ArticulosModelo As List(Of DataArticuloModelo)
        Public IDModelo As String

        Public Sub New(ByVal IDModelo As String, ByVal ArticulosModelo As List(Of DataArticuloModelo))
            Me.IDModelo = IDModelo
            Me.ArticulosModelo = ArticulosModelo
        End Sub

    End Class

    ''' <summary>
    ''' Moves articles from their current models to the target model. A pair whose article is
    ''' already in the target model gives an error. Otherwise the pair's stored row has its IDModelo
    ''' rewritten to the target and the article is logged. If an earlier pair in the same call
    ''' already moved that article, the later pair's row is deleted instead. For example, pairs (A,
    ''' M1) and (A, M2) moved to M3 rewrite A's M1 row to M3 and delete the (A, M2) row.
    ''' </summary>
    <Task()> Public Shared Function SustituirArticuloModelo(ByVal data As DataSustituirArticuloModelo, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        'Si el modelo está vacío, error
        If Length(data.IDModelo) = 0 Then
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar el nuevo Modelo."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        'Si no hay artículos definidos, error
        If data.ArticulosModelo Is Nothing OrElse data.ArticulosModelo.Count = 0 Then
            Dim ErrorArticulos As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar los Artículos dentro del Modelo a sustituir."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulos
            Return oLog
        End If

        'Para cada artículo, comprobar que no está asignado al modelo
        Dim oArticuloModelo As New BdgArticuloModelo
        ' The target model's links are read once, before any moves, so articles moved during this
        ' call are not later reported as already assigned.
        Dim oArticuloModeloBBDD As DataTable = oArticuloModelo.Filter(New FilterItem("IDModelo", data.IDModelo))
        Dim oArticuloMod As DataArticuloModelo
        Dim oArticuloModeloReg As DataRow
        Dim oFy As New Filter


        Dim oArticuloModeloAAsignar As DataTable = oArticuloModelo.AddNew

        ' Pairs are handled strictly in order; which pair's row is kept and which is deleted
        ' depends on that order.
        For Each oArticuloMod In data.ArticulosModelo

            ' Comprobamos que el artículo no esté ya asignado al modelo 
            Dim ArticuloAsignado As List(Of DataRow) = (From entity In oArticuloModeloBBDD Where entity("IDArticulo") = oArticuloMod.IDArticulo Select entity).ToList

            ' A stored link between this article and the target model rejects the pair, and
            ' neither its source row nor the log changes.
            If Not ArticuloAsignado Is Nothing AndAlso ArticuloAsignado.Count > 0 Then
                Dim ErrorArticulo As New ClassErrors(oArticuloMod.IDArticulo, ParseFormatString(AdminData.GetMessageText("El Artículo {0} ya está asociado al Modelo {1}."), Quoted(oArticuloMod.IDArticulo), Quoted(data.IDModelo)))
                ReDim Preserve oLog.Errors(oLog.Errors.Length)
                oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulo
            Else

                'Primero los que se quitan de la lista, es decir, los que se deben borrar
                oFy.Clear()
                ' The pair's own model is used here, not the target, so this filter finds the link
                ' that is to be moved or removed.
                oFy.Add(New StringFilterItem("IDArticulo", oArticuloMod.IDArticulo))
                oFy.Add(New StringFilterItem("IDModelo", oArticuloMod.IDModelo))

                Dim ArticuloAEliminar As List(Of CreateElement)
                ' CreatedElements holds the articles already moved in this call, which is what
                ' marks a repeat of the same article.
                If Not oLog.CreatedElements Is Nothing AndAlso oLog.CreatedElements.Count > 0 Then
                    ArticuloAEliminar = _
                    (From entity In oLog.CreatedElements Where entity.NElement = oArticuloMod.IDArticulo Select entity).ToList
                End If

                ' A repeat article is one that already reached the target model, so its extra
                ' source link is deleted rather than moved a second time.
                If Not ArticuloAEliminar Is Nothing AndAlso ArticuloAEliminar.Count > 0 Then
                    Dim dt As DataTable = oArticuloModelo.Filter(oFy)
                    oArticuloModelo.Delete(dt)
                Else
                    ' This is the first occurrence of the article in this call, so its link is a
                    ' candidate for moving.
                    Dim dt As DataTable = oArticuloModelo.Filter(oFy)
                    'Si el artículo está en su modelo, se pasa al nuevo modelo
                    If dt.Rows.Count > 0 Then
                        'Se asigna el Modelo Nuevo
                        dt.Rows(0)("IDModelo") = data.IDModelo
                        ' Only the first matching row is re-pointed to the target model. If the
                        ' pair has no stored row, nothing is changed and nothing is logged.
                        oArticuloModelo.Update(dt)

                        'Se añade el artículo al log.
                        Dim nuevoElemento As New CreateElement
                        nuevoElemento.NElement = oArticuloMod.IDArticulo
                        ReDim Preserve oLog.CreatedElements(oLog.CreatedElements.Length)
                        oLog.CreatedElements(oLog.CreatedElements.Length - 1) = nuevoElemento
                    End If
                End If
            End If

        Next


        Return oLog
    End Function

    ''' <summary>
    ''' Request for CopiarArticuloModelo: every link of the source model is copied to the
    ''' destination model.
    ''' </summary>
    <Serializable()> _
    Public Class DataCopiarArticuloModelo

        Public IDModeloOrigen As String
        Public IDModeloDestino As String

        Public Sub New(ByVal IDModeloOrigen As String, ByVal IDModeloDestino As String)
            Me.IDModeloOrigen = IDModeloOrigen
            Me.IDModeloDestino = IDModeloDestino
        End Sub

    End Class

    ''' <summary>
    ''' Copies the article links of one model to another. The source rows themselves are re-marked
    ''' as new rows carrying the destination model, then inserted with a single Update. Articles
    ''' that already belong to the destination are logged as errors and left out. Copied articles
    ''' are not added to CreatedElements, so on success the log is empty.
    ''' </summary>
    <Task()> Public Shared Function CopiarArticuloModelo(ByVal data As DataCopiarArticuloModelo, ByVal services As ServiceProvider) As LogProcess

        If data Is Nothing Then Exit Function
        Dim oLog As New LogProcess
        Dim oError As ClassErrors

        If Length(data.IDModeloOrigen) = 0 Then
            ' The source model is checked first; with both models empty, only this error is
            ' returned.
            oError = New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar el Modelo origen."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = oError
            Return oLog
        End If

        If Length(data.IDModeloDestino) = 0 Then
            Dim ErrorClaves As New ClassErrors(Nothing, AdminData.GetMessageText("Debe indicar el Modelo destino."))
            ReDim Preserve oLog.Errors(oLog.Errors.Length)
            oLog.Errors(oLog.Errors.Length - 1) = ErrorClaves
            Return oLog
        End If

        Dim oArticuloModelo As New BdgArticuloModelo
        ' Both models' links are read up front; the destination set is used only for the duplicate
        ' check and is not refreshed inside the loop.
        Dim oArticuloModeloOrigen As DataTable = oArticuloModelo.Filter(New FilterItem("IDModelo", data.IDModeloOrigen))
        ' The duplicate check uses only the destination links loaded here, so repeated articles
        ' within the source list are not detected by it.
        Dim oArticuloModeloDestino As DataTable = oArticuloModelo.Filter(New FilterItem("IDModelo", data.IDModeloDestino))
        Dim oArticuloModeloReg As DataRow

        ' A source model without links returns an empty log and saves nothing.
        If oArticuloModeloOrigen.Rows.Count > 0 Then

            ' The rows are copied into a list so the loop can change them while the source table
            ' is later passed to Update.
            Dim oArticuloModeloOrigenAAsignar As List(Of DataRow) = (From entity In oArticuloModeloOrigen Select entity).ToList

            If Not oArticuloModeloOrigenAAsignar Is Nothing AndAlso oArticuloModeloOrigenAAsignar.Count > 0 Then
                For Each oArticuloModeloReg In oArticuloModeloOrigenAAsignar
                    ' The article comparison is done per source row against every destination row,
                    ' using Option Compare Text rules for the string values.
                    Dim ArticuloAsignado As List(Of DataRow) = (From entity In oArticuloModeloDestino Where entity("IDArticulo") = oArticuloModeloReg("IDArticulo") Select entity).ToList
                    If Not ArticuloAsignado Is Nothing AndAlso ArticuloAsignado.Count > 0 Then
                        Dim ErrorArticulo As New ClassErrors(CStr(oArticuloModeloReg("IDArticulo")), ParseFormatString(AdminData.GetMessageText("El Artículo {0} ya está asociado al Modelo {1}."), Quoted(CStr(oArticuloModeloReg("IDArticulo"))), Quoted(data.IDModeloDestino)))
                        ReDim Preserve oLog.Errors(oLog.Errors.Length)
                        oLog.Errors(oLog.Errors.Length - 1) = ErrorArticulo
                    Else
                        ' The destination model is written into the source row itself, which is
                        ' then turned into an insert below.
                        oArticuloModeloReg("IDModelo") = data.IDModeloDestino
                        ' AcceptChanges makes the edited values the row's baseline and leaves it
                        ' Unchanged, which SetAdded requires.
                        oArticuloModeloReg.AcceptChanges()
                        ' Marked as Added, the row is inserted under the destination model when
                        ' the table is saved, while the source model's original row stays stored
                        ' as it was. Rows rejected above remain Unchanged, and Update skips them.
                        oArticuloModeloReg.SetAdded()

                    End If
                Next
                ' A single save inserts every re-marked row at once, outside any Try, so a failure
                ' here leaves the function without returning the log.
                oArticuloModelo.Update(oArticuloModeloOrigen)
            End If

        End If

        Return oLog

    End Function

#End Region

End Class
