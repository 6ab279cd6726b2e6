Option Compare Text
#Region " Imports "

Imports System.ComponentModel

#End Region
Public Class frmSelOrdenIniciada
    Inherits ControlPrdNET.frmActionBase


    ''' <summary>
    ''' Holds the IdOrdenRuta of the chosen row. GetDescOrden looks the order up by this value, not
    ''' by the typed number.
    ''' </summary>
    Dim mintIdOrdenRuta As String


    Private Sub frmSelOrdenIniciada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' With Flags equal to 1 the previous order number stays in the box.
        If Me.Flags <> 1 Then
            ' Error 3679 Limpio los datos
            Me.txtNOrden.Text = String.Empty
        End If

        Me.lblTitle.Text = "Selección de Orden de Fabricación"

        ' Tamaño de Formulario
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmSelOrdenIniciada_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Icon = ControlPrdNET.Resources.iOrden


        ' Se cargan las ordenes en el grid
        CargarGrid()

        ' A single matching order is preselected, so the operator can press OK at once. Otherwise
        ' nothing is chosen.
        If Me.gridOrden.GetRows.Length = 1 Then
            txtNOrden.Text = Me.gridOrden.GetRow(0).Cells("NOrden").Value
            mintIdOrdenRuta = Me.gridOrden.GetRow(0).Cells("IdOrdenRuta").Value
        Else
            txtNOrden.Text = String.Empty
            mintIdOrdenRuta = 0
        End If

    End Sub

    '
    ' Al pulsar OK se comprueba si la grabación de los datos es correcta
    '
    Private Sub btnOK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' HideMenu returning True means this click only closed the menu, so the order is not
        ' accepted until the operator presses OK again.
        If CType(Me.ParentForm, frmMain).HideMenu() Then
            Exit Sub
        End If

        Dim udtOrden As General.udtOrden


        If Microsoft.VisualBasic.Len(Me.txtNOrden.Text) = 0 Then Exit Sub

        ' Obtenemos los datos de la orden seleccionada
        udtOrden = GetDescOrden()

        ' Añadimos los datos a la tabla de control
        Dim ofControl As New Cyrinex.Expertis.Business.Produccion.OFControl
        DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDOrden") = udtOrden.intIDOrden
        DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("NOrden") = udtOrden.strNOrden
        DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDArticulo") = udtOrden.strIDArticulo
        DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("DescArticulo") = udtOrden.strDescArticulo
        ' The order fields go into row 0 first so the BusinessData wrapper starts from them. Each
        ' value below is set before its rule runs, so the rule sees it and may fill in other
        ' fields.
        Dim bd As New Cyrinex.Expertis.Engine.BusinessData(DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0))

        ofControl.ApplyBusinessRule("NOrden", DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("NOrden"), bd, Nothing)

        bd("Secuencia") = udtOrden.intSecuencia
        ofControl.ApplyBusinessRule("Secuencia", udtOrden.intSecuencia, bd, Nothing)
        bd("IDUdProduccion") = udtOrden.strIdUDProduccion
        bd("IdOrdenRuta") = udtOrden.intIDOrdenRuta 'Obtengo el idordental seleccionar en el grid
        ofControl.ApplyBusinessRule("IdOrdenRuta", udtOrden.intIDOrdenRuta, bd, Nothing)
        ' Error 1535,1543 Se muestran los datos del Avance de Fase en la cabecera 
        bd("FactorProduccion") = udtOrden.intFactorProduccion
        ofControl.ApplyBusinessRule("FactorProduccion", udtOrden.intFactorProduccion, bd, Nothing)
        ' Error 1535,1543 Se muestran los datos del Avance de Fase en la cabecera 
        bd("FactorHombre") = udtOrden.intFactorHombre
        ofControl.ApplyBusinessRule("FactorHombre", udtOrden.intFactorHombre, bd, Nothing)

        bd("IDOperacion") = udtOrden.strIdOperacion ' Error 2218

        ' Only keys that exist as table columns are copied back, since the rules may add keys the
        ' table lacks.
        For Each column As System.Data.DataColumn In DirectCast(Me.ParentForm, frmMain).dtOFControl.Columns
            If bd.ContainsKey(column.ColumnName) Then
                DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)(column.ColumnName) = bd(column.ColumnName)
            End If
        Next


        ' Error 2172 - 2010/10/04
        ' 01/03/2011 Error 2718 Según estado de la orden se sacará un mensaje o no al usuario
        ' Se buscan las fases que se pueden fabricar
        DirectCast(Me.ParentForm, frmMain).SetOrden()

        ' The form is hidden before the next action starts.
        Me.Visible = False
        Me.ActionList.NextAction()
    End Sub


    Private Sub gridOrden_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridOrden.MouseDown
        ' A negative position means the click hit the header or the empty area below the rows.
        If Me.gridOrden.RowPositionFromPoint(e.X, e.Y) < 0 Then
            Exit Sub
        Else
            Me.txtNOrden.Text = Me.gridOrden.GetRow(Me.gridOrden.RowPositionFromPoint(e.X, e.Y)).Cells("NOrden").Value
            mintIdOrdenRuta = Me.gridOrden.GetRow(Me.gridOrden.RowPositionFromPoint(e.X, e.Y)).Cells("IdOrdenRuta").Value
            MyBase.btnOk.Enabled = True
        End If
    End Sub

    Private Sub txtNOrden_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNOrden.Click
        CType(Me.ParentForm, frmMain).HideMenu()

        Dim strCode As String = NumPad.GetCode()

        ' Añado esto porque si se dan estas teclas no tiene que hacer nada
        Select Case strCode

            Case Is = ""
                Exit Sub

            Case Else

                Me.txtNOrden.Text = strCode

                ' Setting Text from code does not raise Validating, so the filter and OK state are
                ' updated here by hand.
                txtNOrden_Validating(Me.txtNOrden, New CancelEventArgs)


        End Select
    End Sub

    Private Sub txtNOrden_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNOrden.Validating

        Dim flgError As Boolean = False


        If Len(Me.txtNOrden.Text) > 0 Then

            'Buscar Desc Orden

            Dim flt As New Cyrinex.Expertis.Engine.Filter
            ' Text that is not an integer finds no order and leaves OK disabled.
            Dim intNOrden As Integer
            If Not Integer.TryParse(Me.txtNOrden.Text, intNOrden) Then
                MyBase.btnOk.Enabled = False
                Exit Sub
            End If
            flt.Add(New Cyrinex.Expertis.Engine.FilterItem("NOrden", intNOrden))

            ' Cargarmos el DV
            Dim dv As DataView = CType(Me.gridOrden.DataSource, System.Data.DataView)
            ' This replaces the centre and operator filter from CargarGrid on the same view, so a
            ' typed number is searched among all loaded orders.
            dv.RowFilter = flt.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer())
            Me.gridOrden.DataSource = dv

            'Nos fijamos en el contenido del grid para saber si estamos ante una orden iniciada
            If Me.gridOrden.GetRows.Length > 0 Then
                ' Several rows for one order number leave OK disabled until the operator clicks
                ' the wanted row, which sets the route id.
                If Me.gridOrden.GetRows.Length = 1 Then
                    mintIdOrdenRuta = Me.gridOrden.GetRow(0).Cells("IdOrdenRuta").Value
                Else
                    flgError = True
                End If
            Else
                flgError = True
            End If
        Else
            ' Empty text cancels validation and is never looked up.
            e.Cancel = True
        End If


        MyBase.btnOk.Enabled = Not flgError

    End Sub

    Private Sub txtNOrden_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNOrden.KeyUp
        Dim arg As New System.ComponentModel.CancelEventArgs
        ' Validating runs on every key, so the OK state follows the typed text. Enter only submits
        ' when the text was not empty and Validating left OK enabled (one matching order).
        txtNOrden_Validating(Me.txtNOrden, arg)
        If e.KeyCode = Keys.Enter AndAlso Not arg.Cancel AndAlso MyBase.btnOk.Enabled Then
            ' Pulsan el botón de ok
            btnOK_Click(Me.btnOk, Nothing)
        End If
    End Sub

    Private Function GetDescOrden() As General.udtOrden

        Dim dtDesc As DataView
        Dim intPos As Integer
        Dim dr As DataRow
        Dim udtOrden As General.udtOrden


        If Microsoft.VisualBasic.Len(Me.txtNOrden.Text) = 0 Then Exit Function


        dtDesc = CType(Me.gridOrden.DataSource, DataView)

        If mintIdOrdenRuta Is Nothing AndAlso mintIdOrdenRuta <> 0 Then Exit Function
        ' Find searches on the sort column, so Sort must be set to IdOrdenRuta first. It returns
        ' -1 when the id is not in the current view.
        dtDesc.Sort = "IdOrdenRuta"
        intPos = dtDesc.Find(mintIdOrdenRuta)

        If intPos < 0 Then Return Nothing

        udtOrden.intIDOrden = dtDesc.Item(intPos).Item("IDOrden")
        udtOrden.strNOrden = Me.txtNOrden.Text
        udtOrden.strIDArticulo = dtDesc.Item(intPos).Item("IDArticulo")
        udtOrden.strDescArticulo = dtDesc.Item(intPos).Item("DescArticulo")
        udtOrden.intSecuencia = dtDesc.Item(intPos).Item("Secuencia")
        udtOrden.strIdUDProduccion = dtDesc.Item(intPos).Item("IdUDProduccion")
        udtOrden.intIDOrdenRuta = dtDesc.Item(intPos).Item("IdOrdenRuta") ' obtengo el idordentural seleccionado en el grid 
        udtOrden.intFactorProduccion = dtDesc.Item(intPos).Item("FactorProduccion") ' Error 1535,1543 Se muestran los datos del Avance de Fase en la cabecera 
        udtOrden.strIdOperacion = dtDesc.Item(intPos).Item("IdOperacion") ' Error 2218
        udtOrden.intFactorHombre = dtDesc.Item(intPos).Item("FactorHombre") ' Error 1535,1543 Se muestran los datos del Avance de Fase en la cabecera 

        Return udtOrden
    End Function

    Private Sub CargarGrid()

        Dim dtAux As DataView
        Dim ds As New DataSet
        Dim dr As DataRow()

        ' Automáticamente cargamos Centro y Operario
        Dim strIDCentro As String = Cyrinex.Expertis.Engine.Global.Nz(DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDCentro"), String.Empty)
        Dim strIDOperario As String = Cyrinex.Expertis.Engine.Global.Nz(DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDOperario"), String.Empty)

        Dim flt As New Cyrinex.Expertis.Engine.Filter

        ' Si ya había seleccionado algun operario, se lo cargamos
        If Microsoft.VisualBasic.Len(strIDCentro) > 0 Then flt.Add(New Cyrinex.Expertis.Engine.FilterItem("IDCentro", strIDCentro))
        ' Centre and operator each filter only when already set in the control row; with neither
        ' set, every loaded order is listed.
        If Microsoft.VisualBasic.Len(strIDOperario) > 0 Then flt.Add(New Cyrinex.Expertis.Engine.FilterItem("IDOperario", strIDOperario))


        Dim ProdXMLLecture As New General()
        ds.ReadXml(ProdXMLLecture.FilePath())
        dr = ds.Tables(0).Select(flt.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer()))

        dtAux = New DataView(ds.Tables(0))
        dtAux.RowFilter = flt.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer())

        Me.gridOrden.DataSource = dtAux

    End Sub
End Class
