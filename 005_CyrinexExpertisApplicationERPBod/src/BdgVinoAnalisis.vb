' Maintains wine analyses: a record links a wine, taken from a deposit, article and lot, to an
' analysis code, plus a grid of that analysis's variables and their measured values. On load the
' form caches every variable, every list value and the enum captions. Choosing an analysis code
' rebuilds the grid from the analysis's variable links, and mVariablesAsignadas stops repeated
' rebuilds. Grid events choose the editor per variable, round and check numeric input, colour
' out-of-range rows and recompute derived variables from the values they depend on. A toolbar
' action copies the current analysis to another wine and date, then moves to the copy. Text
' comparison makes the IDVariable checks against literals such as "G" and the Select Case keys
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class BdgVinoAnalisis
  Inherits SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "
  Public Sub New()
    MyBase.New()

    InitializeComponent()

    Splitter1.BackColor = Settings.FlatBorderColor

  End Sub

#End Region

  ''' <summary>
  ''' Guards VariablesAnalisis so the grid is rebuilt only once per change of analysis code. It is
  ''' set True after a rebuild and by TextChanged while editing data or a new record; any other text
  ''' change resets it to False.
  ''' </summary>
  Dim mVariablesAsignadas As Boolean
  ''' <summary>
  ''' Allowed values of list-type variables for every variable, filtered by IDVariable each time a
  ''' Valor cell is edited.
  ''' </summary>
  Dim mListaValores As DataTable
  ''' <summary>
  ''' All variables; its DefaultView is sorted by IDVariable so VariablesAnalisis can Find one by
  ''' key.
  ''' </summary>
  Dim mVariables As DataTable

  ''' <summary>
  ''' Captions of the variable-type and boolean enums, sorted by Value so a lookup by numeric value
  ''' works. TextoBoolean reads positions 0 and 1 of the sorted view.
  ''' </summary>
  Dim mTipoVariableText As DataView
  Dim mBooleanText As DataView

#Region "Inicialización del Formulario"
  Private Sub BdgVinoAnalisis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Filter with no filter loads every variable. If it returns Nothing, VariablesAnalisis adds no
    ' rows.
    mVariables = (New Cyrinex.Expertis.Business.Bodega.BdgVariable).Filter()
    If Not mVariables Is Nothing Then
      mVariables.DefaultView.Sort = "IDVariable"
    End If

    mListaValores = (New Cyrinex.Expertis.Business.Bodega.BdgVariableValor).Filter()

    mTipoVariableText = New EnumData(GetType(BdgTipoVariable)).EnumView
    mBooleanText = New EnumData(GetType(enumBoolean)).EnumView
    ' DataView.Find needs Sort set to the searched column, so these sorts must come before any
    ' Find on the views.
    mTipoVariableText.Sort = "Value"
    mBooleanText.Sort = "Value"

    LoadToolbarActions()
  End Sub

  Private Sub LoadToolbarActions()
    Me.FormActions.Add("Duplicar Análisis Vino", New ActionProcedure(AddressOf CopiarAnalisis), ExpertisApp.GetIcon("Copy.ico"))
  End Sub

  Private Sub CopiarAnalisis()

    ' Copying needs a current analysis, which is shown by text in the analysis field.
    If Length(ctbVinoAnalisis.Text) > 0 Then
      Dim frm As New frmCopiaAnalisiVino

      ' The dialog starts with the current wine, date, deposit, article and lot; the user may
      ' change the target wine and date.
      frm.IdVino = CType(Me.CurrentRow("IDVino"), System.Guid)
      frm.Fecha = clbFecha.Value
      frm.IDDeposito = txtIDDeposito.Text
      frm.DescDeposito = Me.ulDescDeposito.Text
      frm.IDArticulo = txtArticulo.Text
      frm.DescArticulo = Me.ulDescArticulo.Text
      frm.Lote = txtLote.Text
      frm.FechaVino = clbFechaVino.Value

      If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
        'Copiamos el análisis de vino
        Dim st As New Business.Bodega.BdgVinoAnalisis.StCopiarVinoAnalisis(CType(Me.CurrentRow("IDVinoAnalisis"), System.Guid), frm.IdVino, frm.Fecha)
        ' The business task copies the source analysis to the chosen wine and date. It returns a
        ' table whose first row holds the new NVinoAnalisis and IDVinoAnalisis.
        Dim dtCopia As DataTable = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgVinoAnalisis.StCopiarVinoAnalisis, DataTable)(AddressOf Business.Bodega.BdgVinoAnalisis.CopiarVinoAnalisis, st)

        ' A Nothing or empty result shows no message and leaves the form on the current record.
        If Not (dtCopia Is Nothing OrElse dtCopia.Rows.Count <= 0) Then
          ExpertisApp.GenerateMessage("Análisis '|' copiado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information, dtCopia.Rows(0)!NVinoAnalisis)
          GotoRecord(DataProviderActions.none, New GuidFilterItem("IDVinoAnalisis", dtCopia.Rows(0)!IDVinoAnalisis))
        End If

      End If

    End If
  End Sub

#End Region

#Region "Eventos Formulario"

  Private Sub BdgVinoAnalisis_Navigated(sender As Object, e As NavigatedEventArgs) Handles Me.Navigated
    ' The date and analysis code can be edited only in the Modification state; every other state
    ' locks them.
    If RecordsState = Engine.UI.RecordsState.Modification Then
      clbFecha.ReadOnly = False
      advAnalisis.ReadOnly = False
    Else
      clbFecha.ReadOnly = True
      advAnalisis.ReadOnly = True
    End If
  End Sub

  Private Sub cmbVinoSelection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVinoSelection.Click
    ' The wine list is offered for the analysis date. On OK the wine key goes into the bound row,
    ' and the deposit, article, lot, state and wine date are shown.
    Dim frm As New frmSelectVino
    frm.Fecha = CDate(Me.clbFecha.Value)
    If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
      CurrentRow("IDVino") = frm.Vino
      txtIDDeposito.Text = frm.Deposito
      ulDescDeposito.Text = frm.DescDeposito
      txtArticulo.Text = frm.Articulo
      ulDescArticulo.Text = frm.DescArticulo
      txtLote.Text = frm.Lote
      ulEstadoVino.Text = frm.EstadoVino
      clbFechaVino.Value = frm.FechaVino
    End If
  End Sub

  ''' <summary>
  ''' Clears the wine key and its article, lot, state and date fields; the deposit fields are left
  ''' as they are.
  ''' </summary>
  Private Sub LimpiarDatos()
    CurrentRow("IDVino") = DBNull.Value
    txtArticulo.Text = Nothing
    ulDescArticulo.Text = Nothing
    ulEstadoVino.Text = Nothing
    clbFechaVino.Value = Nothing
    txtLote.Text = Nothing
  End Sub

  ''' <summary>
  ''' Builds a new table with the grid's current schema (Clone copies columns, not rows) and adds
  ''' one row per variable linked to the analysis. The previous grid rows, with any values typed
  ''' into them, are replaced. It runs only when the flag is False and the grid already has a data
  ''' source.
  ''' </summary>
  Private Sub VariablesAnalisis(ByVal analisis As String)
    Dim dt As DataTable
    Dim dt1 As DataTable
    Dim i As Integer
    Dim r1 As DataRow
    Dim rVar As DataRow
    Dim rTmp As DataRow

    If Not mVariablesAsignadas Then
      If Not Me.grdVariables.DataSource Is Nothing Then
        dt = CType(Me.grdVariables.DataSource, DataTable).Clone()

        ' The links for the analysis come sorted by Orden, which sets the row order in the grid.
        dt1 = (New Cyrinex.Expertis.Business.Bodega.BdgAnalisisVariable).Filter(New StringFilterItem("IDAnalisis", analisis), "Orden")

        If Not (dt1 Is Nothing OrElse dt1.Rows.Count <= 0) Then
          If Not mVariables Is Nothing Then
            For Each r1 In dt1.Rows
              ' Find returns -1 for a linked variable missing from the master, and that link is
              ' skipped.
              i = mVariables.DefaultView.Find(r1!IDVariable)
              If i >= 0 Then
                rVar = mVariables.DefaultView.Item(i).Row

                rTmp = dt.NewRow
                rTmp("IDVariable") = rVar!IDVariable
                rTmp("DescVariable") = rVar!DescVariable
                rTmp("Abreviatura") = rVar!Abreviatura
                rTmp("TipoVariable") = rVar!TipoVariable
                rTmp("UdMedida") = rVar!UdMedida
                rTmp("Maximo") = rVar!Maximo
                rTmp("Minimo") = rVar!Minimo
                rTmp("Lista") = rVar!Lista
                rTmp("ColorMaximo") = rVar!ColorMaximo
                rTmp("ColorMinimo") = rVar!ColorMinimo
                ' Orden comes from the link; every other attribute is copied from the variable
                ' master.
                rTmp("Orden") = r1!Orden
                rTmp("NDecimales") = rVar!NDecimales

                dt.Rows.Add(rTmp)

              End If
            Next
          End If
        End If
        ' With no links the grid still gets the empty clone, which clears the previous variables.
        Me.grdVariables.DataSource = dt
        mVariablesAsignadas = True
      End If
    End If

  End Sub

  Private Sub advAnalisis_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advAnalisis.SelectionChanged
    ' Only the first selected row's IDAnalisis is used; an empty selection or a null key leaves
    ' the grid unchanged.
    If Not IsNothing(e.Selected) Then
      If Not (e.Selected.Rows.Count <= 0 OrElse e.Selected.Rows(0).IsNull("IDAnalisis")) Then
        VariablesAnalisis(e.Selected.Rows(0)!IDAnalisis)
      End If
    End If
  End Sub

  Private Sub advAnalisis_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles advAnalisis.TextChanged
    ' While data or a new record is being edited, marking the variables as assigned stops
    ' SelectionChanged and Validating from rebuilding and discarding entered values.
    If Me.RecordsState = Engine.UI.RecordsState.DataModifing Or Me.RecordsState = Engine.UI.RecordsState.NewModifing Then
      mVariablesAsignadas = True
    Else
      mVariablesAsignadas = False

    End If

  End Sub

  Private Sub advAnalisis_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advAnalisis.Validating
    ' Typed text is treated as the analysis code. An empty field removes every variable row
    ' instead.
    If Len(advAnalisis.Text) > 0 Then
      VariablesAnalisis(advAnalisis.Text)
    Else
      Dim dt As DataTable, r As DataRow
      dt = CType(Me.grdVariables.DataSource, DataTable)
      ' Select() returns an array snapshot, so rows can be deleted while looping over it.
      For Each r In dt.Select()
        r.Delete()
      Next
      Me.grdVariables.DataSource = dt
    End If

  End Sub

  Private Sub advAnalisis_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles advAnalisis.NotInList
    ' Cancelling rejects codes that are not in the search list, so no unknown analysis is stored.
    e.Cancel = True
    ExpertisApp.GenerateMessage("El código de análisis no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
  End Sub

  Private Sub grdVariables_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grdVariables.EditingCell
    Dim lista As Boolean
    Dim mView As DataView
    ' The Valor column's editor is shared by all rows, so it is set again each time a cell is
    ' edited. A list variable with no stored values keeps whatever editor the previous row set.
    If e.Column.Key = "Valor" Then
      lista = CType(grdVariables.Value("Lista"), Boolean)
      If lista Then
        If Not (mListaValores Is Nothing OrElse mListaValores.Rows.Count <= 0) Then
          mView = New DataView(mListaValores)
          ' The filter item is composed into ADO row-filter syntax so the view shows only this
          ' variable's allowed values.
          mView.RowFilter = New StringFilterItem("IDVariable", CType(grdVariables.Value("IDVariable"), String)).Compose(New AdoFilterComposer)

          If mView.Count > 0 Then
            e.Column.HasValueList = True
            e.Column.EditType = Janus.Windows.GridEX.EditType.DropDownList
            e.Column.ValueList.PopulateValueList(mView, "Valor", "Valor")

          End If

        End If
      Else
        e.Column.HasValueList = False
        e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
      End If
    End If

  End Sub

  Private Sub grdVariables_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles grdVariables.UpdatingCell
    If e.Column.Key = "Valor" Then
      ' For numeric variables the typed text is rounded to the variable's NDecimales and written
      ' both to ValorNumerico and back to the cell. For example, 12.3456 with NDecimales 2 is kept
      ' with two decimals. Empty input is accepted and leaves ValorNumerico as it was. For other
      ' variable types, ValorNumerico is cleared.
      If CInt(grdVariables.Value("TipoVariable")) = BdgTipoVariable.Numérico Then
        If Len(e.Value) > 0 Then
          If IsNumeric(e.Value) Then
            grdVariables.Value("ValorNumerico") = xRound(CDbl(e.Value), CInt(grdVariables.Value("NDecimales")))
            e.Value = xRound(CDbl(e.Value), CInt(grdVariables.Value("NDecimales")))
          Else
            ' Non-numeric text for a numeric variable cancels the edit, and the warning names the
            ' variable by its quoted abbreviation.
            e.Cancel = True
            ExpertisApp.GenerateMessage("La variable | es de tipo numérico.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Quoted(CStr(grdVariables.Value("Abreviatura"))))
          End If
        End If
      Else
        grdVariables.Value("ValorNumerico") = DBNull.Value
      End If
    End If
  End Sub

  Private Sub grdVariables_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdVariables.FormattingRow
    ' Only numeric variables are styled. A non-numeric or empty value is flagged, as is a value
    ' outside Minimo..Maximo, bounds included.
    If CInt(e.Row.Cells("TipoVariable").Value) = BdgTipoVariable.Numérico Then

      If Not IsNumeric(e.Row.Cells("Valor").Value) Then
        e.Row.RowStyle = grdVariables.FormatStyles("NotFitValue")
      Else
        Dim valor As Double
        Dim maximo As Double
        Dim minimo As Double

        valor = CDbl(e.Row.Cells("Valor").Value)
        maximo = CDbl(e.Row.Cells("Maximo").Value)
        minimo = CDbl(e.Row.Cells("Minimo").Value)

        ' Equal bounds demand the exact value. With Minimo = Maximo = 0, anything but 0 is
        ' flagged; with bounds 3 and 4, a value of 4.2 is flagged.
        If maximo = minimo Then
          If valor <> maximo Then
            e.Row.RowStyle = grdVariables.FormatStyles("NotFitValue")
          End If
        Else
          If valor > maximo Or valor < minimo Then
            e.Row.RowStyle = grdVariables.FormatStyles("NotFitValue")
          End If
        End If
      End If
    End If
  End Sub

  Private Sub grdVariables_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdVariables.MouseDown
    If e.Button = System.Windows.Forms.MouseButtons.Left Then
      Dim c As Janus.Windows.GridEX.GridEXColumn, position As Integer

      c = grdVariables.ColumnFromPoint
      ' Only a left click on the Info column shows the floating label with the clicked variable's
      ' attributes.
      If Not IsNothing(c) AndAlso c.Key = "Info" Then

        position = grdVariables.RowPositionFromPoint
        If position >= 0 Then
          Dim row As Janus.Windows.GridEX.GridEXRow
          Dim textRow As String
          Dim desp As Integer
          Dim top As Integer

          row = grdVariables.GetRow(position)
          If Not IsNothing(row) Then
            lblInfo.Size = New System.Drawing.Size(185, 90)

            textRow = "Tipo Variable: " & TextoTipoVariable(CInt(row.Cells("TipoVariable").Value))
            ' A null unit shows the translated "Sin definir" text.
            textRow &= vbNewLine & "Unidades: " & Nz(row.Cells("UdMedida").Value, ExpertisApp.Traslate("Sin definir"))
            textRow &= vbNewLine & "Máx.: " & CDbl(row.Cells("Maximo").Value)
            textRow &= vbNewLine & "Mín.: " & CDbl(row.Cells("Minimo").Value)
            textRow &= vbNewLine & "Lista de valores: " & TextoBoolean(CBool(row.Cells("Lista").Value))
            textRow &= vbNewLine & "Nº Decimales: " & CInt(row.Cells("NDecimales").Value)

            lblInfo.Text = textRow

            ' The label is kept inside FraVariables by shifting it left by the overflow. With a
            ' width of 400, a label of 185 and a click at X 300, the overflow is 85, so desp is
            ' 215.
            If e.X + lblInfo.Width > FraVariables.Width Then
              desp = e.X - (e.X + lblInfo.Width - FraVariables.Width)
            Else
              desp = e.X
            End If

            ' The label is placed one row below the clicked row. For example, position 2 with a
            ' row height of 20 gives grid top plus 60.
            top = grdVariables.Top + ((position + 1) * grdVariables.RootTable.RowHeight)

            lblInfo.Location = New System.Drawing.Point(desp, top)
            lblInfo.Visible = True

          End If

        End If

      End If
    End If

  End Sub

  ''' <summary>
  ''' Returns the boolean enum caption from position 1 for True and from position 0 for False of the
  ''' Value-sorted view.
  ''' </summary>
  Private Function TextoBoolean(ByVal value As Boolean) As String
    If value Then
      Return CStr(mBooleanText(1)!Text)
    Else
      Return CStr(mBooleanText(0)!Text)
    End If
  End Function

  ''' <summary>
  ''' Looks up the caption for a variable type value; an unknown value yields Nothing.
  ''' </summary>
  Private Function TextoTipoVariable(ByVal value As Integer) As String
    Dim pos As Integer

    pos = mTipoVariableText.Find(value)
    If pos >= 0 Then
      Return CStr(mTipoVariableText(pos)!Text)
    Else
    End If

  End Function

  ''' <summary>
  ''' The info label stays visible until the pointer leaves it.
  ''' </summary>
  Private Sub lblInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblInfo.MouseLeave
    lblInfo.Visible = False
  End Sub


  Private Sub grdVariables_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdVariables.CellEdited
    If e.Column.Key = "Valor" Then
      ' -1 stands for "no value" for G, AZ and DE, so each derived step runs only when its inputs
      ' were found in the grid.
      Dim value As Double = -1
      Dim valueIc As Double = -1
      Dim valueTC As Double = -1
      Dim dt As DataTable
      Dim r As DataRow

      dt = CType(Me.grdVariables.DataSource, DataTable)

      For Each r In dt.Rows
        If r("IDVariable") = "G" Then
          If Length(r("Valor")) > 0 Then
            value = r("Valor")
          End If
        ElseIf r("IDVariable") = "AZ" Then
          If Length(r("Valor")) > 0 Then
            valueIc = r("Valor")
          End If
        ElseIf r("IDVariable") = "DE" Then
          If Length(r("Valor")) > 0 Then
            valueTC = r("Valor")
          End If
        End If
      Next

      ' MV is DE divided by 1.0018, rounded to three decimals. For example, DE 0.9950 gives MV
      ' 0.993.
      If valueTC <> -1 Then

        'Calculamos MVM
        Dim valueMVM As Double
        For Each r In dt.Rows
          If r("IDVariable") = "MV" Then
            valueMVM = Cyrinex.Expertis.Engine.Global.xRound(valueTC / 1.0018, 3)
            r("Valor") = valueMVM
            Exit For
          End If
        Next

        ' EST = 2589.8·MV − 0.026·G² + 3.64·G − 2584.2. With MV 0.993 and G 10 this gives 21.271.
        If value <> -1 Then
          'ESTM
          Dim valueESTM As Double
          For Each r In dt.Rows
            If r("IDVariable") = "EST" Then
              valueESTM = Cyrinex.Expertis.Engine.Global.xRound(2589.8 * valueMVM - 0.026 * value * value + 3.64 * value - 2584.2, 3)
              r("Valor") = valueESTM
            End If
          Next

          ' ENR = EST − AZ. With EST 21.271 and AZ 2 this gives 19.271.
          If valueIc <> -1 Then
            For Each r In dt.Rows
              If r("IDVariable") = "ENR" Then
                Dim valueENRM As Double
                valueENRM = Cyrinex.Expertis.Engine.Global.xRound(valueESTM - valueIc, 3)
                r("Valor") = valueENRM
              End If
            Next
          End If
        End If
      End If
    End If

  End Sub

  Private Sub grdVariables_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdVariables.CellUpdated
    If e.Column.Key = "Valor" Then
      ' Recomputes the values that depend on the edited variable, using the IdVariable of the
      ' current grid row. The same table, updated in place, is assigned back to the grid.
      Me.grdVariables.DataSource = Formulas(CType(Me.grdVariables.DataSource, DataTable), Me.grdVariables.GetValue("IdVariable"))
    End If
  End Sub

  ''' <summary>
  ''' Chain of derived variables: 420/520/620 feed TC and IC; DEM feeds MVM; MVM and G feed ESTM;
  ''' ESTM and AZ feed ENRM. Each result is rounded to the NDecimales stored for the target
  ''' variable, and missing inputs clear the target to DBNull. The DEM and MVM/G branches call
  ''' Formulas again for the next step, so one edit flows down the chain. Values are strings
  ''' converted implicitly in the arithmetic.
  ''' </summary>
  Private Function Formulas(ByVal dt As DataTable, ByVal IdVariable As String) As DataTable
    If Not (dt Is Nothing OrElse dt.Rows.Count <= 0) Then

      Select Case IdVariable

        Case "420", "520", "620" ' Cuando cambie los valores de densidades, molaridad y H20 para calcular Moles Alcohol 

          Dim Densidad20, DensidadAlcoholica, MolaridadAlcoholica As String
          Densidad20 = CargarVariables("420", dt)
          DensidadAlcoholica = CargarVariables("520", dt)
          MolaridadAlcoholica = CargarVariables("620", dt)
          ' TC needs both densities and IC also needs 620. If either density is missing, both TC
          ' and IC are cleared.
          If Length(Densidad20) > 0 AndAlso Length(DensidadAlcoholica) > 0 Then
            ' A zero alcoholic density clears TC instead of dividing. For example, 420 = 0.99 and
            ' 520 = 0.90 give TC = 1.1 at TC's decimals.
            If DensidadAlcoholica <> 0 Then
              For Each r As DataRow In dt.Select("IdVariable = 'TC'")
                Dim BVariable As New Business.Bodega.BdgVariable
                Dim dtTC As DataTable = BVariable.SelOnPrimaryKey("TC")
                If Not dtTC Is Nothing Then
                  If dtTC.Rows.Count > 0 Then
                    r("ValorNumerico") = Cyrinex.Expertis.Engine.Global.xRound(Densidad20 / DensidadAlcoholica, dtTC.Rows(0)("NDecimales"))
                    r("Valor") = r("ValorNumerico")
                  End If
                End If
              Next
            Else
              For Each r As DataRow In dt.Select("IdVariable = 'TC'")
                r("ValorNumerico") = System.DBNull.Value
                r("Valor") = r("ValorNumerico")
              Next
            End If
            ' IC is the sum of the three inputs. For example, 0.99 + 0.90 + 0.5 gives 2.39.
            If Length(MolaridadAlcoholica) > 0 Then
              For Each r As DataRow In dt.Select("IdVariable = 'IC'")
                Dim BVariable As New Business.Bodega.BdgVariable
                Dim dtIC As DataTable = BVariable.SelOnPrimaryKey("IC")
                r("ValorNumerico") = Cyrinex.Expertis.Engine.Global.xRound(CDbl(Densidad20) + CDbl(DensidadAlcoholica) + CDbl(MolaridadAlcoholica), dtIC.Rows(0)("NDecimales"))
                r("Valor") = r("ValorNumerico")
              Next
            Else
              For Each r As DataRow In dt.Select("IdVariable = 'IC'")
                r("ValorNumerico") = System.DBNull.Value
                r("Valor") = r("ValorNumerico")
              Next
            End If
          Else
            For Each r As DataRow In dt.Select("IdVariable = 'IC'")
              r("ValorNumerico") = System.DBNull.Value
              r("Valor") = r("ValorNumerico")
            Next
            For Each r As DataRow In dt.Select("IdVariable = 'TC'")
              r("ValorNumerico") = System.DBNull.Value
              r("Valor") = r("ValorNumerico")
            Next
          End If
        Case "DEM"
          Dim valor As String = CargarVariables("DEM", dt)
          If Length(valor) > 0 Then
            For Each r As DataRow In dt.Select("IdVariable = 'MVM'")

              Dim BVariable As New Business.Bodega.BdgVariable
              Dim dtMVM As DataTable = BVariable.SelOnPrimaryKey("MVM")
              If Not dtMVM Is Nothing Then
                If dtMVM.Rows.Count > 0 Then
                  ' MVM = DEM / 1.0018 at MVM's decimals. For example, 0.9950 gives about 0.99321
                  ' before rounding.
                  r("ValorNumerico") = Cyrinex.Expertis.Engine.Global.xRound(valor / 1.0018, dtMVM.Rows(0)("NDecimales"))
                  r("Valor") = r("ValorNumerico")
                End If
              End If
            Next
            ' Recalculating from MVM carries the change on to ESTM and then ENRM.
            Formulas(dt, "MVM")
          Else
            For Each r As DataRow In dt.Select("IdVariable = 'MVM'")
              r("ValorNumerico") = System.DBNull.Value
              r("Valor") = r("ValorNumerico")
            Next
            Formulas(dt, "MVM")
          End If
        Case "MVM", "G"
          Dim valor_MVM, valor_G As String
          valor_MVM = CargarVariables("MVM", dt)
          valor_G = CargarVariables("G", dt)
          If Length(valor_MVM) > 0 AndAlso Length(valor_G) > 0 Then
            For Each r As DataRow In dt.Select("IdVariable = 'ESTM'")
              Dim BVariable As New Business.Bodega.BdgVariable
              Dim dtESTM As DataTable = BVariable.SelOnPrimaryKey("ESTM")
              If Not dtESTM Is Nothing Then
                If dtESTM.Rows.Count > 0 Then
                  ' Same ESTM formula as in CellEdited, applied to the MVM and G rows.
                  r("ValorNumerico") = Cyrinex.Expertis.Engine.Global.xRound(2589.8 * valor_MVM - 0.026 * valor_G * valor_G + 3.64 * valor_G - 2584.2, dtESTM.Rows(0)("NDecimales"))
                  r("Valor") = r("ValorNumerico")
                End If
              End If
            Next
          Else
            For Each r As DataRow In dt.Select("IdVariable = 'ESTM'")
              r("ValorNumerico") = System.DBNull.Value
              r("Valor") = r("ValorNumerico")
            Next
          End If
          ' Runs even when ESTM was cleared, so ENRM is recomputed or cleared to match.
          Formulas(dt, "ESTM")
        Case "ESTM", "AZ"
          Dim valor_ESTM, valor_AZ As String
          valor_ESTM = CargarVariables("ESTM", dt)
          valor_AZ = CargarVariables("AZ", dt)
          If Length(valor_ESTM) > 0 AndAlso Length(valor_AZ) > 0 Then
            For Each r As DataRow In dt.Select("IdVariable = 'ENRM'")
              Dim BVariable As New Business.Bodega.BdgVariable
              Dim dtENRM As DataTable = BVariable.SelOnPrimaryKey("ENRM")
              If Not dtENRM Is Nothing Then
                If dtENRM.Rows.Count > 0 Then
                  ' ENRM = ESTM − AZ at ENRM's decimals.
                  r("ValorNumerico") = Cyrinex.Expertis.Engine.Global.xRound(valor_ESTM - valor_AZ, dtENRM.Rows(0)("NDecimales"))
                  r("Valor") = r("ValorNumerico")
                End If
              End If
            Next
          Else
            For Each r As DataRow In dt.Select("IdVariable = 'ENRM'")
              r("ValorNumerico") = System.DBNull.Value
              r("Valor") = r("ValorNumerico")
            Next
          End If
      End Select

    End If
    Return dt
  End Function

  ''' <summary>
  ''' Returns the Valor of the row with the given IdVariable as a string, or String.Empty when that
  ''' value is empty. When several rows match, the last one wins; when none match, it returns
  ''' Nothing. Callers test the result with Length.
  ''' </summary>
  Private Function CargarVariables(ByVal IdVariable As String, ByVal dt As DataTable) As String
    Dim valor As String
    Dim f As New Cyrinex.Expertis.Engine.Filter
    f.Add("IdVariable", FilterOperator.Equal, IdVariable)

    For Each r As DataRow In dt.Select(f.Compose(New AdoFilterComposer))
      If Not r Is Nothing AndAlso Length(r("Valor")) > 0 Then
        valor = CStr(r("Valor"))
      Else
        valor = String.Empty
      End If
    Next
    Return valor
  End Function

#End Region

End Class
