Option Compare Text

''' <summary>
''' The rates a VAT type had before (entity HistoricoTipoIva), shown from the VAT types screen
''' (MntoTipoIva): its action "Abrir Histórico Tipos de IVA", and the question asked when a rate of
''' a type is changed. In the second case the caller gives the rates in force until now (Factor,
''' IVARE, IVAIntrastat, IVASinRepercutir) and the dialog proposes a new history row with them,
''' ending today; the user gives the date they started from and saves it.
''' </summary>
Public Class FrmHistoricoTiposIVA

    Private mstrIDTipoIVA As String
    Private mstrDescTipoIVA As String
    Private mdblFactor As Double
    Private mdblIVARE As Double
    Private mdblIVAIntrastat As Double
    Private mdblIVASinRepercutir As Double
    Private mblnNuevoRegistro As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>The VAT type whose history is shown (the grid is limited to it).</summary>
    Public Property IDTipoIVA() As String
        Get
            Return mstrIDTipoIVA
        End Get
        Set(ByVal value As String)
            mstrIDTipoIVA = value
            Me.FilterCriteria = New StringFilterItem("IDTipoIva", FilterOperator.Equal, value)
        End Set
    End Property

    Public Property DescTipoIVA() As String
        Get
            Return mstrDescTipoIVA
        End Get
        Set(ByVal value As String)
            mstrDescTipoIVA = value
        End Set
    End Property

    Public Property Factor() As Double
        Get
            Return mdblFactor
        End Get
        Set(ByVal value As Double)
            mdblFactor = value
            mblnNuevoRegistro = True
        End Set
    End Property

    Public Property IVARE() As Double
        Get
            Return mdblIVARE
        End Get
        Set(ByVal value As Double)
            mdblIVARE = value
            mblnNuevoRegistro = True
        End Set
    End Property

    Public Property IVAIntrastat() As Double
        Get
            Return mdblIVAIntrastat
        End Get
        Set(ByVal value As Double)
            mdblIVAIntrastat = value
            mblnNuevoRegistro = True
        End Set
    End Property

    Public Property IVASinRepercutir() As Double
        Get
            Return mdblIVASinRepercutir
        End Get
        Set(ByVal value As Double)
            mdblIVASinRepercutir = value
            mblnNuevoRegistro = True
        End Set
    End Property

    Private Sub FrmHistoricoTiposIVA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        Me.Text = ExpertisApp.Traslate("Histórico de Tipos de IVA") & ": " & mstrIDTipoIVA & " - " & mstrDescTipoIVA
        Me.Grid.Columns("IDTipoIva").DefaultValue = mstrIDTipoIVA
        If mblnNuevoRegistro Then
            ' The rates in force until today, for the user to give the date they started from.
            Dim dt As DataTable = DirectCast(Me.Grid.DataSource, DataTable)
            Dim dr As DataRow = dt.NewRow()
            dr("IDTipoIva") = mstrIDTipoIVA
            dr("FechaHasta") = Date.Today
            dr("Factor") = mdblFactor
            dr("IVARE") = mdblIVARE
            dr("IVAIntrastat") = mdblIVAIntrastat
            dr("IVASinRepercutir") = mdblIVASinRepercutir
            dt.Rows.Add(dr)
        End If
    End Sub

End Class
