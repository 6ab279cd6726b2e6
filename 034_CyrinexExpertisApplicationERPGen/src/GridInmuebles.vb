' Maintains rows in an editable grid whose sixteen address columns are edited together in a
' separate dialog instead of cell by cell. On load, the Situacion column gets a dropdown of
' enumeration values and a default for new rows. Clicking a DatosDirec cell reads the current
' row's address columns into a DataDirec, opens frmDatosDirecInmuebles with that value and the
' DtLongitudes table, and on OK writes the returned fields back through PonerDatos. Editing the
' IDInmueble cell is blocked unless the grid's current row position is -1. Option Compare Text
' makes the string tests here case-insensitive.
Option Compare Text

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Ficheros.InmueblesCabecera
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class GridInmuebles
    Inherits GridMnto

    ''' <summary>
    ''' Handed unchanged to the address dialog as its Longitudes each time it opens.
    ''' </summary>
    Private DtLongitudes As DataTable

#Region " Métodos Windows Form Designer "

    Private Sub GridInmuebles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub LoadData()
        ' The dropdown shows the rows returned by EnumData.EnumView for enumSituacionInmuebleCab.
        DirectCast(Grid.Columns("Situacion").DropDown, GridEX).SetDataBinding(EnumData.EnumView("enumSituacionInmuebleCab"), Nothing)
        ' New rows start in the Alta state unless the user picks another value.
        Grid.Columns("Situacion").DefaultValue = EnumSituacionInmuebleCab.Alta
    End Sub

#End Region

    ''' <summary>
    ''' Writes each field of the dialog's result into the grid's current row, the reverse of the
    ''' reads in Grid_Click. The column keys must match those reads, except that NombreVia is filled
    ''' from NombreViaPublica.
    ''' </summary>
    Private Sub PonerDatos(ByVal StData As DataDirec)
        DirectCast(Grid, GridEX).SetValue("TipoVia", StData.TipoVia)
        DirectCast(Grid, GridEX).SetValue("NombreVia", StData.NombreViaPublica)
        DirectCast(Grid, GridEX).SetValue("TipoEnumeracion", StData.TipoEnumeracion)
        DirectCast(Grid, GridEX).SetValue("NumeroCasa", StData.NumeroCasa)
        DirectCast(Grid, GridEX).SetValue("CalificadorNumero", StData.CalificadorNumero)
        DirectCast(Grid, GridEX).SetValue("Bloque", StData.Bloque)
        DirectCast(Grid, GridEX).SetValue("Portal", StData.Portal)
        DirectCast(Grid, GridEX).SetValue("Escalera", StData.Escalera)
        DirectCast(Grid, GridEX).SetValue("PlantaPiso", StData.PlantaPiso)
        DirectCast(Grid, GridEX).SetValue("Puerta", StData.Puerta)
        DirectCast(Grid, GridEX).SetValue("Complemento", StData.Complemento)
        DirectCast(Grid, GridEX).SetValue("LocalidadPoblacion", StData.LocalidadPoblacion)
        DirectCast(Grid, GridEX).SetValue("Municipio", StData.Municipio)
        DirectCast(Grid, GridEX).SetValue("CodigoMunicipio", StData.CodigoMunicipio)
        DirectCast(Grid, GridEX).SetValue("CodigoProvincia", StData.CodigoProvincia)
        DirectCast(Grid, GridEX).SetValue("CodigoPostal", StData.CodigoPostal)
    End Sub

#Region "EVENTOS FORMULARIO"
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' The key can be typed only while the row position is -1. On any other row, editing
        ' IDInmueble is cancelled. Under Option Compare Text, a key of "idinmueble" would also
        ' match.
        If DirectCast(Grid, GridEX).Row <> -1 AndAlso e.Column.Key = "IDInmueble" Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim Col As GridEXColumn
        Dim StrDatos As DataDirec
        Dim Frm As frmDatosDirecInmuebles
        Dim strNombreColumna As String

        ' This is the column under the mouse pointer, so clicks outside any column do nothing.
        Col = DirectCast(Grid, GridEX).ColumnFromPoint
        If Col IsNot Nothing Then
            ' Only clicks on a cell or row area go on, so header and other grid areas are ignored.
            Select Case DirectCast(Grid, GridEX).HitTest
                Case GridArea.Cells, GridArea.Row
                    strNombreColumna = Col.Key
                    Select Case strNombreColumna.ToUpper
                        Case "DATOSDIREC".ToUpper
                            ' Nz replaces empty cell values with String.Empty before CStr, so the
                            ' dialog always receives sixteen strings.
                            StrDatos = New DataDirec(CStr(Nz(DirectCast(Grid, GridEX).GetValue("TipoVia"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("NombreVia"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("TipoEnumeracion"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("NumeroCasa"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("CalificadorNumero"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("Bloque"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("Portal"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("Escalera"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("PlantaPiso"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("Puerta"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("Complemento"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("LocalidadPoblacion"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("Municipio"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("CodigoMunicipio"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("CodigoProvincia"), String.Empty)), _
                                                     CStr(Nz(DirectCast(Grid, GridEX).GetValue("CodigoPostal"), String.Empty)))
                            Frm = New frmDatosDirecInmuebles
                            Frm.DatosDireccion = StrDatos
                            Frm.Longitudes = DtLongitudes
                            ' The grid is changed only when the dialog returns OK; Cancel leaves
                            ' the row as it was.
                            If Frm.ShowDialog() = DialogResult.OK Then
                                PonerDatos(Frm.DatosDireccion)
                            End If
                            ' The dialog is disposed after either result, once its data has been
                            ' read.
                            Frm.Dispose()
                        Case Else
                    End Select

            End Select
        End If

    End Sub

#End Region

End Class
