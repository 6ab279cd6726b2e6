' Runs the satisfaction-survey maintenance form against one of three master records (client,
' supplier or company), chosen from the program alias. onCreateControl turns the alias into
' EntityName before the base control is created, and on Load ConfigForm uses that name to pick the
' visible panel, the navigation key, the view, the ID binding and the survey origin. Selecting a
' survey requeries the dimension grid, and that grid's selection in turn requeries the results
' grid. A toolbar action generates a survey for the current record through a dialog and a
' background task. Option Compare Text makes the string Select Case and <> comparisons below
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.RH.RHEncuesta


Public Class MntoEncuestasSatisfaccion

    ''' <summary>
    ''' Program aliases that decide which master entity this form maintains; an alias outside these
    ''' three leaves EntityName unset by this class.
    ''' </summary>
    Private Const cnALIASENCUESTASCLIENTE As String = "ENCUCLI"
    Private Const cnALIASENCUESTASPROVEEDOR As String = "ENCUPROV"
    Private Const cnALIASENCUESTASCUENTA As String = "ENCUCUEN"

    ''' <summary>
    ''' Set only by the ConfigForm* methods; AccionADDEncuestas uses it to pick which bound ID box
    ''' supplies the origin.
    ''' </summary>
    Private mOrigenEncuesta As infoEncuesta.enumOrigenEncuesta


    Protected Overrides Sub onCreateControl()

        ' EntityName is assigned here, before the base call, so it is already set when base
        ' creation runs and later when ConfigForm reads it.
        Select Case ProgramInfo.Alias
            Case cnALIASENCUESTASCLIENTE
                Me.EntityName = "Cliente"

            Case cnALIASENCUESTASPROVEEDOR
                Me.EntityName = "Proveedor"

            Case cnALIASENCUESTASCUENTA
                Me.EntityName = "Empresa"
        End Select

        MyBase.onCreateControl()

    End Sub

    Private Sub MntoEncuestasSatisfaccion_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Skips configuration in the designer, where ProgramInfo and the data services are not in
        ' play.
        If Me.DesignMode Then Exit Sub

        ConfigForm()
        LoadEnums()
        LoadDatosDropDown()
        LoadToolbarActions()
    End Sub

    Private Sub ConfigForm()

        ' The names match those assigned in onCreateControl; any other name leaves the panels
        ' hidden and the origin at its default.
        Select Case Me.EntityName
            Case "Cliente"
                ConfigFormCliente()
            Case "Proveedor"
                ConfigFormProveedor()
            Case "Empresa"
                ConfigFormCuenta()
        End Select

        ' Keys the survey grid to the master record, so the same field (for example "IDCliente")
        ' links grid rows to the current record.
        Me.GridEncuesta.PrimaryDataFields = Me.NavigationFields
        Me.GridEncuesta.SecondaryDataFields = Me.NavigationFields

    End Sub

    Private Sub ConfigFormCliente()
        Me.pnlCliente.Visible = True
        Me.NavigationFields = "IDCliente"
        Me.ViewName = "tbMaestroCliente"
        ' The box shows the form's IDCliente value; AccionADDEncuestas later reads this Text as
        ' the survey origin.
        Me.TryDataBinding(Me.advIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        'añado el origen 
        mOrigenEncuesta = infoEncuesta.enumOrigenEncuesta.Cliente
    End Sub

    Private Sub ConfigFormProveedor()
        Me.pnlProveedor.Visible = True
        Me.NavigationFields = "IDProveedor"
        Me.ViewName = "tbMaestroProveedor"
        Me.TryDataBinding(Me.advIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        mOrigenEncuesta = infoEncuesta.enumOrigenEncuesta.Proveedor
    End Sub


    Private Sub ConfigFormCuenta()
        Me.pnlCuenta.Visible = True
        Me.NavigationFields = "IDEmpresa"
        Me.ViewName = "tbMaestroEmpresa"
        Me.TryDataBinding(Me.AdvIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        mOrigenEncuesta = infoEncuesta.enumOrigenEncuesta.Cuenta
    End Sub

    Private Sub LoadEnums()

        ' Fills the Estado and Tipo columns with the enum value lists so stored codes display as
        ' their names.
        EnumData.PopulateValueList("enumRHEstadoEncuesta", GridEncuesta.Columns("Estado"))
        EnumData.PopulateValueList("enumRHTipoEncuesta", GridEncuesta.Columns("Tipo"))

    End Sub

    Private Sub LoadDatosDropDown()
        Dim E As New RHEncuestaResultado

        ' Loads an unfiltered list of survey results as the IDResultado drop-down source.
        Me.GridResultadoEncuesta.Columns("IDResultado").DropDown.SetDataBinding(E.Filter(), String.Empty)

    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Generar Encuestas", _
                            New ActionProcedure(AddressOf AccionADDEncuestas), _
                            ExpertisApp.GetIcon("book_blue_add.ico"))

    End Sub

    Private Sub AccionADDEncuestas()

        'Creamos el formulario de Generar encuesta
        Dim fNewEncuesta As New frmGeneraEncuesta

        fNewEncuesta.OrigenEncuesta = mOrigenEncuesta
        ' Generation from this form is fixed at one survey, and the count box is locked so it
        ' cannot be changed.
        fNewEncuesta.EncuestasAGenerar = 1
        fNewEncuesta.txtNumEncuestas.Enabled = False



        If fNewEncuesta.ShowDialog() = DialogResult.OK Then
            Dim strOrigen As String = String.Empty
            Select Case mOrigenEncuesta
                Case infoEncuesta.enumOrigenEncuesta.Cliente
                    strOrigen = Me.advIDCliente.Text
                Case infoEncuesta.enumOrigenEncuesta.Proveedor
                    strOrigen = Me.advIDProveedor.Text
                Case infoEncuesta.enumOrigenEncuesta.Cuenta
                    strOrigen = Me.AdvIDEmpresa.Text
            End Select

            ' The origin text is split on commas, so "C001" gives a one-element array and
            ' "C001,C002" gives two IDs.
            Dim infoEnc As New infoEncuesta(fNewEncuesta.AdvIDTipoEncuesta.Value, _
                                            fNewEncuesta.cbxFecha.Value, _
                                            fNewEncuesta.txtObjetivo.Text,
                                            mOrigenEncuesta, Split(strOrigen, ","))
            ' Generation runs through ExecuteTask; the message and the Requery click then refresh
            ' the grids so the new survey appears.
            ExpertisApp.ExecuteTask(Of infoEncuesta)(AddressOf GenerarEncuestas, infoEnc)
            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Requery.InvokeOnClick()
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Disposed on both the OK and the cancel paths.
        fNewEncuesta.Dispose()

    End Sub

    Private Sub GridEncuesta_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridEncuesta.SelectionChanged
        If Not Me.DesignMode Then
            ' Needs a current row with an IDEncuesta that is neither Nothing nor DBNull; otherwise
            ' both dependent grids are cleared.
            If Not GridEncuesta Is Nothing AndAlso GridEncuesta.RowCount > 0 AndAlso Not GridEncuesta.GetValue("IDEncuesta") Is Nothing AndAlso Not IsDBNull(GridEncuesta.GetValue("IDEncuesta")) Then
                Dim fFilter As New Engine.Filter
                fFilter.Add(New Engine.NumberFilterItem("IDEncuesta", GridEncuesta.GetValue("IDEncuesta")))
                fFilter.Add(New Engine.StringFilterItem("IDTipoEncuesta", GridEncuesta.GetValue("IDTipoEncuesta")))


                ' Pending dimension edits are cancelled before the grid is reloaded for the newly
                ' selected survey.
                Me.GridDimension.CancelData()
                Me.GridDimension.ReQuery(fFilter)


                If Me.GridDimension.RowCount > 0 Then
                    ' Selects the first dimension and calls its handler directly so the results
                    ' grid reloads for that row.
                    Me.GridDimension.Row = 0
                    Me.GridDimension_SelectionChanged(GridDimension, New EventArgs)
                Else
                    Me.GridDimension.DataSource = Nothing
                    Me.GridResultadoEncuesta.DataSource = Nothing
                End If

            Else
                Me.GridDimension.DataSource = Nothing
                Me.GridResultadoEncuesta.DataSource = Nothing
            End If

        End If
    End Sub

    Private Sub GridEncuesta_ColumnButtonClick(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEncuesta.ColumnButtonClick
        Dim ObservacionesModificadas As String
        With GridEncuesta
            ' Objetivo opens in the editor as read-only; the value is written back only if the
            ' returned text differs, and here that comparison ignores case.
            Select Case e.Column.Key
                Case "Objetivo"
                    ObservacionesModificadas = AbrirObservaciones(CStr(.GetValue(e.Column.Key) & String.Empty), e.Column.Caption, True)
                    If .GetValue(e.Column.Key) & String.Empty <> ObservacionesModificadas Then
                        .SetValue(e.Column.Key, ObservacionesModificadas)
                    End If
            End Select
        End With
    End Sub

    Private Sub GridDimension_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDimension.SelectionChanged
        If Not Me.DesignMode Then
            ' Results are loaded only when the current dimension row has a nonempty IdEncuesta;
            ' otherwise the results grid is emptied.
            If Not GridDimension Is Nothing AndAlso GridDimension.RowCount > 0 AndAlso Length(GridDimension.GetValue("IdEncuesta")) > 0 Then
                Dim fFilter As New Engine.Filter
                fFilter.Add(New Engine.NumberFilterItem("IdEncuesta", GridDimension.GetValue("IdEncuesta")))
                fFilter.Add(New Engine.StringFilterItem("IdDimension", GridDimension.GetValue("IdDimension")))

                ' Results are filtered by both survey and dimension, so each dimension shows only
                ' its own answers.
                Me.GridResultadoEncuesta.ReQuery(fFilter)
            Else

                Me.GridResultadoEncuesta.DataSource = Nothing
            End If

        End If
    End Sub

    Private Sub GridResultadoEncuesta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridResultadoEncuesta.Click
        With GridResultadoEncuesta
            ' Reacts only to clicks on a cell or row, which ignores headers and empty grid space.
            Dim grArea As Janus.Windows.GridEX.GridArea = .HitTest
            If grArea = Janus.Windows.GridEX.GridArea.Cell Or grArea = Janus.Windows.GridEX.GridArea.Row Then
                Dim grColumna As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(grColumna) Then
                    Dim ObservacionesModificadas As String
                    Select Case grColumna.Key
                        Case "AbrirTexto"
                            ' Texto opens editable; appending String.Empty turns a Nothing cell
                            ' value into "" for the editor.
                            ObservacionesModificadas = AbrirObservaciones(CStr(.GetValue("Texto") & String.Empty), grColumna.Caption, False)
                            ' String.Equals compares ordinally and case-sensitively, so unlike the
                            ' Objetivo check, a case-only edit is saved.
                            If Not String.Equals(.GetValue("Texto") & String.Empty, ObservacionesModificadas & String.Empty) Then
                                .SetValue("Texto", ObservacionesModificadas)
                            End If
                    End Select
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns the input text unchanged unless the editor closes with OK, so callers can compare
    ''' the result against the old value to detect an edit.
    ''' </summary>
    Private Function AbrirObservaciones( _
                                    ByVal Texto As String, _
                                    Optional ByVal Caption As String = "", _
                                    Optional ByVal SoloLectura As Boolean = False) As String
        Dim frmEditorObservaciones As New CommonClasses.FormularioTexto
        frmEditorObservaciones.CrearObservaciones = False
        frmEditorObservaciones.SoloLectura = SoloLectura

        ' The window caption is replaced only when a nonempty one is passed.
        If Length(Caption) > 0 Then
            frmEditorObservaciones.Text = Caption
        End If

        frmEditorObservaciones.Texto = Texto
        frmEditorObservaciones.ShowDialog()
        If frmEditorObservaciones.DialogResult = DialogResult.OK Then
            'guardamos el texto
            Texto = frmEditorObservaciones.Texto
        End If
        frmEditorObservaciones.Dispose()
        Return Texto
    End Function

End Class
