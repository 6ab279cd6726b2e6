' Modal grid editor for the buyers of one client. The caller uses AbrirComprador, which binds the
' grid to the buyer entity and view, filters it on the client, gives new rows that client and
' shows the dialog. Load fills the civil-status and regime value lists. New rows get a running
' contract order. Accept saves and closes with OK. Option Compare Text makes string comparisons,
' including the column-key Select Case, case-insensitive.
Option Compare Text
Public Class FrmComprador
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        GridCompradores.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Relational

    End Sub

#End Region

    Public Overrides ReadOnly Property RequeryRecords() As Cyrinex.Expertis.Engine.RequeryMode
        Get
            Return Cyrinex.Expertis.Engine.RequeryMode.Data
        End Get
    End Property

    Private Sub FrmComprador_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
    End Sub

    ''' <summary>
    ''' The entity, view, default and filter must be set before ShowDialog, which blocks until the
    ''' form closes.
    ''' </summary>
    Public Sub AbrirComprador(ByVal IDCliente As String)
        With GridCompradores
            .EntityName = "ObraPromoClienteComprador"
            .ViewName = "vFrmMntoClienteCompradores"
            .Columns("IDCliente").DefaultValue = IDCliente
            Dim strFiltro As New Cyrinex.Expertis.Engine.Filter
            strFiltro.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDCliente", IDCliente))
            .Filter = strFiltro

            Me.ShowDialog()
        End With
    End Sub

    Private Sub LoadEnums()

        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("opccEstadoCivil", GridCompradores.Columns("EstadoCivil"))
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("opccRegimen", GridCompradores.Columns("Regimen"))

    End Sub

    Private Sub GridCompradores_RecordAdded(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridCompradores.AddingRecord
        With GridCompradores
            ' Only an empty OrdenContrato is filled. With RowCount 3 the new row gets 4.
            If Cyrinex.Expertis.Engine.Global.Length(.Value("OrdenContrato")) = 0 Then .Value("OrdenContrato") = .RowCount + 1
        End With
    End Sub

    Private Sub GridCompradores_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridCompradores.ColumnButtonClick
        With GridCompradores
            Select Case e.Column.Key
                Case "Email" 'Boton Mail
                    If Cyrinex.Expertis.Engine.Global.Length(.Value(e.Column.Key)) > 0 Then
                        ' El siguiente cambiará el cursor a Relojito
                        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                        ' Usamos ShellExecute para abrir el cliente de correo.
                        ClientesGeneral.ShellExecute(1, "open", "mailto:" & .Value(e.Column.Key), "0", "0", 1)
                        ' El siguiente cambiará el cursor a su estado normal.
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                    End If
            End Select
        End With
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' The data is saved before DialogResult is set, because setting it closes the modal form.
        UpdateData(True)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
