' Sends a selected tank into an operation's source or destination grid. DataDepositoAGrid carries
' the request: the operation class, the tank, the operation type, the date, which side to fill,
' and optionally the two grids and the owning operation control. DepositoAGrid checks the request.
' Only when it is complete does it call InsertarRegistroEnGrid, which binds an empty view to the
' grid if needed, adds a new row, fills it and commits it. BuscarControlPadreOperacion walks up
' the control tree to find the operation control when the request does not supply one.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Bodega.BdgGeneral
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Janus.Windows.GridEX

''' <summary>
''' Request object built by the caller; the constructor only copies its arguments, and CtrlOperacion
''' may be filled in later by InsertarRegistroEnGrid.
''' </summary>
Public Class DataDepositoAGrid
    Public IDDeposito As String
    Public IDTipoOperacion As String
    Public FechaOperacion As DateTime
    Public Tipo As enumTipoEnvio
    Public GridOrigenOp As Grid
    Public GridDestinoOp As Grid
    Public CtrlOperacion As BdgCtrlOperacion
    Public ClaseOperacion As BdgClaseOperacion

    Public Sub New(ByVal ClaseOperacion As BdgClaseOperacion, ByVal IDDeposito As String, ByVal IDTipoOperacion As String, ByVal FechaOperacion As DateTime, ByVal Tipo As enumTipoEnvio, Optional ByVal GridOrigenOp As Grid = Nothing, Optional ByVal GridDestinoOp As Grid = Nothing, Optional ByVal CtrlOperacion As BdgCtrlOperacion = Nothing)
        Me.ClaseOperacion = ClaseOperacion
        Me.IDDeposito = IDDeposito
        Me.IDTipoOperacion = IDTipoOperacion
        Me.FechaOperacion = FechaOperacion
        Me.Tipo = Tipo
        Me.GridOrigenOp = GridOrigenOp
        Me.GridDestinoOp = GridDestinoOp
        Me.CtrlOperacion = CtrlOperacion
    End Sub
End Class


Module EnviarDeposito_GraficoAGrid

    ''' <summary>
    ''' Returns True only when the insert is attempted; each failed check shows a warning and leaves
    ''' through Exit Function, which returns the default False. A Tipo other than Origen or Destino
    ''' passes the grid check without needing any grid.
    ''' </summary>
    Public Function DepositoAGrid(ByRef data As DataDepositoAGrid) As Boolean
        If [Global].Length(data.IDTipoOperacion) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un Tipo de Operación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If

        Select Case data.Tipo
            Case enumTipoEnvio.Origen
                If data.GridOrigenOp Is Nothing Then
                    ExpertisApp.GenerateMessage("Debe indicar el Grid Origen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
            Case enumTipoEnvio.Destino
                If data.GridDestinoOp Is Nothing Then
                    ExpertisApp.GenerateMessage("Debe indicar el Grid Destino", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Function
                End If
        End Select

        If [Global].Length(data.IDDeposito) = 0 Then
            ExpertisApp.GenerateMessage("No se ha introducido un Depósito.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If

        InsertarRegistroEnGrid(data)

        Return True
    End Function


    ''' <summary>
    ''' The request is the only input; the grid written is GridOrigenOp for Origen and GridDestinoOp
    ''' for any other Tipo.
    ''' </summary>
    Public Sub InsertarRegistroEnGrid(ByRef data As DataDepositoAGrid)
        Dim Op As New DataOperacionDeposito
        Op.IDDeposito = data.IDDeposito
        Op.IDTipoOperacion = data.IDTipoOperacion

        Dim oGridDestino As Grid = IIf(data.Tipo = enumTipoEnvio.Origen, data.GridOrigenOp, data.GridDestinoOp)
        ' Nothing is inserted into a grid that takes no new rows (a locked operation's, EnableGrid).
        If CType(oGridDestino, GridBase).AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False Then
        Else
            ' An unbound grid has no columns for the new row, so it is bound to an empty result of
            ' the view matching the side and the operation class, e.g. Destino with Real gives
            ' OPERACION_REAL.View_OperacionVinoDestino.
            If CType(oGridDestino, GridBase).DataSource Is Nothing Then
                Dim View As String
                Select Case data.Tipo
                    Case enumTipoEnvio.Origen
                        Select Case data.ClaseOperacion
                            Case BdgClaseOperacion.Prevista
                                View = OPERACION_PREVISTA.View_OperacionVinoOrigen
                            Case BdgClaseOperacion.Real
                                View = OPERACION_REAL.View_OperacionVinoOrigen
                        End Select
                    Case enumTipoEnvio.Destino
                        Select Case data.ClaseOperacion
                            Case BdgClaseOperacion.Prevista
                                View = OPERACION_PREVISTA.View_OperacionVinoDestino
                            Case BdgClaseOperacion.Real
                                View = OPERACION_REAL.View_OperacionVinoDestino
                        End Select
                End Select
                CType(oGridDestino, GridBase).DataSource = (New Engine.BE.DataEngine).Filter(View, New NoRowsFilterItem)
            End If

            ' The values set below go into the grid's new-record row and stay pending until
            ' UpdateData at the end.
            CType(oGridDestino, GridEX).MoveToNewRecord()

            ' Only destination rows get the Destino flag, set before IDDeposito.
            If data.Tipo = enumTipoEnvio.Destino Then CType(oGridDestino, GridEX).SetValue("Destino", True)
            CType(oGridDestino, GridEX).SetValue("IDDeposito", Op.IDDeposito)

            If data.CtrlOperacion Is Nothing Then
                ' The found control is stored back into the request, so a later call with the same
                ' object skips the search.
                data.CtrlOperacion = BuscarControlPadreOperacion(oGridDestino)
            End If

            If Not (data.CtrlOperacion Is Nothing) Then
                ' Lets the operation control react to the new tank in this grid; skipped when no
                ' ancestor of the grid is an operation control.
                data.CtrlOperacion.CambioIDDeposito(oGridDestino)
            End If

            Select Case data.Tipo
                Case enumTipoEnvio.Destino
                    If [Global].Length(data.IDTipoOperacion) > 0 Then
                        ' The new destination's wine state comes from the operation type and the
                        ' source rows, if any: without GridOrigenOp only the type's state is used.
                        Dim DataOpEstado As New DataGetOperacionEstadoVino(data.IDTipoOperacion, If(data.GridOrigenOp Is Nothing, Nothing, CType(data.GridOrigenOp.DataSource, DataTable)))
                        Dim IDEstado As String = ExpertisApp.ExecuteTask(Of DataGetOperacionEstadoVino, String)(AddressOf GetOperacionEstadoVino, DataOpEstado)
                        CType(oGridDestino, GridEX).SetValue("IDEstadoVino", IDEstado)
                    End If
            End Select

            ' Commits the pending new row into the grid's data source.
            CType(oGridDestino, GridEX).UpdateData()
        End If
    End Sub

    ''' <summary>
    ''' Recursive walk up the Parent chain: returns the nearest ancestor that is a BdgCtrlOperacion
    ''' (never c itself), or Nothing when c is Nothing or the top of the tree is reached.
    ''' </summary>
    Public Function BuscarControlPadreOperacion(ByVal c As Control) As BdgCtrlOperacion
        If Not (c Is Nothing) AndAlso Not (c.Parent Is Nothing) Then
            If TypeOf c.Parent Is BdgCtrlOperacion Then
                Return DirectCast(c.Parent, BdgCtrlOperacion)
            Else
                Return BuscarControlPadreOperacion(c.Parent)
            End If
        Else
            Return Nothing
        End If
    End Function


End Module
