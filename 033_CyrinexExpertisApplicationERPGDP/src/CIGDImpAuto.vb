' Imports the files marked in the embedded panel's file table as managed documents. Running the
' search reads the chosen directory into that table. The toolbar action first checks that every
' marked row has a document type. It then packs the file table and the property table into a
' DataSet and passes it to ImportarFicheros. For each marked file, ImportarFicheros creates a
' master document record, relates it to its entity, attaches the file's property rows and copies
' the file to the folder resolved from its document type.
Imports Cyrinex.Expertis.Business.GD.DcmMaestroDocumento
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Application.ERP.GDProgramas.ModGDProgramas
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class CIGDImpAuto

    ''' <summary>
    ''' External entity name and key table received through the form parameters.
    ''' </summary>
    Dim mstrEntidadExterna As String
    Dim mdtPK As DataTable

#Region "Inicializacion"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub CISearchDocu_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            Me.LoadToolbarActions()
            Me.LoadFormParams()
        End If
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Importar Documentos", New ActionProcedure(AddressOf ImportarDocumentos))
    End Sub

    ''' <summary>
    ''' Reads the "Entidad" and "dtPK" entries when Params is set; without parameters both fields
    ''' stay Nothing.
    ''' </summary>
    Private Sub LoadFormParams()
        If Not IsNothing(Me.Params) Then
            Dim hs As Hashtable = Me.Params
            Me.mstrEntidadExterna = hs("Entidad")
            Me.mdtPK = hs("dtPK")
        End If
    End Sub

#End Region

#Region "Importacion de Documentos"

    Private Sub ImportarDocumentos()
        ' Nothing happens when no directory has been read yet or when the read found no files.
        If Not (Me.UsrPanelPpal1.dtFicheros Is Nothing) AndAlso Me.UsrPanelPpal1.dtFicheros.Rows.Count > 0 Then
            ' A single marked row with a null or empty type blocks the whole import, because its
            ' destination folder comes from the type; for example, three marked files with one
            ' lacking a type import nothing.
            Dim drNoIdTipo As DataRow() = Me.UsrPanelPpal1.dtFicheros.Select("Marca=True AND (IDTipoDocumento IS NULL OR IDTipoDocumento='')")
            If drNoIdTipo.Length > 0 Then
                ExpertisApp.GenerateMessage("No pueden importar documentos que no tengan definido un tipo de documento ya que no se puede determinar la dirección de destino.")
            Else
                ' Pending grid edits are committed on both tables before they are handed over.
                Me.UsrPanelPpal1.dtFicheros.AcceptChanges()
                Me.UsrPanelPpal1.dtPropiedadesFicheros.AcceptChanges()
                Dim ds As New DataSet
                ' Table order matters: ImportarFicheros reads files from index 0 and properties
                ' from index 1.
                ds.Tables.Add(Me.UsrPanelPpal1.dtFicheros)
                ds.Tables.Add(Me.UsrPanelPpal1.dtPropiedadesFicheros)

                Dim iResultado As Integer = Me.ImportarFicheros(ds)
                ' The success message appears only when ImportarFicheros returns -1; on an
                ' exception it has already shown the error text and returned 1.
                If iResultado <> -1 Then
                Else
                    ExpertisApp.GenerateMessage("Traspaso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' Detaching the tables leaves them free for the next import, since a DataTable can
                ' belong to only one DataSet at a time and they are added again each run.
                While ds.Tables.Count > 0
                    ds.Tables.Remove(ds.Tables(0))
                End While
                ds.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 when the loop completes and 1 after an exception; in both cases the tables are
    ''' detached from the DataSet and the DataSet is disposed.
    ''' </summary>
    Public Function ImportarFicheros(ByVal ds As DataSet) As Integer
        Dim dr As DataRow()
        dr = ds.Tables(0).Select("Marca='True'")
        Try
            ' Clones copy only the schema, giving buffers that are refilled for each file.
            Dim dtFichero As DataTable = ds.Tables(0).Clone
            Dim dtPropiedades As DataTable = ds.Tables(1).Clone
            Dim drFile As DataRow

            For Each drFile In dr
                ' Cleared on each pass so each task receives exactly the current file's row.
                dtFichero.Clear()
                dtFichero.Rows.Add(drFile.ItemArray)
                ' The new master document id feeds both the entity relation and the property step.
                Dim idDoc As Integer = ExpertisApp.ExecuteTask(Of DataTable, Integer)(AddressOf DcmMaestroDocumento.CrearRegMaestroDocumento, dtFichero)
                Dim drPV As DataRow()
                Dim oDataCrearRelacion As New DcmMaestroDocumento.DataCrearRelacion()
                oDataCrearRelacion.dtFichero = dtFichero
                oDataCrearRelacion.IDDoc = idDoc
                Dim IDDocumento As Integer = ExpertisApp.ExecuteTask(Of DcmMaestroDocumento.DataCrearRelacion, Integer)(AddressOf DcmMaestroDocumento.CrearRelacionEntidad, oDataCrearRelacion)
                ' Properties and the server copy run only when CrearRelacionEntidad returns -1.
                If IDDocumento <> -1 Then
                Else
                    ' Property rows are matched by the file row's IdDocumento as text; for
                    ' example, 7 gives the filter IdDocumento='7'.
                    drPV = ds.Tables(1).Select("IdDocumento='" & drFile("IdDocumento") & "'")
                    dtPropiedades.Clear()
                    For Each drprop As DataRow In drPV
                        dtPropiedades.Rows.Add(drprop.ItemArray)
                    Next
                    Dim oDataAddComun As New DcmMaestroDocumento.DataAddComun
                    oDataAddComun.IDDocumento = idDoc
                    oDataAddComun.IDTipoDocumento = drFile("IDTipoDocumento")
                    oDataAddComun.DtPK = dtPropiedades
                    oDataAddComun.Entidad = drFile("Entidad")
                    ExpertisApp.ExecuteTask(Of DcmMaestroDocumento.DataAddComun)(AddressOf DcmMaestroDocumento.AddPropiedadesDocumento, oDataAddComun)
                    CrearDocumentoServidor(drFile, dtPropiedades)
                End If

            Next
            While ds.Tables.Count > 0
                ds.Tables.Remove(ds.Tables(0))
            End While
            ds.Dispose()
            Return -1
        Catch ex As Exception
            While ds.Tables.Count > 0
                ds.Tables.Remove(ds.Tables(0))
            End While
            ds.Dispose()
            ExpertisApp.GenerateMessage(ex.Message)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Returns the Cancel flag set by AddDocumentoServidor; the form's data is refreshed only when
    ''' the copy was not cancelled.
    ''' </summary>
    Private Function CrearDocumentoServidor(ByVal dr As DataRow, ByVal dtPropiedades As DataTable) As Boolean
        Dim oInfoAddDocServ As New ModGDProgramas.infoAddDocumentoServidor()
        oInfoAddDocServ.URL = dr("Fichero")
        ' The panel resolves the destination folder from the row's document type, which
        ' ImportarDocumentos made mandatory.
        oInfoAddDocServ.URLDestino = Me.UsrPanelPpal1.ObtenerURLDestino(dr("IDTipoDocumento"))
        oInfoAddDocServ.DescDocumento = dr("NDocumento")
        oInfoAddDocServ.dtPropiedades = dtPropiedades
        oInfoAddDocServ.NombreComoDesc = False
        oInfoAddDocServ.SoloLectura = False
        oInfoAddDocServ.esMasivo = True
        ModGDProgramas.AddDocumentoServidor(oInfoAddDocServ)
        If oInfoAddDocServ.Cancel = False Then
            Me.UpdateData(True)
        End If
        Return oInfoAddDocServ.Cancel
    End Function

#End Region

#Region "Eventos"

    Private Sub CISearchDocu_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Reading files needs both a directory and a default document type; otherwise only an
        ' informational message is shown.
        If Length(Me.UsrPanelPpal1.txtDir.Text) > 0 AndAlso Length(Me.UsrPanelPpal1.AdvIDTipoDocumento.Text) > 0 Then
            Me.UsrPanelPpal1.LeerFicheros(Me.UsrPanelPpal1.txtDir.Text)
        Else
            ExpertisApp.GenerateMessage("Hay que seleccionar un Directorio de lectura y un tipo de documento por defecto para poder llevar a cabo la importación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub CISearchDocu_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        Dim idxTab As Integer = Me.UsrPanelPpal1.TabFiltros.SelectedTab.Index
        ' Only the first filter tab is reset; the other tabs keep their values.
        If idxTab = 0 Then
            Me.UsrPanelPpal1.cbEntidad.Value = Nothing
            Me.UsrPanelPpal1.AdvIDTipoDocumento.Value = Nothing
            Me.UsrPanelPpal1.ulDescTipoDocumento.Text = Nothing
            Me.UsrPanelPpal1.txtDir.Text = Nothing
            Me.UsrPanelPpal1.cbSubDir.Text = Nothing
        End If
    End Sub

#End Region

End Class
