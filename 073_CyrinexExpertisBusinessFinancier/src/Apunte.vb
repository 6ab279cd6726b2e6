' Holds one accounting line being built for posting, plus a registry of posting templates keyed by
' line type and method name. Once both the fiscal year and the account are set, in either order,
' the code looks up the chart-of-accounts entry. That lookup sets the analytic flag and, if the
' account has a counter and no NContador is set yet, fetches a value through
' Contador.CounterValueID. The Apunte constructor copies its fields from an ElementoContabilizar
' and its optional data row. Option Compare Text makes every string comparison here
' case-insensitive, so DH = "h" also negates ImpDivisa and template keys ignore case.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

Public Class Apunte

    Private mIDEjercicio As String
    Public Property IDEjercicio() As String
        Get
            Return mIDEjercicio
        End Get
        Set(ByVal Value As String)
            ' The value is stored first so the shared check below sees it. The lookup runs only
            ' when year and account are both non-empty, so whichever of the two is assigned last
            ' triggers it.
            mIDEjercicio = Value
            If Length(mIDEjercicio) > 0 AndAlso Length(mIDCContable) > 0 Then
                Dim info As PlanContableInfo = New PlanContableInfo()
                info.Fill(mIDEjercicio, mIDCContable)
                If Length(info.IDContador) > 0 Then
                    ' An existing NContador is kept, so reassigning the year or account never
                    ' replaces a counter value already set.
                    If Length(NContador) = 0 AndAlso Length(info.IDContador) > 0 Then
                        NContador = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, info.IDContador, Nothing)
                    End If
                End If
                CuentaAnalitica = info.Analitica
            Else
                ' Clearing either key resets the flag: setting IDEjercicio to an empty string
                ' after a lookup turns CuentaAnalitica back to False.
                CuentaAnalitica = False
            End If
        End Set
    End Property
    Public CuentaAnalitica As Boolean

    Private mIDCContable As String
    Public Property IDCContable() As String
        Get
            Return mIDCContable
        End Get
        Set(ByVal Value As String)
            ' This repeats the IDEjercicio setter's lookup, so the result does not depend on which
            ' key is assigned first.
            mIDCContable = Value
            If Length(mIDEjercicio) > 0 AndAlso Length(mIDCContable) > 0 Then
                Dim info As PlanContableInfo = New PlanContableInfo()
                info.Fill(mIDEjercicio, mIDCContable)
                If Length(info.IDContador) > 0 Then
                    If Length(NContador) = 0 AndAlso Length(info.IDContador) > 0 Then
                        NContador = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, info.IDContador, Nothing)
                    End If
                End If
                CuentaAnalitica = info.Analitica
            Else
                CuentaAnalitica = False
            End If
        End Set
    End Property
    Public NContador As String
    Public DescApunte As String
    Public DH As String
    Public ImporteApunteA As Double
    Public ImporteApunteB As Double
    Public IDDocumento As Nullable(Of Int32)
    Public NDocumento As String
    Public FechaValor As Nullable(Of Date)
    Public IDObra As Nullable(Of Int32)
    Public NObra As String
    Public IDConcepto As String
    Public IDDivisa As String
    Public mImpDivisa As Nullable(Of Double)
    ''' <summary>
    ''' The sign is fixed when the value is assigned, using the current DH: with DH = "H", assigning
    ''' 100 stores -100, and Nothing stays Nothing. Set DH first, because changing DH later does not
    ''' re-sign the stored value.
    ''' </summary>
    Public Property ImpDivisa() As Nullable(Of Double)
        Get
            Return mImpDivisa
        End Get
        Set(ByVal value As Nullable(Of Double))
            If DH = "H" Then
                mImpDivisa = (-1) * value
            Else
                mImpDivisa = value
            End If
        End Set
    End Property
    Public IDCentroGestion As String
    Public Item As ElementoContabilizar

    Public Sub New()

    End Sub

    ''' <summary>
    ''' IDEjercicio is set before IDCContable, so assigning the account is the step that runs the
    ''' lookup. If the item's own year is empty, the year comes from its header.
    ''' </summary>
    Public Sub New(ByVal item As ElementoContabilizar)
        If Length(item.IDEjercicio) > 0 Then
            Me.IDEjercicio = item.IDEjercicio
        Else
            Me.IDEjercicio = item.AsientoCabecera.IDEjercicio
        End If
        Me.IDCContable = item.IDCContable
        Me.DescApunte = item.DescApunte
        Me.IDDocumento = item.IDDocumento
  Me.NDocumento = item.NDocumento
  ' The row may be absent or lack these columns. Each value is copied only when its column exists,
  ' and IDObra and NObra only when non-empty as well; otherwise they stay Nothing.
  If item.Row IsNot Nothing AndAlso item.Row.Table.Columns.Contains("IDCentroGestion") Then
    Me.IDCentroGestion = item.Row("IDCentroGestion") & String.Empty
  End If

  If Not item.Row Is Nothing AndAlso item.Row.Table.Columns.Contains("IDObra") AndAlso Length(item.Row("IDObra")) > 0 Then
    Me.IDObra = item.Row("IDObra")
  End If
  If Not item.Row Is Nothing AndAlso item.Row.Table.Columns.Contains("NObra") AndAlso Length(item.Row("NObra")) > 0 Then
    Me.NObra = item.Row("NObra") & String.Empty
  End If

  Me.Item = item

    End Sub

End Class

''' <summary>
''' TipoApunte and NombreMetodo form the lookup key; the account, DH and description are filled in
''' after construction.
''' </summary>
Public Class ApuntePlantillaInfo
    Public TipoApunte As String
    Public NombreMetodo As String
    Public IDCContable As String
    Public DH As String
    Public DescApunte As String

    Public Sub New(ByVal TipoApunte As String, ByVal NombreMetodo As String)
        Me.NombreMetodo = NombreMetodo
        Me.TipoApunte = TipoApunte
    End Sub
End Class

Public Class PlantillasContabilizacionInfo
    Protected mList As List(Of ApuntePlantillaInfo)

    Public Sub New()
        mList = New List(Of ApuntePlantillaInfo)
    End Sub

    Public Function ContainsPlantilla(ByVal TipoApunte As String, ByVal NombreMetodo As String) As Boolean
        Dim result As Boolean = False
        If mList.Count > 0 Then
            Dim list As List(Of ApuntePlantillaInfo) = ( _
              From i As ApuntePlantillaInfo In mList _
              Where i.TipoApunte = TipoApunte AndAlso i.NombreMetodo = NombreMetodo _
              Select i).ToList()

            result = Not list Is Nothing AndAlso list.Count > 0
        Else
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns Nothing for an empty list or an unknown pair. Because AddPlantilla rejects
    ''' duplicates, there is at most one match.
    ''' </summary>
    Public Function GetPlantilla(ByVal TipoApunte As String, ByVal NombreMetodo As String) As ApuntePlantillaInfo
        Dim result As ApuntePlantillaInfo = Nothing

        If mList.Count > 0 Then
            Dim list As List(Of ApuntePlantillaInfo) = ( _
              From i As ApuntePlantillaInfo In mList _
              Where i.TipoApunte = TipoApunte AndAlso i.NombreMetodo = NombreMetodo _
              Select i).ToList()

            If Not list Is Nothing AndAlso list.Count > 0 Then
                result = list(0)
            Else
            End If
        Else
        End If

        Return result
    End Function

    ''' <summary>
    ''' A template whose key already exists is silently ignored, so the first one added wins.
    ''' </summary>
    Public Sub AddPlantilla(ByVal data As ApuntePlantillaInfo)
        If Not Me.ContainsPlantilla(data.TipoApunte, data.NombreMetodo) Then
            mList.Add(data)
        Else
        End If
    End Sub

Public Sub Clear()
    mList.Clear()
End Sub

End Class
