' A grid editor for GAIA directory rows: on load it binds the FormatoFichero and ModoFichero
' drop-downs to their enum views, a column button lets the user pick a folder for RutaDirectorio,
' and choosing the CSB43 format offers to fill that path from the general parameter CSB43ORIG.
' Every handler reads and writes the grid's current row through GetValue and SetValue. Option
' Compare Text makes string comparisons in this file, including the Select Case on column keys,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Databases
Imports Janus.Windows.GridEX

Public Class GrdDirectoriesGAIA

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

#Region "Carga Enumeraciones"
    ''' <summary>
    ''' The drop-downs must be bound before the user edits. The default value 0 is applied to both
    ''' columns of each new row.
    ''' </summary>
    Private Sub LoadEnums()
        ' FormatoFichero
        CType(Me.Grid.Columns("FormatoFichero").DropDown, GridEXDropDown).SetDataBinding(EnumData.EnumView("enumGAIAFormatoFichero"), Nothing)
        Me.Grid.Columns("FormatoFichero").DefaultValue = 0

        ' ModoFichero
        CType(Me.Grid.Columns("ModoFichero").DropDown, GridEXDropDown).SetDataBinding(EnumData.EnumView("enumGAIAModoFichero"), Nothing)
        Me.Grid.Columns("ModoFichero").DefaultValue = 0
    End Sub
#End Region

#Region "Load"
    Private Sub GrdDirectoriesGAIA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
    End Sub
#End Region

#Region "Seleccion Del Origen y Destino de los ficheros GAIA"

    ''' <summary>
    ''' Only the RutaDirectorio column reacts; button clicks in any other column do nothing.
    ''' </summary>
    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        Dim strKey As String = e.Column.Key

        Select Case strKey
            Case "RutaDirectorio"
                Dim Selecciona As New FolderBrowserDialog
                With Selecciona
                    .ShowNewFolderButton = False
                    .Description = "Seleccione Ruta..."
                    .RootFolder = System.Environment.SpecialFolder.Desktop
                    ' The dialog starts at the path already in the cell only when that cell has
                    ' text; otherwise it opens at the desktop root.
                    If Length(Me.Grid.GetValue("RutaDirectorio")) > 0 Then
                        .SelectedPath = Me.Grid.GetValue("RutaDirectorio")
                    End If
                    ' If the dialog is cancelled, the cell keeps its previous path.
                    If .ShowDialog = DialogResult.OK Then
                        Me.Grid.SetValue("RutaDirectorio", .SelectedPath)
                    End If
                End With
        End Select
    End Sub
#End Region

#Region "UpdatingCell"
    ''' <summary>
    ''' UpdatingCell runs before the edit is committed, so e.Value holds the newly chosen format,
    ''' not the stored one.
    ''' </summary>
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Dim strKey As String = e.Column.Key
        Dim objValue As Object
        Dim DtParametro As DataTable

        Select Case strKey.ToUpper
            Case "FORMATOFICHERO"
                objValue = e.Value
                If objValue = enumGAIAFormatoFichero.CSB43 Then
                    ' The parameter is read by primary key. If it is missing, has no rows or has
                    ' an empty Valor, the path is left untouched without asking.
                    DtParametro = (New Parametro).SelOnPrimaryKey("CSB43ORIG")
                    If Not DtParametro Is Nothing AndAlso DtParametro.Rows.Count > 0 Then
                        If Length(DtParametro.Rows(0)("Valor")) > 0 Then
                            ' Answering No keeps whatever path the row already had; Yes overwrites
                            ' it with the parameter value.
                            If ExpertisApp.GenerateMessage("Existe un parámetro general para la ruta de descarga de ficheros Q43.|¿Desea establecer esta ruta?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = Windows.Forms.DialogResult.Yes Then
                                Me.Grid.SetValue("RutaDirectorio", DtParametro.Rows(0)("Valor"))
                            End If
                        End If
                    End If
                End If
        End Select
    End Sub
#End Region
End Class
