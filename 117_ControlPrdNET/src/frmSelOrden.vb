' Lets the operator pick a manufacturing order for the parent frmMain's work centre, either by
' clicking a grid row or by typing or keypad-entering an order number that filters the grid. Each
' activation reloads the grid through CargarGrid and preselects the order when only one row
' exists. The chosen route id is kept in mintIdOrdenRuta, which the activation, mouse and
' validation handlers set and GetDescOrden reads. On OK, the found row is written into the first
' row of the parent's dtOFControl after running OFControl business rules, then the parent's
' SetOrden runs and the action list advances.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports System.ComponentModel
Partial Public Class frmSelOrden

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Route id of the selected grid row, used by GetDescOrden to find that row; assigning 0 stores
    ''' the string "0".
    ''' </summary>
    Dim mintIdOrdenRuta As String

    Private Sub frmSelOrden_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In Quiet mode any order number already in the box is kept; otherwise the box starts
        ' empty.
        If Me.Flags <> FormFlags.Quiet Then
            txtNOrden.Text = String.Empty
        End If
        ' Set Form Title
        lblTitle.Text = "Selección de Orden de Fabricación"
        WindowState = FormWindowState.Maximized
    End Sub

    'No olvidar situarlo en el activated
    Private Sub frmSelOrden_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim objGeneral As New General
        Dim strOrden As String = String.Empty

        Icon = My.Resources.iOrden

        ' Reloading on every activation also discards any NOrden filter left from a previous
        ' visit.
        CargarGrid()

        ' With exactly one order for the centre it is preselected, so OK can be pressed directly.
        If gridOrden.GetRows.Length = 1 Then
            txtNOrden.Text = gridOrden.GetRow(0).Cells("NOrden").Value
            mintIdOrdenRuta = gridOrden.GetRow(0).Cells("IdOrdenRuta").Value
        Else
            txtNOrden.Text = String.Empty
            mintIdOrdenRuta = 0
        End If

    End Sub

    Private Sub btnOK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' When the parent's HideMenu returns True the click is ignored.
        If CType(Me.ParentForm, frmMain).HideMenu Then Exit Sub

        Dim udtOrden As General.udtOrden = GetDescOrden()

        ' GetDescOrden returns a zero-valued udtOrden when no row matches, so intIDOrdenRuta = 0
        ' blocks everything below.
        If Len(txtNOrden.Text) > 0 And Not udtOrden.intIDOrdenRuta = 0 Then
            Dim objOFControl As New OFControl
            Dim bdDatos As BusinessData
            Dim dtTemp As DataTable
            CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDOrden") = udtOrden.intIDOrden
            CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("NOrden") = udtOrden.strNOrden
            CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDArticulo") = udtOrden.strIDArticulo
            CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("DescArticulo") = udtOrden.strDescArticulo

            ' Rules run on a copy of the row and are chained, each call receiving the previous
            ' result, so a value set between calls is the input the next rule sees; IDOperacion is
            ' set last and no rule runs after it.
            dtTemp = CType(Me.ParentForm, frmMain).dtOFControl.Copy
            bdDatos = New BusinessData(dtTemp.Rows(0))
            bdDatos = objOFControl.ApplyBusinessRule("NOrden", dtTemp.Rows(0)("NOrden"), bdDatos)
            bdDatos("Secuencia") = udtOrden.intSecuencia
            bdDatos("IDUdProduccion") = udtOrden.strIdUDProduccion
            bdDatos("IdOrdenRuta") = udtOrden.intIDOrdenRuta
            bdDatos = objOFControl.ApplyBusinessRule("Secuencia", udtOrden.intSecuencia, bdDatos)
            bdDatos("FactorProduccion") = udtOrden.intFactorProduccion
            bdDatos = objOFControl.ApplyBusinessRule("FactorProduccion", udtOrden.intFactorProduccion, bdDatos)
            bdDatos("FactorHombre") = udtOrden.intFactorHombre
            bdDatos = objOFControl.ApplyBusinessRule("FactorHombre", udtOrden.intFactorHombre, bdDatos)
            bdDatos("IDOperacion") = udtOrden.strIdOperacion

            ' Only keys that match dtOFControl columns are copied back; any other keys in bdDatos
            ' are dropped.
            For Each dc As DataColumn In CType(Me.ParentForm, frmMain).dtOFControl.Columns
                If bdDatos.ContainsKey(dc.ColumnName) Then
                    CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)(dc.ColumnName) = bdDatos(dc.ColumnName)
                End If
            Next

            CType(Me.ParentForm, frmMain).SetOrden()
            Me.Visible = False
            Me.ActionList.NextAction()
        End If
    End Sub

    Private Sub gridOrden_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridOrden.MouseDown
        Dim intRow As Integer
        ' A negative position means the click was not on a data row, so the selection is
        ' unchanged.
        intRow = gridOrden.RowPositionFromPoint(e.X, e.Y)
        If intRow >= 0 Then
            txtNOrden.Text = gridOrden.GetRow(intRow).Cells("NOrden").Value
            mintIdOrdenRuta = gridOrden.GetRow(intRow).Cells("IdOrdenRuta").Value
            btnOk.Enabled = True
        End If
    End Sub

    Private Sub txtNOrden_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNOrden.Click
        CType(Me.ParentForm, frmMain).HideMenu()
        ' Setting Text in code does not raise Validating, so the handler is called directly to
        ' filter the grid.
        txtNOrden.Text = NumPad.GetCode()
        txtNOrden_Validating(txtNOrden, New System.ComponentModel.CancelEventArgs)
    End Sub

    Private Sub txtNOrden_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNOrden.Validating
        Dim blnEnd As Boolean

        If Len(txtNOrden.Text) > 0 Then
            Dim objFilter As New Filter
            Dim dvOrden As DataView

            Dim intNOrden As Integer
            ' Non-numeric input disables OK and returns without touching the grid filter.
            If Not Integer.TryParse(txtNOrden.Text, intNOrden) Then
                btnOk.Enabled = False
                Exit Sub
            End If
            objFilter.Add(New FilterItem("NOrden", intNOrden))
            ' Establecemos el filtro del grid de Orden
            dvOrden = CType(gridOrden.DataSource, DataView)
            ' For example, entering 125 leaves only rows with NOrden 125; one row selects its
            ' route, while several rows (or none) disable OK until a row is clicked.
            dvOrden.RowFilter = objFilter.Compose(New AdoFilterComposer)
            gridOrden.DataSource = dvOrden

            If gridOrden.GetRows.Length > 0 Then
                gridOrden.MoveFirst()
                If gridOrden.GetRows.Length = 1 Then
                    mintIdOrdenRuta = gridOrden.GetRow(0).Cells("IdOrdenRuta").Value
                Else
                    blnEnd = True
                End If
            Else
                blnEnd = True
            End If
        Else
            ' An empty box removes the filter; blnEnd stays False, so OK is enabled.
            Dim dvOrden As DataView = CType(gridOrden.DataSource, DataView)
            dvOrden.RowFilter = String.Empty
            gridOrden.DataSource = dvOrden

        End If

        btnOk.Enabled = Not blnEnd
    End Sub

    Private Sub txtNOrden_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNOrden.KeyUp
        Dim ceCancel As New CancelEventArgs()
        If e.KeyCode = Keys.Enter Then
            ' Validating never sets Cancel, so Enter always goes on to btnOK_Click, which has its
            ' own checks.
            txtNOrden_Validating(txtNOrden, ceCancel)
            If Not ceCancel.Cancel Then
                btnOK_Click(btnOk, Nothing)

            End If
        End If
    End Sub

    'Función que devuelve la Descripción de la Orden
    Private Function GetDescOrden() As General.udtOrden
        Dim dvOrden As DataView
        Dim udtOrden As General.udtOrden
        Dim posOrden As Integer

        ' If any check below fails, the function ends without Return and yields a default udtOrden
        ' with all fields zero or Nothing.
        If Len(txtNOrden.Text) > 0 Then
            dvOrden = CType(gridOrden.DataSource, DataView)
            If Not dvOrden Is Nothing Then
                If Not mintIdOrdenRuta Is Nothing OrElse mintIdOrdenRuta = 0 Then
                    ' Find needs the view sorted on the key it searches; because this is the
                    ' grid's own view, the grid rows are reordered as well.
                    dvOrden.Sort = "IdOrdenRuta"
                    posOrden = dvOrden.Find(mintIdOrdenRuta)
                    If posOrden >= 0 Then
                        udtOrden.intIDOrden = CInt(dvOrden(posOrden)("IDOrden"))
                        udtOrden.strNOrden = txtNOrden.Text
                        udtOrden.strIDArticulo = CStr(dvOrden(posOrden)("IDArticulo"))
                        udtOrden.strDescArticulo = CStr(dvOrden(posOrden)("DescArticulo"))
                        udtOrden.intSecuencia = CInt(dvOrden(posOrden)("Secuencia"))
                        udtOrden.strIdUDProduccion = CStr(dvOrden(posOrden)("IdUDProduccion"))
                        udtOrden.intIDOrdenRuta = CInt(dvOrden(posOrden)("IdOrdenRuta"))
                        udtOrden.intFactorProduccion = CInt(dvOrden(posOrden)("FactorProduccion"))
                        udtOrden.intFactorHombre = CInt(dvOrden(posOrden)("FactorHombre"))
                        udtOrden.strIdOperacion = CStr(dvOrden(posOrden)("IdOperacion"))
                        Return udtOrden
                    Else
                        ' Find returns -1 when no row in the current view has this route id.
                        ExpertisApp.GenerateMessage("Debe seleccionar solo una orden de trabajo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If
        End If
    End Function

    Private Sub CargarGrid()
        Dim dtOrden As DataTable
        Dim strIDCentro As String
        Dim Eng As New DataEngine

        ' A null IDCentro becomes an empty string, so the filter then matches rows with an empty
        ' centre.
        strIDCentro = CStr(Nz(CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDCentro"), ""))
        dtOrden = Eng.Filter("vOP_gridOrden", New FilterItem("IDCentro", FilterOperator.Equal, strIDCentro), , "IdOrden")

        ' The grid is bound to the table's DefaultView, which the other handlers cast back to
        ' DataView to filter and sort.
        gridOrden.DataSource = dtOrden.DefaultView

    End Sub
End Class
