' A form for maintaining document types that fills grid dropdowns and path fields from data
' fetched through ExpertisApp.ExecuteTask. On load, the system entities are bound to the Entidad
' dropdown of both entity grids. Editing a cell in either entity grid then fetches the fields of
' that row's entity and binds them to chained field columns, and each later column is only rebound
' once the one before it holds a value. Editing a property row fetches its parent properties, and
' clicking its Propiedad cell reopens GDPROP filtered to that property. Option Compare Text makes
' string comparisons case-insensitive, including the column-key checks below.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
#End Region

Partial Public Class MntoTipoDocumento
    Inherits SimpleMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' One table is fetched and bound to both grids, so both Entidad dropdowns list the same
    ''' entities.
    ''' </summary>
    Private Sub CargarEntidades()
        Dim dtEntidades As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosSistema.GetEntitys, New Object())

        DirectCast(Me.GridEntidades.Columns("Entidad").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtEntidades, String.Empty)
        DirectCast(Me.GridEntidadesPred.Columns("Entidad").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtEntidades, String.Empty)
    End Sub

    ''' <summary>
    ''' The two ids travel together in one DataPropiedadMadre argument to GetPropiedadMadre, and the
    ''' result is returned unchecked, so callers must handle Nothing.
    ''' </summary>
    Private Function CargarPropMadre(ByVal intIDPropiedad As Integer, ByVal intIDTipoDocumento As Integer) As DataTable
        Dim opropMadre As New DcmPropiedad.DataPropiedadMadre(intIDPropiedad, intIDTipoDocumento)
        Dim dtsource As DataTable = ExpertisApp.ExecuteTask(Of DcmPropiedad.DataPropiedadMadre, DataTable)(AddressOf DcmPropiedad.GetPropiedadMadre, opropMadre)

        Return dtsource
    End Function

    ''' <summary>
    ''' Both branches hand back dtCampos, so the result is either the fetched table or Nothing, and
    ''' the callers test for Nothing before binding.
    ''' </summary>
    Private Function CargarCampos(ByVal strEntity As String) As DataTable
        Dim dtCampos As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf DatosSistema.GetCampos, strEntity)

        If Not dtCampos Is Nothing Then
            Return dtCampos
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The named column of GridEntidades must have a GridEXDropDown, otherwise DirectCast throws.
    ''' </summary>
    Private Sub CargarDropCampos(ByVal dtCampos As DataTable, ByVal strColumna As String)
        With GridEntidades
            DirectCast(.Columns(strColumna).DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtCampos, String.Empty)
        End With
    End Sub

    ''' <summary>
    ''' This is the same binding as CargarDropCampos, but it targets GridEntidadesPred.
    ''' </summary>
    Private Sub CargarDropCamposPred(ByVal dtCampos As DataTable, ByVal strColumna As String)
        With GridEntidadesPred
            DirectCast(.Columns(strColumna).DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtCampos, String.Empty)
        End With
    End Sub

    ''' <summary>
    ''' Loading entities here gives the Entidad dropdowns data before the first cell edit.
    ''' </summary>
    Private Sub MntoTipoDocumento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Call que carga las entidades del sistema
        Call CargarEntidades()
    End Sub

    ''' <summary>
    ''' This runs for every cell edited, whatever the column, and refetches the entity's fields each
    ''' time.
    ''' </summary>
    Private Sub gridEntidades_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEntidades.EditingCell
        'Y llamada a la que carga los campos de una entidad
        Dim dtCampos As DataTable
        With GridEntidades
            ' When the row has no entity, no field dropdown is rebound and each keeps its previous
            ' list.
            If Length(.GetValue("Entidad")) > 0 Then
                'Tenemos que rellenar la grid de Campos Nombre del fichero 
                dtCampos = CargarCampos(.GetValue("Entidad"))

                If Not dtCampos Is Nothing Then
                    'Y le asociamos la lista de Campos
                    Call CargarDropCampos(dtCampos, "Campo1")

                    ' This is a cascade. With Campo1 and Campo2 filled and Campo3 empty, Campo1 to
                    ' Campo3 are bound and Campo4 and Campo5 keep their older binding.
                    If Length(.GetValue("Campo1")) > 0 Then
                        Call CargarDropCampos(dtCampos, "Campo2")
                        If Length(.GetValue("Campo2")) > 0 Then
                            Call CargarDropCampos(dtCampos, "Campo3")
                            If Length(.GetValue("Campo3")) > 0 Then
                                Call CargarDropCampos(dtCampos, "Campo4")
                                If Length(.GetValue("Campo4")) > 0 Then
                                    Call CargarDropCampos(dtCampos, "Campo5")
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The parent list is fetched again on each edit from the current row's IdPropiedad and
    ''' IdTipoDocumento, so it matches the row being edited.
    ''' </summary>
    Private Sub GridPropiedades_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridPropiedades.EditingCell
        'Cargamos la propiedad madre sólo de la propiedad actual
        Dim dtPropiedadMadre As DataTable
        With GridPropiedades
            dtPropiedadMadre = CargarPropMadre(.GetValue("IdPropiedad"), .GetValue("IdTipoDocumento"))

            ' With no table returned, the dropdown keeps whatever it was bound to before.
            If Not dtPropiedadMadre Is Nothing Then
                'Tenemos que rellenar la grid de Campos Nombre del fichero 
                CType(.Columns("IDPropiedadMadre").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtPropiedadMadre, String.Empty)
            End If
        End With
    End Sub

    Private Sub gridPropiedades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridPropiedades.Click
        Dim area As Janus.Windows.GridEX.GridArea
        Dim colSel As Janus.Windows.GridEX.GridEXColumn
        With GridPropiedades
            area = .HitTest()
            Dim sTipo As String
            ' Clicks outside a cell or the record selector are ignored.
            If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.RecordSelector Then
                colSel = .ColumnFromPoint()
                ' ColumnFromPoint can return Nothing, for example on the record selector, so the
                ' key is read only when a column was hit.
                If Not IsNothing(colSel) Then
                    sTipo = colSel.Key
                    Select Case sTipo
                        Case "Propiedad"
                            ' Closing an open GDPROP first makes it reopen with the new property
                            ' filter.
                            If ExpertisApp.IsFormOpen("GDPROP") Then
                                ExpertisApp.CloseForm("GDPROP")
                            End If
                            ExpertisApp.OpenForm("GDPROP", New NumberFilterItem("IDPropiedad", .GetValue("IDPropiedad")), Nothing, Nothing)
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' blnEdit becomes True only when the entity has fields and NomDoc1 holds a value, and it gates
    ''' editing of Predeterminado.
    ''' </summary>
    Private Sub gridEntidadesPred_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEntidadesPred.EditingCell
        'Y llamada a la que carga los campos de una entidad
        Dim dtCampos As DataTable
        Dim blnEdit As Boolean

        With GridEntidadesPred
            If Length(.GetValue("Entidad")) > 0 Then
                'Tenemos que rellenar la grid de Campos Nombre del fichero 
                dtCampos = CargarCampos(.GetValue("Entidad"))

                If Not dtCampos Is Nothing Then
                    'Le asociamos la lista de Campos
                    Call CargarDropCamposPred(dtCampos, "NomDoc1")

                    'Controlamos cuando hay que poner en modo edicion ciertas celdas
                    If Length(.GetValue("NomDoc1")) > 0 Then
                        Call CargarDropCamposPred(dtCampos, "NomDoc2")
                        blnEdit = True

                        If Length(.GetValue("NomDoc2")) > 0 Then
                            Call CargarDropCamposPred(dtCampos, "NomDoc3")
                        End If
                    End If
                End If
            End If

            'Tambien ponemos en modo edición en la celda de la variable
            If e.Column.Key = "Predeterminado" Then
                ' For example, if the entity is set but NomDoc1 is empty, editing Predeterminado
                ' is cancelled. Once set to Editable, the column's EditType stays that way for
                ' later rows, but the cancel still applies whenever blnEdit is False.
                If blnEdit Then
                    .Columns("Predeterminado").EditType = Janus.Windows.GridEX.EditType.Editable
                Else
                    e.Cancel = True
                End If
            End If
        End With
    End Sub

    Private Sub cmbUrlOrigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUrlOrigen.Click
        ' Using disposes the dialog, and on cancel the text box keeps its old value.
        Using opf As New OpenFileDialog
            If opf.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.TxtURLOrigen.Text = opf.FileName
            End If
        End Using
    End Sub

    Private Sub cmbUrlDestino_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUrlDestino.Click
        ' Only an OK result copies the chosen folder path, and the dialog is disposed afterwards.
        Using FB As New FolderBrowserDialog
            If FB.ShowDialog = DialogResult.OK Then
                Me.txtURLDestino.Text = FB.SelectedPath
            End If
        End Using
    End Sub
End Class
