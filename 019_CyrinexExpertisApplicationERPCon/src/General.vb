' Shared helpers for posting sales invoices to accounting, checking the local connection settings,
' choosing line field names per document entity, and restyling forms. ContabilizarFactura runs two
' processes per invoice through one DataEngine, first posting and then adding the entries, with
' each invoice marked around the work. ResizeControls applies the font and height values from the
' Constantes region and walks nested containers recursively. QuitarEtiquetas and QuitarEtiqueta
' release labels together with their fonts.
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses


Public Module General


#Region "Constantes"


    Public cnCHAR_LIKE As String = "*"

    ''' <summary>
    ''' Height in pixels set on search boxes and underlined labels, and the minimum for buttons, in
    ''' ResizeControls; it is also the size of the search icon.
    ''' </summary>
    Public cnHEIGHT_CONTROLS As Integer = 32
    Public cnFONT_TYPE As String = "Verdana"
    Public cnFONT_SIZE As Integer = 12
    Public cnFONT_SIZE_BUTTON As Integer = 8

    ''' <summary>
    ''' ResizeControls uses this smaller size instead of cnFONT_SIZE when it is told the form is
    ''' modal.
    ''' </summary>
    Public cnFONT_SIZE_MODAL As Integer = 9

#End Region

#Region "Variables públicas"

    Public mblnGestionPromociones As Boolean?

#End Region

#Region "Funciones"
    ''' <summary>
    ''' Posts each invoice row, keyed by column IDFactura. A null or empty table does nothing. An
    ''' exception on any invoice stops the loop, so later rows stay unposted, but the Finally still
    ''' unmarks the current one.
    ''' </summary>
    Public Sub ContabilizarFactura(ByVal DtFacturas As DataTable)
        'Comprobamos si hay registros que tratar
        If (DtFacturas Is Nothing) OrElse (DtFacturas.Rows.Count <= 0) Then Exit Sub

        ' Vamos a contabilizar las cabeceras de los registros seleccionados
        Dim be As New BE.DataEngine
        For Each rowAux As DataRow In DtFacturas.Select()
            ' Bloqueamos la factura de venta
            Dim guidAux As Guid = CommonMembers.MarcarRegistro(rowAux.Item("IDFactura"))
            Try

            ' Creamos la información de contabilización
            Dim objOrigen As New Financiero.DataSimulacionContableInfo
            objOrigen.GuidSimulacion = guidAux
            Dim Param As New Financiero.DataPrcContabilizacion(objOrigen)

            ' Realizamos la contabilización
            Dim objResult As Financiero.ResultContabilizacion _
                = CType(be.RunProcess(GetType(Financiero.PrcContabilizacionFV), Param),  _
                    Financiero.ResultContabilizacion)

            ' Añadir apuntes contables si se han generado
            If Not objResult Is Nothing _
                AndAlso Not objResult.Asientos Is Nothing _
                AndAlso objResult.Asientos.Rows.Count > 0 _
            Then
                Dim tbAsientosPK As DataTable = objResult.Asientos
                ' Entries are added only when posting returned at least one Asientos row; a result
                ' with no rows is accepted without error.
                Dim ParamIn As New Financiero.DataPrcAddApuntes(objResult.Asientos, objResult.Analitica)

                Dim outAsientos As Financiero.DataResultadoAddApuntes = _
                    be.RunProcess(GetType(Financiero.PrcAddApuntesFV), ParamIn)

                ' Zero added entries, even though Asientos had rows, is treated as a failure and
                ' thrown, which aborts the remaining invoices.
                If outAsientos.NumApuntesGenerados = 0 Then
                    ' Fallo al introducir asientos contables
                    Throw New Exception("Fallo al introducir asientos contables")
                End If
            End If

            Finally
            ' Desmarcar registro
            CommonMembers.DesmarcarRegistro(guidAux)
            End Try
        Next

    End Sub
    ''' <summary>
    ''' Returns True at once when a server name is already set. Otherwise it shows the configuration
    ''' dialog on the same data object and returns True only if the user confirms with OK.
    ''' </summary>
    Function ValidarParametrosConexionLocal(ByVal dataConfig As dataConexionLocalTPV) As Boolean
        If Length(dataConfig.ServerName) = 0 Then
            Using objFConnexionLocal As New frmConfigConexionLocal
            objFConnexionLocal.ConfiguracionMaquina = dataConfig
            If objFConnexionLocal.ShowDialog = DialogResult.OK Then
                Return True
            Else
                Return False
            End If
            End Using
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Fills the ByRef outputs with the quantity field, date field, header key and line business
    ''' object for sales orders or delivery notes. Any other entity leaves all of them as passed in.
    ''' </summary>
    Sub SettingEntidad(ByVal Entidad As EnumEntidadArticulo, ByRef BH As BE.BusinessHelper, ByRef FieldFecha As String, ByRef FieldCantidad As String, Optional ByRef FieldPKCab As String = Nothing)
        Select Case Entidad
            Case EnumEntidadArticulo.PedidosVenta
                FieldCantidad = "QPedida"
                FieldFecha = "FechaPedido"
                FieldPKCab = "IDPedido"
                BH = New Business.Negocio.PedidoVentaLinea

            Case EnumEntidadArticulo.AlbaranesVenta
                FieldCantidad = "QServida"
                FieldFecha = "FechaAlbaran"
                FieldPKCab = "IDAlbaran"
                BH = New Business.Negocio.AlbaranVentaLinea

        End Select
    End Sub
    ''' <summary>
    ''' Restyles a control tree. Containers take the editing font and are walked recursively. Search
    ''' boxes and underlined labels get a fixed height. Buttons get the small font and at least
    ''' cnHEIGHT_CONTROLS. All other controls get the bold font. On a modal form, for example, a
    ''' plain label becomes Verdana 9 bold instead of 12.
    ''' </summary>
    Sub ResizeControls(ByRef colControl As System.Windows.Forms.Control.ControlCollection, ByVal FormularioModal As Boolean)
        If (colControl Is Nothing) OrElse (colControl.Count = 0) Then Exit Sub

        ' Three fonts are created per call and shared by every control at this level; each
        ' recursive call creates its own.
        Dim fontHeightButton As New Font(General.cnFONT_TYPE, General.cnFONT_SIZE_BUTTON)

        Dim FontHeightEditand As Font
        If FormularioModal Then
            FontHeightEditand = New Font(General.cnFONT_TYPE, General.cnFONT_SIZE_MODAL)
        Else
            FontHeightEditand = New Font(General.cnFONT_TYPE, General.cnFONT_SIZE)
        End If

        Dim FontHeightLabel As Font
        If FormularioModal Then
            FontHeightLabel = New Font(General.cnFONT_TYPE, General.cnFONT_SIZE_MODAL, FontStyle.Bold)
        Else
            FontHeightLabel = New Font(General.cnFONT_TYPE, General.cnFONT_SIZE, FontStyle.Bold)
        End If

        For Each ctrl As Control In colControl
            If TypeOf ctrl Is Frame _
                    OrElse TypeOf ctrl Is Panel _
            Then
                ctrl.Font = FontHeightEditand
                ResizeControls(ctrl.Controls, FormularioModal)

            Else
                If TypeOf ctrl Is AdvSearch Then
                    ' Only ellipsis-style search buttons get the icon, drawn cnHEIGHT_CONTROLS
                    ' pixels square.
                    If CType(ctrl, AdvSearch).ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Ellipsis Then
                        Dim iconoPrism As New Icon(Engine.UI.Resources.AdvSearchIcon, General.cnHEIGHT_CONTROLS, General.cnHEIGHT_CONTROLS)
                        CType(ctrl, AdvSearch).ButtonImage = iconoPrism.ToBitmap()
                    End If

                    ctrl.Font = FontHeightLabel

                    ctrl.Height = General.cnHEIGHT_CONTROLS

                ElseIf TypeOf ctrl Is Button Then
                    ctrl.Font = fontHeightButton
                    If ctrl.Height < General.cnHEIGHT_CONTROLS Then
                        ctrl.Height = General.cnHEIGHT_CONTROLS
                    End If

                ElseIf TypeOf ctrl Is Label _
                AndAlso TypeOf ctrl Is UnderLineLabel _
                Then
                    ctrl.Font = FontHeightEditand
                    ctrl.Height = General.cnHEIGHT_CONTROLS

                Else
                    ctrl.Font = FontHeightLabel
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Disposes a shortcut label shown while Ctrl is held, together with the font made for it.
    ''' </summary>
    Sub QuitarEtiqueta(ByVal lbl As Control)
        ' The font is read before the label is disposed, so it can still be released afterwards.
        Dim fnt As Font = lbl.Font
        lbl.Dispose()
        fnt.Dispose()
    End Sub

    ''' <summary>
    ''' Disposes every child control of c, each with its font: the shortcut labels added on Ctrl.
    ''' </summary>
    Sub QuitarEtiquetas(ByVal c As Control)
        ' Walks backwards because disposing a child removes it from c.Controls, and a forward loop
        ' would skip every other label.
        For i As Integer = c.Controls.Count - 1 To 0 Step -1
            QuitarEtiqueta(c.Controls(i))
        Next
    End Sub


#End Region

End Module
