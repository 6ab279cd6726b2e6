' Lets the operator pick a work centre for the current order. Each time the form is activated it
' builds a filter for the centre grid. When the order number is non-zero, the grid shows only
' centres on that order's route. In Cuentas mode it also limits them to the centres listed for the
' current operator in a local XML file. A centre can be picked by clicking a grid row or by typing
' it on the keypad. Validation looks up the description in the grid's own data, and OK stores
' IDCentro, passes the description to frmMain.SetCentro, then hides the form and advances.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports System.ComponentModel

Public Class frmSelCentro
    Inherits ControlPrdNET.frmActionBase

    ''' <summary>
    ''' Placeholder token in cstrSubSql that is replaced with the order number.
    ''' </summary>
    Private Const cstrParamIDOF As String = "?IDOrden?"
    Private Const cstrSubSql As String = "SELECT IDCentro FROM tbOrdenRuta WHERE IDOrden = ?IDOrden?"

    Private Sub frmSelCentro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In Cuentas mode the previously entered centre is kept.
        If Me.Flags <> Action.Cuentas Then Me.txtIdCentro.Text = String.Empty
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmSelCentro_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim objGeneral As New General
        Dim dsOper As DataSet, strIDOper As String
        Dim strFilter As String = String.Empty
        Dim strSoloCentros As String = String.Empty
        Dim strSoloOper As String
        Dim dr As DataRow
        Dim lngIDOrden As Integer

        Me.Icon = Resources.iCentro

        ' A null IDOrden counts as 0, which means no route restriction.
        lngIDOrden = CInt(Nz(CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDOrden"), 0))

        If lngIDOrden <> 0 Then
            ' E.g. IDOrden 125 gives a filter of "IDCentro IN (SELECT IDCentro FROM tbOrdenRuta
            ' WHERE IDOrden = 125)".
            strSoloOper = Replace(cstrSubSql, cstrParamIDOF, lngIDOrden)
            strFilter = "IDCentro IN (" & strSoloOper & ")"
        End If

        If Me.Flags = Action.Cuentas Then
            strIDOper = CStr(Nz(CType(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDOperario"), String.Empty))
            If Len(strIDOper) Then
                dsOper = New DataSet
                ' The whole XML file is read on every activation; its first table holds the
                ' operator-to-centre rows.
                dsOper.ReadXml(objGeneral.FilePath())

                Dim filtro As New Filter()
                filtro.Add(New FilterItem("IdOperario", strIDOper))
                Dim drOperarios() As DataRow
                drOperarios = dsOper.Tables(0).Select(filtro.Compose(New AdoFilterComposer))
                If drOperarios.Length > 0 Then
                    For Each dr In drOperarios
                        If Len(strSoloCentros) Then strSoloCentros = strSoloCentros & ","
                        ' Each centre is quoted and any single quotes are doubled, e.g. A1 and B'2
                        ' become 'A1','B''2'.
                        strSoloCentros = strSoloCentros & "'" & Replace(dr("IDCentro") & String.Empty, "'", "''") & "'"
                    Next

                    If Len(strSoloCentros) Then
                        ' The operator list is ANDed with the route filter; if the operator has no
                        ' rows, only the route filter applies.
                        If Len(strFilter) Then strFilter = strFilter & " AND "
                        strFilter = strFilter & "IDCentro IN (" & strSoloCentros & ")"
                    End If

                End If
            End If
        End If

        ' Returns all columns sorted by IdCentro; an empty filter lists every centre.
        Me.gridCentro.DataSource = New Centro().Filter("*", strFilter, "IdCentro")

        Me.lblTitle.Text = "Selección de Centro de Trabajo"
    End Sub

    Private Sub btnOK_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        ' Empty text is ignored, so nothing is stored and the form stays open.
        If Len(Me.txtIdCentro.Text) Then
            DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDCentro") = Me.txtIdCentro.Text
            DirectCast(Me.ParentForm, frmMain).SetCentro(Me.GetDescCentro(Me.txtIdCentro.Text))
            'hide this form
            Me.Visible = False
            'Move to next screen
            Me.ActionList.NextAction()
        End If
    End Sub

    Private Sub gridCentro_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles gridCentro.MouseDown
        Dim nRow As Integer
        ' A negative value means the point is not over a data row.
        nRow = Me.gridCentro.RowPositionFromPoint(e.X, e.Y)
        If nRow >= 0 Then
            Me.txtIdCentro.Text = CType(Me.gridCentro.GetRow(nRow).Cells("IdCentro").Value, String)
            Me.btnOk.Enabled = True
        End If
    End Sub

    Private Sub txtIDCentro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
    Handles txtIdCentro.Click
        DirectCast(Me.ParentForm, frmMain).HideMenu()
        Me.txtIdCentro.Text = NumPad.GetCode()
        ' Validation is called directly because taking input from the keypad does not move focus.
        Me.txtIDCentro_Validating(txtIdCentro, New System.ComponentModel.CancelEventArgs)
    End Sub

    Private Sub txtIDCentro_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtIdCentro.Validating
        Dim blnValido As Boolean = False
        If Len(txtIdCentro.Text) Then
            ' blnValido ends True only when text is present but no description is found; that
            ' disables OK and cancels validation, while empty text leaves OK enabled.
            blnValido = (Len(GetDescCentro(txtIdCentro.Text)) = 0)
        End If

        btnOk.Enabled = Not blnValido
        e.Cancel = blnValido
    End Sub

    Private Sub txtIDCentro_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtIdCentro.KeyUp
        Dim cncCancel As New CancelEventArgs
        ' Validating on every key keeps the OK button in step with the typed text; Enter submits
        ' only a centre that was found.
        Me.txtIDCentro_Validating(txtIdCentro, cncCancel)
        If (e.KeyCode = Keys.Enter AndAlso Not cncCancel.Cancel) Then
            btnOK_Click(btnOk, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the centre only in the grid's current DataTable, so an ID excluded by the filter
    ''' counts as unknown. Returns an empty string when the ID is empty, the grid has no table, or
    ''' no row matches; otherwise returns the first match's DescCentro.
    ''' </summary>
    Private Function GetDescCentro(ByVal strIDCentro As String) As String
        Dim strDescCentro As String = String.Empty
        If Len(strIDCentro) Then
            Dim dt As DataTable
            dt = CType(Me.gridCentro.DataSource, DataTable)
            If Not dt Is Nothing Then
                Dim drC() As DataRow
                Dim filtro As New Filter()
                filtro.Add(New FilterItem("IdCentro", strIDCentro))

                drC = dt.Select(filtro.Compose(New AdoFilterComposer))
                If drC.Length > 0 Then
                    strDescCentro = CStr(drC(0)("DescCentro"))
                Else
                    strDescCentro = String.Empty
                End If
            Else
                strDescCentro = String.Empty
            End If
        End If
        Return strDescCentro
    End Function

End Class
