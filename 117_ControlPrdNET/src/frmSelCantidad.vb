' Records the good quantity produced and an optional incident for the current production order,
' held in row 0 of the parent frmMain's dtOFControl. When the form is shown, CrearIncd builds a
' two-column grid of buttons, one per incident row. Clicking a button selects it and stores its
' IDIncidencia; clicking it again, or clicking the empty panel, clears the choice. OK writes the
' quantity and incident into the row, runs the QBuenaUdProduccion business rule, copies back every
' column the rule returned, then hides the form and moves the action list on.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Public Class frmSelCantidad
    Inherits ControlPrdNET.frmActionBase

    ''' <summary>
    ''' Layout grid: two columns, with cintRows used only to size row height (see CrearIncd).
    ''' </summary>
    Private Const cintCols As Integer = 2
    Private Const cintRows As Integer = 6

    ''' <summary>
    ''' Resized in CrearIncd to one slot per incident; mlngBotonSelected indexes into it.
    ''' </summary>
    Private mBotones(11) As Boton
    ''' <summary>
    ''' -1 means no incident button is selected.
    ''' </summary>
    Private mlngBotonSelected As Integer = -1
    Private mstrIDIncidencia As String

    Private Sub frmSelRechazo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmSelCantidad_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        CrearIncd()
        ' Starts at 0, so OK is accepted without typing a quantity.
        Me.txtQBuena.Text = 0
        Me.lblTitle.Text = "Introducción de Cantidad Fabricada / Incidencia"
        Me.Icon = Resources.iCantidad
    End Sub

    Private Sub btnOK_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        Dim cantidadF As Double
        Dim objOF As OFControl
        Dim drN As DataColumn, drE As BusinessData
        If Me.txtQBuena.Value >= 0 Then ' -1 es la cantidad errónea!!! 
            cantidadF = CDbl(Me.txtQBuena.Text)
            DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("QBuenaUdProduccion") = cantidadF
            DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)("IDIncidencia") = mstrIDIncidencia
            'Checking business rules
            objOF = New OFControl
            drE = New BusinessData(DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0))
            ' The rule gets the whole row as BusinessData and returns it, possibly with other
            ' fields recalculated; only keys matching a table column are written back below.
            drE = objOF.ApplyBusinessRule("QBuenaUdProduccion", cantidadF, drE, Nothing)
            For Each drN In DirectCast(Me.ParentForm, frmMain).dtOFControl.Columns
                If (drE.ContainsKey(drN.ColumnName)) Then
                    DirectCast(Me.ParentForm, frmMain).dtOFControl.Rows(0)(drN.ColumnName) = drE.Item(drN.ColumnName)
                End If
            Next drN
            'hide this form
            Me.Visible = False
            'Move to next screen
            Me.ActionList.NextAction()
        End If
    End Sub

    Private Sub txtQBuena_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles txtQBuena.Click
        DirectCast(Me.ParentForm, frmMain).HideMenu()
        ' The keypad result replaces the current text rather than appending to it.
        Me.txtQBuena.Text = NumPad.GetCode()
    End Sub

    Private Sub txtQBuena_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtQBuena.KeyUp
        If (e.KeyCode = Keys.Enter) Then
            ' Enter takes the same path as OK; btnOK_Click checks the value again.
            If Not Me.txtQBuena.Value < 0 Then
                btnOK_Click(Me.btnOk, Nothing)
            End If
        End If
    End Sub

#Region " Control de Incidencias "
    Private Sub btnIndc_Click(ByVal Sender As Object, ByVal e As EventArgs) 'Handles con AddHandler mBotones
        Dim nIndex As Integer
        Dim eBoton As Boton

        eBoton = DirectCast(Sender, Boton)
        nIndex = Array.IndexOf(mBotones, eBoton)

        ' The previous selection is cleared first, so at most one button shows as selected.
        If mlngBotonSelected >= 0 Then
            mBotones(mlngBotonSelected).Selected = False
        End If

        ' A different button becomes the selection; the same button was just deselected above, so
        ' the incident is cleared.
        If mlngBotonSelected <> nIndex Then
            mlngBotonSelected = nIndex
            mstrIDIncidencia = CStr(eBoton.Tag)
            eBoton.Selected = Not eBoton.Selected
        Else
            mstrIDIncidencia = String.Empty
        End If
        ''There is no sense because pnlBody_paint set mlngBotonSelected to -1.
        If (eBoton.Selected) Then
            mlngBotonSelected = nIndex
        Else
            mlngBotonSelected = -1
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Click on the panel: a click outside any button drops the
    ''' current incident choice.
    ''' </summary>
    Private Sub pnlBody_Paint(ByVal Sender As Object, ByVal e As EventArgs) Handles pnlBody.Click
        If mlngBotonSelected >= 0 AndAlso mBotones(mlngBotonSelected).Selected Then
            mBotones(mlngBotonSelected).Selected = False
            mstrIDIncidencia = String.Empty
            mlngBotonSelected = -1
        End If
    End Sub

    Private Sub CrearIncd()
        Dim dtIncd As DataTable, lngItem As Integer, lngW As Integer, lngH As Integer
        Dim lngTop As Integer, drIncd As DataRow, eBoton As Boton

        ' Each column takes half the client width minus margins, e.g. width 808 gives 400, so item
        ' 3 sits in column 1 at x = 404 and in row 1.
        lngW = CType((Me.ClientRectangle.Width - 8) / cintCols, Integer)
        lngTop = 4
        ' Height splits the panel into cintRows + 1 bands, e.g. panel height 300 gives (300 - 4 -
        ' 8) / 7 = 41.
        lngH = CType(((Me.pnlBody.Height - lngTop - 8) / (cintRows + 1)), Integer)

        dtIncd = New Incidencia().Filter()

        lngItem = 0
        ' One slot per incident row; with no rows the array becomes empty and no buttons appear.
        ReDim mBotones(dtIncd.Rows.Count - 1)
        For Each drIncd In dtIncd.Rows
            eBoton = New Boton
            eBoton.SetBounds(4 + (lngItem Mod cintCols) * lngW, lngTop + (lngItem \ cintCols) * lngH, lngW, lngH)
            eBoton.Caption = CStr(drIncd("DescIncidencia"))
            ' The ID is kept in Tag and read back in btnIndc_Click.
            eBoton.Tag = drIncd("IDIncidencia")
            mBotones.SetValue(eBoton, lngItem)
            eBoton.Visible = True
            AddHandler eBoton.Click, AddressOf Me.btnIndc_Click
            Me.pnlBody.Controls.Add(eBoton)
            lngItem += 1
        Next
    End Sub

#End Region

End Class
