' Holds the promotion lines that may apply when an order line's quantity changes. DataPromocion
' carries one promotion line's gift data; DataGetPromociones stores the header row, the lines
' table and the old and new quantities. Its constructor also splits the supplied promotion rows
' into a single list. Rows whose gift article is the modified article are added first and flagged
' MismoArticulo, then all other valid rows follow. Callers read the list and counters from the
' public fields afterwards.
Option Compare Text

Imports Cyrinex.Expertis.Engine.[Global]

Public Class DataPromocion
    Public IDPromocion As String = String.Empty
    Public IDPromocionLinea As Integer = -1
    Public QRegaloPromocion As Integer = -1
    Public IDArticuloPromocion As String = String.Empty
    Public QMaxPromocion As Double
    Public RowPromocion As DataRow
    Public MismoArticulo As Boolean
    Public Sub New(ByVal IDPromocion As String, ByVal IDPromocionLinea As Integer, ByVal QRegaloPromocion As Integer, ByVal IDArticuloPromocion As String, ByVal QMaxPromocion As Double)
        Me.IDPromocion = IDPromocion
        Me.IDPromocionLinea = IDPromocionLinea
        Me.QRegaloPromocion = QRegaloPromocion
        Me.IDArticuloPromocion = IDArticuloPromocion
        Me.QMaxPromocion = QMaxPromocion
    End Sub
End Class

Public Class DataGetPromociones
    Private mIDArticuloModificado As String
    Public QModificadoAnterior As Double
    Public mQModificadoActual As Double
    Public QTotalMarcada As Double
    Public Cabecera As DataRow
    Public dtLineas As DataTable
    Public RowModificada As DataRow
    Public TipoLineaPorDefecto As String
    Public QPdtePromocion As Double
    Public PromocionesArticulo As New List(Of DataPromocion)
    Public Descontando As Boolean
    Public ArticuloPromocionModificado As Boolean
    Public IDPromocionLineaAnterior As Integer = -1
    Public IDPromocionLineaActual As Integer = -1
    Public ContPromocion As Integer = 0
    Public Entidad As Lornezo.Business.TPV.EnumEntidadArticulo

    Property IDArticuloModificado() As String
        Get
            Return mIDArticuloModificado
        End Get
        Set(ByVal value As String)
            mIDArticuloModificado = value
        End Set
    End Property

    Property QModificadoActual() As Double
        Get
            Return mQModificadoActual
        End Get
        Set(ByVal value As Double)
            mQModificadoActual = value
            ' Algebraically this equals the new quantity, e.g. previous 3 and new 5 gives 3 + (5 -
            ' 3) = 5. In the constructor this setter runs before QModificadoAnterior is assigned,
            ' so it reads that field's prior value.
            QTotalMarcada = QModificadoAnterior + (mQModificadoActual - QModificadoAnterior)
        End Set
    End Property

    Public Sub New(ByVal Cabecera As DataRow, ByVal dtLineas As DataTable, ByVal IDArticuloModificado As String, ByVal QModificadoActual As Double, ByVal QModificadoAnterior As Double, ByVal IDPromocion As String, ByVal IDPromocionLinea As Integer, ByVal dtDatosPromocion As DataTable, ByVal TipoLineaPorDefecto As String, ByVal Entidad As Lornezo.Business.TPV.EnumEntidadArticulo)

        Me.Cabecera = Cabecera
        Me.dtLineas = dtLineas
        Me.IDArticuloModificado = IDArticuloModificado
        Me.QModificadoActual = QModificadoActual
        Me.QModificadoAnterior = QModificadoAnterior
        Me.ArticuloPromocionModificado = False

        ' With no promotion table or no rows, PromocionesArticulo stays empty and
        ' ArticuloPromocionModificado stays False.
        If Not dtDatosPromocion Is Nothing AndAlso dtDatosPromocion.Rows.Count > 0 Then

            ' First pass covers promotions whose gift article is the article being modified, so
            ' they come before the others in the list.
            For Each row As DataRow In dtDatosPromocion.Select("IDArticuloRegalo = " & Quoted(Me.IDArticuloModificado))

                ' Rows whose gift quantity is null or not positive, or whose gift article is
                ' empty, are skipped in both passes.
                If (Nz(row("QRegaloPromocion"), 0) > 0 AndAlso Length(row("IDArticuloRegalo")) > 0) Then
                    Dim DataPromocion As New DataPromocion(row("IDPromocion"), row("IDPromocionLinea"), row("QRegaloPromocion"), row("IDArticuloRegalo"), row("QMaxPromocion"))
                    DataPromocion.MismoArticulo = True
                    DataPromocion.RowPromocion = row
                    ' Becomes True as soon as one same-article row passes the check and never goes
                    ' back to False.
                    If Not Me.ArticuloPromocionModificado Then
                        Me.ArticuloPromocionModificado = DataPromocion.MismoArticulo
                    End If
                    Me.PromocionesArticulo.Add(DataPromocion)
                End If

            Next

            ' Second pass adds the remaining valid promotions with MismoArticulo left False.
            For Each row As DataRow In dtDatosPromocion.Select("IDArticuloRegalo <> " & Quoted(Me.IDArticuloModificado))

                If (Nz(row("QRegaloPromocion"), 0) > 0 AndAlso Length(row("IDArticuloRegalo")) > 0) Then
                    Dim DataPromocion As New DataPromocion(row("IDPromocion"), row("IDPromocionLinea"), row("QRegaloPromocion"), row("IDArticuloRegalo"), row("QMaxPromocion"))
                    DataPromocion.RowPromocion = row
                    Me.PromocionesArticulo.Add(DataPromocion)
                End If

            Next

        End If
        Me.TipoLineaPorDefecto = TipoLineaPorDefecto
        ' The pending promotion quantity always starts at zero for a new instance.
        Me.QPdtePromocion = 0
        Me.Entidad = Entidad
    End Sub
End Class
