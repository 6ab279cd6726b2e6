' Modal search dialog. The caller sets the entity and view names, the grid and search column
' lists, the reference column and an optional extra filter, then shows the form and reads
' Resultado after an OK result. On load the settings are checked and the result grid's columns are
' built. A search (Enter in the text box, F5 or the search button) turns the typed words into a
' LIKE filter over the search columns, queries the view through DataEngine and binds the rows to
' the grid. Choosing a row copies it into Resultado. Holding Ctrl shows help labels over the
' controls; releasing it removes and disposes them.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Text
Imports System.Collections.Generic
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE

Public Class frmBuscador

#Region " Properties "

    ''' <summary>
    ''' Key column shared by the search and the selection: it matches rows across result tables and
    ''' finds the chosen grid row in the bound table.
    ''' </summary>
    Private mCampoReferencia As String
    Private mEntityName As String
    ''' <summary>
    ''' Holds at most one row, copied from the grid's table by SeleccionarFila; stays Nothing until
    ''' a row is chosen.
    ''' </summary>
    Private mResultado As DataTable
    Private mViewName As String
    ''' <summary>
    ''' Column definitions read by ConfigForm to build the result grid. CheckConfiguration reports
    ''' it when it is Nothing or empty.
    ''' </summary>
    Private MGridCols As List(Of DataGrdColInfo) = New List(Of DataGrdColInfo)
    ''' <summary>
    ''' Columns that DescomponerTexto joins with OR, each compared with LIKE against the typed
    ''' words.
    ''' </summary>
    Private MFindCols As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Extra condition appended with AND to every search filter. It is skipped when Nothing or
    ''' empty.
    ''' </summary>
    Private MFilterResult As Engine.Filter = New Filter

    Public WriteOnly Property CampoReferencia() As String
        Set(ByVal value As String)
            mCampoReferencia = value
        End Set
    End Property

    Public Property EntityName() As String
        Get
            Return mEntityName
        End Get
        Set(ByVal Value As String)
            mEntityName = Value
        End Set
    End Property

    Public ReadOnly Property Resultado() As DataTable
        Get
            Return mResultado
        End Get
    End Property

    Public Property ViewName() As String
        Get
            Return mViewName
        End Get
        Set(ByVal Value As String)
            mViewName = Value
        End Set
    End Property

    Public WriteOnly Property GridCols() As List(Of DataGrdColInfo)

        Set(ByVal value As List(Of DataGrdColInfo))
            MGridCols = value
        End Set
    End Property

    Public WriteOnly Property FindCols() As List(Of String)
        Set(ByVal value As List(Of String))
            MFindCols = value
        End Set
    End Property

    Public WriteOnly Property FilterResult() As Filter
        Set(ByVal value As Filter)
            MFilterResult = value
        End Set
    End Property

#End Region

#Region " Procedures "

    ''' <summary>
    ''' Runs every check instead of stopping at the first failure, so several messages can appear in
    ''' a row. Each failed check sets DialogResult to Cancel.
    ''' </summary>
    Private Function CheckConfiguration()

        If Engine.[Global].Length(mEntityName) = 0 Then
            ExpertisApp.GenerateMessage("No se ha configurado la propiedad EntityName del buscador.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

        If Engine.[Global].Length(mViewName) = 0 Then
            ExpertisApp.GenerateMessage("No se ha configurado la propiedad ViewName del buscador.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

        If MGridCols Is Nothing OrElse MGridCols.Count = 0 Then
            ExpertisApp.GenerateMessage("No se ha configurado la colección de Columnas del Grid de Resultados.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

        If MFindCols Is Nothing OrElse MFindCols.Count = 0 Then
            ExpertisApp.GenerateMessage("No se ha configurado la colección de Columnas de búsqueda de resultaados.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

        If Engine.[Global].Length(mCampoReferencia) = 0 Then
            ExpertisApp.GenerateMessage("No se ha configurado el campo de referencia para las búsquedas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

    End Function

    ''' <summary>
    ''' Appends EntityName to the label's existing caption. Each call appends again, and Load calls
    ''' it once.
    ''' </summary>
    Private Sub ConfigForm()
        Me.LblFind.Text = Me.LblFind.Text & " " & EntityName

        ' Configura las columnas del grid de resultados
        Dim mTmp As DataTable = New DataTable
        For Each dgci As DataGrdColInfo In MGridCols
            ' Grid columns are keyed by ColID, so it must match a column name returned by the view
            ' for the cells to fill when the DataTable is bound.
            Dim cGrd = Me.GrdResult.RootTable.Columns.Add(dgci.ColID)
            cGrd.Caption = dgci.ColCaption
            cGrd.Width = dgci.ColWidth
            cGrd.Visible = dgci.ColVisible
            ' Fixes the layout: users cannot drag, group, remove or resize the configured columns.
            cGrd.AllowDrag = False
            cGrd.AllowGroup = False
            cGrd.AllowRemove = Janus.Windows.GridEX.InheritableBoolean.[False]
            cGrd.AllowSize = False
        Next

    End Sub

    ''' <summary>
    ''' Runs one query per filter string and keeps only the tables that returned rows. It then
    ''' reduces them to one table for the grid. A blank search box leaves the list empty, so the
    ''' grid is cleared.
    ''' </summary>
    Private Sub Search()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim mTablas As New List(Of System.Data.DataTable)

            Dim mDataEng As New Cyrinex.Expertis.Engine.BE.DataEngine

            If Not String.IsNullOrEmpty(Me.TxtBuscar.Text.Trim) Then
                Dim mFilters = DescomponerTexto(Me.TxtBuscar.Text)

                ' Ejecuta la consulta para las diferentes combinaciones texto - campo
                For Each sFiltro As String In mFilters
                    ' Uses the filter as the WHERE condition on the view; the other arguments are
                    ' passed unchanged on every call.
                    Dim mDTTmp As DataTable = mDataEng.Filter(mViewName, "", sFiltro, Nothing, False, False) ' Genera una busqueda por cada criterio
                    If mDTTmp.Rows.Count > 0 Then mTablas.Add(mDTTmp)
                Next
            End If

            ' Une las tablas resultantes
            Dim mTolda As DataTable = Nothing

            If mTablas.Count > 0 Then

                Dim mResultados As New List(Of List(Of DataRow))
                ' Realiza la intersección de los conjuntos resultado para obtener un conjunto resultado final 
                If (mTablas.Count = 1) Then
                    mTolda = mTablas(0)
                Else
                    ' Compares every pair of tables (i, j) with i < j. For three tables this gives
                    ' the pairs (0,1), (0,2) and (1,2), so three lists.
                    For i As Integer = 0 To mTablas.Count - 1
                        For j As Integer = i + 1 To mTablas.Count - 1
                            ' Las diferentes combinaciones se guardan en la lista
                            Dim mResTmp As List(Of DataRow) = mTablas(j).AsEnumerable().Where(Function(reg2) mTablas(i).AsEnumerable().Select(Function(reg1) reg1(mCampoReferencia)).Contains(reg2(mCampoReferencia))).ToList()
                            mResultados.Add(mResTmp)
                        Next
                    Next
                    Dim mSolucion As List(Of DataRow) = Nothing
                    ' Taldrá la menor solución encontrada, ya que al ser iniciado el buscador puede encontrar datos para una columna pero no para otras
                    For Each ls As List(Of DataRow) In mResultados
                        ' Starts from the first list and switches to a shorter one only while the
                        ' current pick is non-empty. An empty pick therefore stays chosen. For
                        ' example, with counts 5, 2, 3 the result is 2; with 0, 2 it stays 0.
                        If (mSolucion Is Nothing OrElse (mSolucion.Count > 0 And ls.Count < mSolucion.Count)) Then
                            mSolucion = ls
                        End If
                    Next
                    ' An empty pick leaves mTolda as Nothing, so the grid is cleared and not left
                    ' showing a table with no columns.
                    If Not (mSolucion Is Nothing OrElse mSolucion.Count = 0) Then mTolda = mSolucion.CopyToDataTable
                End If
            End If

            Me.GrdResult.DataSource = mTolda

            If Not (mTolda Is Nothing) AndAlso mTolda.Rows.Count > 0 Then Me.GrdResult.Focus()
        Finally

            Me.Cursor = Cursors.Default
            If Me.GrdResult.RowCount > 0 Then
                Me.GrdResult.Focus()
                Me.GrdResult.Row = 0
            Else
                Me.TxtBuscar.Focus()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Builds one filter string. The words become a single pattern, every search column is tested
    ''' with LIKE joined by OR, and FilterResult is added with AND. Returns a list holding that one
    ''' string.
    ''' </summary>
    Private Function DescomponerTexto(ByVal texto As String) As List(Of String)
        Dim mTexto As String = texto.Trim
        Dim mFilter As Filter
        ' Splits on single spaces, so double spaces give empty parts; the check below discards
        ' them.
        Dim PartesTexto = mTexto.Split(Space(1))
        Dim mRes As New List(Of String)
        Dim mPalabra, mFiltro, mColumn As String
        mPalabra = String.Empty
        For Each s As String In PartesTexto
            ' A token is kept only if it contains a letter or digit, but it is appended
            ' unstripped. For example, "red  car" gives "%red%car", and the column pattern becomes
            ' "%red%car%", meaning both words in that order with anything between them. If no
            ' token qualifies, the pattern is just "%".
            If String.IsNullOrEmpty(Me.QuitarSignosOrtograficos(s).Trim) = False Then mPalabra &= "%" & s
        Next
        mFilter = New Filter(FilterUnionOperator.Or)
        For Each mColumn In MFindCols
            mFilter.Add(New LikeFilterItem(mColumn, mPalabra & "%"))
        Next
        mFiltro = mFilter.Compose(New AdoFilterComposer())
        If Not (MFilterResult Is Nothing OrElse MFilterResult.Count = 0) Then
            mFiltro &= " AND " & MFilterResult.Compose(New AdoFilterComposer())
        End If
        mRes.Add(mFiltro)
        Return mRes
    End Function

    ''' <summary>
    ''' Looks up the focused grid row in the bound DataTable by its reference value. It copies the
    ''' first match into a clone of that table's schema, so Resultado has the same columns. It then
    ''' sets DialogResult to OK, which closes the form when it is shown modally. With no current row
    ''' it only returns focus to the search box.
    ''' </summary>
    Private Sub SeleccionarFila()
        Dim mRow = Me.GrdResult.GetRow
        If Not mRow Is Nothing Then
            Dim mResultadoTmp As DataTable = CType(Me.GrdResult.DataSource, DataTable)
            mResultado = mResultadoTmp.Clone
            Dim mDR() As DataRow = mResultadoTmp.AsEnumerable().Where(Function(reg1) reg1(mCampoReferencia) = mRow.Cells(mCampoReferencia).Value).ToArray
            If mDR.Length > 0 Then mResultado.ImportRow(mDR(0))
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.TxtBuscar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps only the letters and digits of s. DescomponerTexto uses it to decide whether a word
    ''' counts.
    ''' </summary>
    Private Function QuitarSignosOrtograficos(ByVal s As String) As String
        Dim sb As New StringBuilder()
        For Each c As Char In s
            If Char.IsLetterOrDigit(c) Then sb.Append(c)
        Next
        Return sb.ToString()
    End Function

    Private Sub Clear()
        Me.TxtBuscar.Text = String.Empty
        Me.GrdResult.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Each overlay label gets its own Font instance, so the font is disposed along with the label.
    ''' </summary>
    Private Sub LiberarEtiqueta(ByVal lbl As Control)
        Dim f As Font = lbl.Font
        lbl.Dispose()
        If f IsNot Nothing Then f.Dispose()
    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' While Ctrl is held, places a centred label over the search box, each button in the search
    ''' panel and the grid. The labels show their AccessibleDescription or ToolTipText. The
    ''' existence checks stop auto-repeating key-down events from stacking duplicate labels.
    ''' </summary>
    Private Sub frmBuscador_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Controla el comportamiento de Ctrl
        If e.Modifiers = Keys.Control Then
            Dim mLabelExistente As Boolean = False
            For Each c As Control In TxtBuscar.Controls
                If TypeOf (c) Is Label Then
                    mLabelExistente = True
                    Exit For
                End If
            Next

            If mLabelExistente = False Then
                Dim lbl As Label = New Label
                Me.TxtBuscar.Controls.Add(lbl)
                lbl.Text = Me.TxtBuscar.AccessibleDescription
                lbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                lbl.BackColor = Color.White
                lbl.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                ' Centres the label. For example, a 200-pixel-wide box and a 100-pixel-wide label
                ' give an X of 100 - 50 = 50. The Double results are converted implicitly to
                ' Integer.
                lbl.Location = New Point((Me.TxtBuscar.Width / 2) - (lbl.Width / 2), (Me.TxtBuscar.Height / 2) - (lbl.Height / 2))
                lbl.BringToFront()
            End If

            For Each c As Control In PnlSearch.Controls
                If TypeOf (c) Is Button Then
                    ' Only buttons without child controls get a label, which also prevents
                    ' duplicates on repeated key-downs.
                    If c.Controls.Count = 0 Then
                        Dim lbl As Label = New Label
                        c.Controls.Add(lbl)
                        lbl.Text = CType(c, Button).ToolTipText
                        lbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                        lbl.BackColor = Color.White
                        lbl.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                        lbl.Location = New Point((c.Width / 2) - (lbl.Width / 2), (c.Height / 2) - (lbl.Height / 2))
                        lbl.BringToFront()
                    End If
                End If
            Next

            mLabelExistente = False

            For Each c As Control In GrdResult.Controls
                If TypeOf (c) Is Label Then
                    mLabelExistente = True
                    Exit For
                End If
            Next

            If mLabelExistente = False Then
                Dim lbl As Label = New Label
                Me.GrdResult.Controls.Add(lbl)
                lbl.Text = Me.GrdResult.AccessibleDescription
                lbl.Font = New Font("Verdana", 30, FontStyle.Bold)
                lbl.BackColor = Color.White
                lbl.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                lbl.Location = New Point((Me.GrdResult.Width / 2) - (lbl.Width / 2), (Me.GrdResult.Height / 2) - (lbl.Height / 2))
                lbl.BringToFront()
            End If

        End If

        ' comportamiento de teclas de funcion
        Select Case e.KeyCode
            Case Keys.F1
                ' Comportamiento F1: Campo de búsqueda
                Me.TxtBuscar.Focus()
            Case Keys.F2
                ' Comportamiento F2: Primera fila del grid de resultados
                Me.GrdResult.Focus()
                If Me.GrdResult.RowCount > 0 Then Me.GrdResult.Row = 0
            ' Both Escape and F12 cancel, which closes the dialog with no result.
            Case Keys.Escape, Keys.F12
                ' Cerrar
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.F5
                ' Buscando 
                Me.Search()
            Case Keys.F11
                ' Seleccionando
                Me.SeleccionarFila()
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Removes the Ctrl overlays added by the key-down handler and frees their fonts.
    ''' </summary>
    Private Sub frmBuscador_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Controla el comportamiento de Ctrl
        If e.KeyCode = Keys.ControlKey Then

            For Each c As Control In TxtBuscar.Controls
                If TypeOf c Is Label Then
                    ' Removing a control while iterating over its collection would break the
                    ' enumeration, so the loop exits right after the first label.
                    TxtBuscar.Controls.Remove(c)
                    LiberarEtiqueta(c)
                    Exit For
                End If
            Next

            For Each c As Control In PnlSearch.Controls
                If TypeOf (c) Is Button Then
                    If CType(c, Button).Controls.Count > 0 Then
                        Dim mHijos(CType(c, Button).Controls.Count - 1) As Control
                        ' Copies the children into an array first, so the collection can be
                        ' cleared and the labels disposed without iterating a changing collection.
                        CType(c, Button).Controls.CopyTo(mHijos, 0)
                        CType(c, Button).Controls.Clear()
                        For Each h As Control In mHijos
                            If TypeOf h Is Label Then LiberarEtiqueta(h)
                        Next
                    End If
                End If
            Next

            If Me.GrdResult.Controls.Count > 0 Then
                For Each c As Control In GrdResult.Controls
                    If TypeOf c Is Label Then
                        GrdResult.Controls.Remove(c)
                        LiberarEtiqueta(c)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub frmBuscador_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CheckConfiguration()
        Me.ConfigForm()
    End Sub

    Private Sub frmBuscador_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows any character that is not a letter, digit, whitespace, backspace or control
        ' character. For example, '%' or '*' typed by the user are dropped, so wildcards cannot be
        ' entered by hand.
        If Not Char.IsDigit(e.KeyChar) And _
            Not Char.IsLetter(e.KeyChar) And _
            Not Char.IsWhiteSpace(e.KeyChar) And _
            Not (e.KeyChar = Convert.ToChar(8)) And _
            Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub GrdResult_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdResult.KeyDown
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then Me.SeleccionarFila()
    End Sub

    Private Sub GrdResult_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdResult.MouseDoubleClick
        ' Selects only when the double-click lands on a cell, so double-clicks on headers or empty
        ' space do nothing.
        If GrdResult.HitTest() = Janus.Windows.GridEX.GridArea.Cell Then Me.SeleccionarFila()
    End Sub

    Private Sub BtnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Me.SeleccionarFila()
    End Sub

    Private Sub BtnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscar.Click
        Me.Search()
    End Sub

    Private Sub TxtBuscar_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuscar.KeyDown
        ' Enter in the search box searches, while Enter in the grid (GrdResult_KeyDown) selects,
        ' so the same key does different things depending on focus.
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then Me.Search()
    End Sub

#End Region

End Class
