' Edits the variable lines of a quality pauta in a modal grid, either for the pauta itself or for
' one reception control line. AbrirPautaVariable must be called to open the form: it stores the
' identifiers in fields, creates default records through business tasks, points the grid at the
' matching view and filter, binds the variable drop-down and then shows the dialog. While the
' dialog is open, grid events fill in the variable description from the cached variable table and
' edit the value through a text dialog. Aceptar calls UpdateData and closes with OK, and Cancelar
' closes with Cancel.
Option Compare Text

#Region " Option Definitions "

Option Explicit On 

Imports Cyrinex.Expertis.Application.ERP.Calidad
#End Region

#Region " Imports "

Imports Cyrinex.Expertis.Business.Calidad ' espacio de nombres de la capa de negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses ' Espacio de nombres de procesos de negocio

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

#End Region

Namespace Global.Cyrinex.Expertis.Application.ERP.Calidad
Public Class frmPautaVariable
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Miembros "
    ''' <summary>
    ''' Characteristic, pauta and line identifiers are kept in fields so grid defaults and
    ''' GestionarRegistros can use them after AbrirPautaVariable returns.
    ''' </summary>
    Dim MStrIDCaract As String
    Dim MIntIDPauta As Integer
    Dim mIDLineaPauta As Integer
    ''' <summary>
    ''' Cached variable table, shared by the drop-down binding and the description lookup in
    ''' CellUpdated.
    ''' </summary>
    Dim MDtVar As DataTable
#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Sub Funciones Privadas "
  
    'Procedimiento    : GestionarRegistros
    'Descripción      : Procedimiento que hace los insert por defecto
    Private Function GestionarRegistros(ByVal DtVCtl As DataTable) As DataTable


        Dim Var As New Cyrinex.Expertis.Business.Calidad.Variable

        ' Default records are requested only when the view returned no rows for the pauta. The
        ' request reads MIntIDPauta, so that field must be set before this call.
        If DtVCtl Is Nothing OrElse DtVCtl.Rows.Count = 0 Then

            Dim DtGestionar As DataTable = ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf PautaCalidadVariable.RegistrosPorDefecto, Me.MIntIDPauta)

        End If
        ' The caller gets back the table it passed in, not the task's result.
        Return DtVCtl

    End Function

    Private Function GestionarRegistrosControl(ByVal IntIDPauta As Integer, ByVal IDLineaPauta As Integer) As DataTable


        Dim Var As New Cyrinex.Expertis.Business.Calidad.Variable
        ' Pauta and line identifiers travel to the task packed in one info structure, because
        ' ExecuteTask passes a single argument.
        Dim datosRecep As New RecepcionLineaPautaVar.infoRecepDatos
        datosRecep.IDPauta = IntIDPauta
        datosRecep.IDPautaLinea = IDLineaPauta
        Dim DtGestionar As DataTable = ExpertisApp.ExecuteTask(Of RecepcionLineaPautaVar.infoRecepDatos, DataTable)(AddressOf RecepcionLineaPautaVar.RegistrosPorDefecto, datosRecep)

        Return DtGestionar

    End Function

#End Region

#Region " Funciones Públicas "

    'Procedimiento    : AbrirPautaVariable
    'Descripción      : Función que monta la vista filtrada y muestra el formulario
    Public Sub AbrirPautaVariable(ByVal StrIDCaract As String, ByVal IntIDPauta As Integer, ByVal MstrEspecif As String, ByVal IDLineaPauta As Integer)

        Dim FilGrid As Filter
        Dim DtGestionados As DataTable
        Dim MDatEngi As DataEngine
        Dim datvar As Cyrinex.Expertis.Business.Calidad.Variable
        Dim DtVar As DataTable

        Me.MStrIDCaract = StrIDCaract
        Me.MIntIDPauta = IntIDPauta
        Me.mIDLineaPauta = IDLineaPauta

        Me.TxtCaracteristica.Text = StrIDCaract

        Me.txtEspecificacion.Text = MstrEspecif

        FilGrid = New Filter()
        MDatEngi = New DataEngine()

        ' A line identifier of zero selects pauta-level editing. Any other value edits the
        ' variables of that control line through a different entity and view.
        If IDLineaPauta = 0 Then

            DtGestionados = MDatEngi.Filter("vCTLCalidadPautaVariable", New FilterItem("IDPauta", FilterOperator.Equal, IntIDPauta))
            Call GestionarRegistros(DtGestionados)
            FilGrid.Add(New NumberFilterItem("IDPauta", FilterOperator.Equal, IntIDPauta))
            Me.GridEnsayo.Filter = FilGrid
            ' The default value makes new grid rows belong to the current pauta without the user
            ' typing it.
            Me.GridEnsayo.Columns("IDPauta").DefaultValue = Me.MIntIDPauta

        Else

            ' The entity is switched before the view and filter are set, so the grid edits
            ' RecepcionLineaPautaVar records for this line.
            Me.GridEnsayo.EntityName = "RecepcionLineaPautaVar"


            DtGestionados = GestionarRegistrosControl(IntIDPauta, IDLineaPauta)
            Me.GridEnsayo.ViewName = "vCTLControlPautaVariable"
            FilGrid.Add(New NumberFilterItem("IDLineaPauta", FilterOperator.Equal, IDLineaPauta))
            Me.GridEnsayo.Filter = FilGrid
            Me.GridEnsayo.Columns("IDLineaPauta").DefaultValue = Me.mIDLineaPauta


        End If

        datvar = New Cyrinex.Expertis.Business.Calidad.Variable
        ' Every variable is loaded once per opening and reused for the drop-down and for
        ' description lookups.
        Me.MDtVar = datvar.Filter()
        CType(Me.GridEnsayo.DropDowns("DropDown1"), Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(Me.MDtVar, String.Empty)
        Me.GridEnsayo.Columns("IDCaracteristica").DefaultValue = Me.MStrIDCaract

        ' The call blocks until Aceptar or Cancelar closes the form, so all fields and grid
        ' settings must be in place first.
        Me.ShowDialog()

    End Sub

#End Region

#Region " Eventos Formulario "

#Region " Eventos Grid de Ensayos "

    Private Sub GridEnsayo_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEnsayo.CellUpdated
        Select Case e.Column.Key
            Case "IDVariable"
                ' An empty variable cell is skipped, which leaves the existing description as it
                ' is.
                If Cyrinex.Expertis.Engine.Global.Length(Me.GridEnsayo.GetValue("IDVariable")) > 0 Then

                    ' Single quotes are doubled for the Select expression. For example, O'X
                    ' becomes the filter IDVariable = 'O''X'.
                    Dim dr() As DataRow = Me.MDtVar.Select("IDVariable = '" & Microsoft.VisualBasic.Replace(Me.GridEnsayo.GetValue("IDVariable") & String.Empty, "'", "''") & "'")

                    ' If no variable matches, the description stays unchanged.
                    If dr.Length > 0 Then
                        Me.GridEnsayo.SetValue("DescVariable", dr(0)("DescVariable"))
                    End If
                End If

        End Select
    End Sub

    Private Sub GridEnsayo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEnsayo.Click
        With Me.GridEnsayo

            Dim hit As Janus.Windows.GridEX.GridArea = .HitTest()
            Dim dwnColumn As Janus.Windows.GridEX.GridEXColumn

            ' Only clicks on a cell or the record navigator are handled. Header and blank-area
            ' clicks do nothing.
            If hit = Janus.Windows.GridEX.GridArea.Cell Or _
            hit = Janus.Windows.GridEX.GridArea.RecordNavigator Then

                dwnColumn = .ColumnFromPoint
                If Not IsNothing(dwnColumn) Then
                    Select Case dwnColumn.Key
                        Case "IconoValor"

                            ' ----------------------------------------
                            ' APERTURA DE LA HERRAMIENTA DE VALOR TEXTO
                            ' ----------------------------------------

                            Dim frmValTexto As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto

                            ' Appending an empty string turns a null cell value into an empty
                            ' string before it is edited.
                            frmValTexto.Texto = Me.GridEnsayo.GetValue("Valor") & String.Empty
                            frmValTexto.SoloLectura = False
                            ' The value is written back only on OK, so cancelling the text dialog
                            ' leaves the cell untouched.
                            If frmValTexto.ShowDialog = Windows.Forms.DialogResult.OK Then
                                Me.GridEnsayo.SetValue("Valor", frmValTexto.Texto & String.Empty)
                            End If
                            frmValTexto.Dispose()

                    End Select
                End If
            End If
        End With
    End Sub

#End Region

#Region " Eventos Botones "

    'Botón Aceptar 

    Private Sub CmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        ' UpdateData runs before the OK result is set, so the dialog closes only after that call
        ' returns.
        Me.UpdateData(True)

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    'Botón Cancelar

    Private Sub CmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click

        ' Cancel closes without calling UpdateData.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

#End Region

#End Region

End Class
End Namespace
