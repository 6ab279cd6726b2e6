' Shows an editable grid of the check rows for one audit line and one check type, and offers an
' opening for editing each row's "Diferencias" text. The caller sets IDLineaAuditoria and
' IDTipoChequeo (and optionally the procedure ID and description), then calls
' AbrirFrmProcedimientoChequeo, which loads the rows and shows the form modally. Accept runs
' UpdateData before closing, while Cancel only closes. ObtenerSumaPuntos uses the same two keys to
' fill SumaPuntos through a business task. Option Compare Text makes the column-key and search-key
' comparisons below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX

Public Class frmProcedimientoChequeo

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "
    ''' <summary>
    ''' Together with MIntIDLineaAuditoria, this is the key pair used for the data filter, the
    ''' new-row defaults, the search filter and the points sum.
    ''' </summary>
    Private MIntTipoChequeo As Integer
    Private MIntIDLineaAuditoria As Integer
    Private StrIDProcedimiento As String
    Private StrDescProcedimiento As String
    ''' <summary>
    ''' Holds a result only after ObtenerSumaPuntos has run; until then it keeps whatever value was
    ''' last set.
    ''' </summary>
    Private IntSumaPuntos As Integer

    Public Property IDTipoChequeo() As Integer
        Get
            Return MIntTipoChequeo
        End Get
        Set(ByVal Value As Integer)
            MIntTipoChequeo = Value
        End Set
    End Property

    Public Property IDLineaAuditoria() As Integer
        Get
            Return MIntIDLineaAuditoria
        End Get
        Set(ByVal Value As Integer)
            MIntIDLineaAuditoria = Value
        End Set
    End Property

    Public Property IDProcedimiento() As String
        Get
            Return StrIDProcedimiento
        End Get
        Set(ByVal Value As String)
            StrIDProcedimiento = Value
        End Set
    End Property

    Public Property DescProcedimiento() As String
        Get
            Return StrDescProcedimiento
        End Get
        Set(ByVal Value As String)
            StrDescProcedimiento = Value
        End Set
    End Property

    Public Property SumaPuntos() As Integer
        Get
            Return IntSumaPuntos
        End Get
        Set(ByVal Value As Integer)
            IntSumaPuntos = Value
        End Set
    End Property
#End Region

#Region " Private & Public Methods "

    Public Function AbrirFrmProcedimientoChequeo() As DialogResult
        ' The text boxes keep their current text when the procedure values are empty.
        If Length(StrIDProcedimiento) > 0 Then
            TxtProcedimiento.Text = StrIDProcedimiento
        End If

        If Length(DescProcedimiento) > 0 Then
            TxtDescProcedimiento.Text = StrDescProcedimiento
        End If

        FiltrarAPChequeo()
        ' New grid rows take the dialog's own audit line and check type, so they match the filter
        ' the rows were loaded with; Puntos starts at 0.
        Me.GridChequeo.Columns("IDLineaAuditoria").DefaultValue = Me.MIntIDLineaAuditoria
        Me.GridChequeo.Columns("TipoChequeo").DefaultValue = Me.MIntTipoChequeo
        Me.GridChequeo.Columns("Puntos").DefaultValue = 0
        Return Me.ShowDialog()
    End Function

    Private Sub FiltrarAPChequeo()
        Dim BEDatosChequeos As New Cyrinex.Expertis.Engine.BE.DataEngine
        Dim DTChequeos As DataTable
        Dim myFilter As Cyrinex.Expertis.Engine.Filter
        myFilter = New Cyrinex.Expertis.Engine.Filter

        myFilter.Add("IDLineaAuditoria", FilterOperator.Equal, MIntIDLineaAuditoria)
        myFilter.Add("TipoChequeo", FilterOperator.Equal, MIntTipoChequeo)

        DTChequeos = BEDatosChequeos.Filter("vfrmAuditoriaProcedimientoChequeo", myFilter)

        Me.GridChequeo.DataSource = DTChequeos

    End Sub

    ''' <summary>
    ''' Both keys must be set before calling; the result is only stored, not returned, and is read
    ''' back through SumaPuntos.
    ''' </summary>
    Public Sub ObtenerSumaPuntos()
        Dim infoResultados As New Cyrinex.Expertis.Business.Calidad.AuditoriaProcedChequeos.infoAuditoriaDatos
        infoResultados.IDLineaAuditoria = Me.MIntIDLineaAuditoria
        infoResultados.TipoChequeo = Me.MIntTipoChequeo

        IntSumaPuntos = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Calidad.AuditoriaProcedChequeos.infoAuditoriaDatos, Integer)( _
                    AddressOf Cyrinex.Expertis.Business.Calidad.AuditoriaProcedChequeos.SumaPuntos, infoResultados)

    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Me.Close()
    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' Cancel skips this call, so its grid edits are not passed on.
        Me.UpdateData(True)
        Me.Close()
    End Sub

    Private Sub GridChequeo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridChequeo.Click
        With Me.GridChequeo
            ' Clicks on headers or empty grid space are ignored; only a cell in the
            ' IconoDiferencias column opens the text editor.
            Dim area As GridArea = .HitTest
            If area = GridArea.Cell Then
                Dim column As GridEXColumn = .ColumnFromPoint
                If Not IsNothing(column) Then
                    Dim strColumnKey As String = column.Key
                    If strColumnKey = "IconoDiferencias" Then
                        Dim formulario As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                        formulario.SoloLectura = False
                        ' The value is read from the current row, which is the clicked one.
                        ' Concatenating String.Empty turns a null value into an empty string.
                        formulario.Texto = .GetValue("Diferencias") & String.Empty

                        ' The row keeps its old text unless the editor returns OK.
                        If formulario.ShowDialog() = DialogResult.OK Then
                            .SetValue("Diferencias", formulario.Texto & String.Empty)
                        End If
                    End If
                End If
            End If
        End With

    End Sub

    Private Sub GridChequeo_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridChequeo.AdvSearchSetPredefinedFilter
        ' An advanced search on IDChequeo only offers checks of this dialog's check type.
        If e.Key = "IDChequeo" Then
            e.Filter.Add("TipoChequeo", FilterOperator.Equal, Me.IDTipoChequeo)
        End If
    End Sub
#End Region

End Class
