' Manages the route operations grid of the route types form. On load it reads the default time
' unit from the general parameters and fills the value lists of two enum columns. A click on an
' action column of a row opens a child form, passing that row's ids. When the grid gets focus,
' new-row defaults are set from the stored time unit. Option Compare Text makes the string
' comparisons here ignore case, including the column key matching on click.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class MntoTiposRuta

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Miembros"

    ''' <summary>
    ''' Default time unit read from the general parameters. When the grid gets focus, it becomes the
    ''' default of the three time unit columns. It stays zero until LoadERPData has run.
    ''' </summary>
    Private mintUDTiempo As Integer
#End Region

#Region "Loads"

    ''' <summary>
    ''' Both steps run once as the form loads, before the user can click or focus the grid.
    ''' </summary>
    Private Sub MntoTiposRuta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadERPData()
        Me.LoadEnums()

    End Sub

#End Region

#Region "Métodos de Carga"

    Private Sub LoadERPData()
        Dim objERPData As Cyrinex.Expertis.Business.General.Parametro
        objERPData = New Cyrinex.Expertis.Business.General.Parametro()
        Me.mintUDTiempo = objERPData.UdTiempoPred()
    End Sub

    Private Sub LoadEnums()
        ' The value lists let these two columns show enum names for their stored numbers. The
        ' column keys must match the grid layout.
        EnumData.PopulateValueList("enumtrTipoOperacion", Me.gridRutas.Columns("TipoOperacion"))
        EnumData.PopulateValueList("enumrControlProduccion", Me.gridRutas.Columns("ControlProduccion"))
    End Sub
#End Region

    Private Sub gridRutas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridRutas.Click
        With Me.gridRutas
            Dim objArea As Janus.Windows.GridEX.GridArea = .HitTest()
            ' Only a cell click counts, and every value is read from the current row, not from a
            ' row under the pointer.
            If objArea = Janus.Windows.GridEX.GridArea.Cell Then
                Dim objColumn As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(objColumn) Then
                    ' Because of Option Compare Text, a key such as "frmoficio" would also match
                    ' here.
                    Select Case objColumn.Key
                        Case "FrmOperacion"
                            ' Only type 1 (external) and type 0 (internal) open a form. Any other
                            ' value does nothing.
                            Select Case CInt(.GetValue("TipoOperacion"))
                                Case 1 ' Externa
                                    ' The external operation form is opened through its own
                                    ' AccionAbrirVentana rather than ShowDialog. It gets
                                    ' Actualizar set to False but MBlnActualizar set to True.
                                    Dim objFormE As New FrmOperacionExterna
                                    objFormE.Actualizar = False
                                    objFormE.MBlnAlternativa = False
                                    objFormE.IDOperacion = .GetValue("IdOperacion")
                                    ' Appending String.Empty turns a Nothing description into an
                                    ' empty string.
                                    objFormE.DescOperacion = .GetValue("DescOperacion") & String.Empty
                                    objFormE.IDCentro = .GetValue("IDCentro")
                                    objFormE.IDRutaOp = .GetValue("IDRutaOp")
                                    objFormE.MBlnActualizar = True
                                    objFormE.AccionAbrirVentana()
                                Case 0 ' Interna
                                    ' The internal operation form is shown modally and disposed
                                    ' once it closes. No article is passed, so it works from the
                                    ' row's centre and route operation.
                                    Dim objForm As New FrmOperacionInterna
                                    objForm.MBlnAlternativa = False
                                    objForm.IDArticulo = Nothing
                                    objForm.IDCentro = .GetValue("IDCentro")
                                    objForm.DescCentro = .GetValue("DescCentro") & String.Empty
                                    objForm.IDRutaOp = .GetValue("IDRutaOp")
                                    objForm.MBlnActualizar = True
                                    objForm.ShowDialog()
                                    objForm.Dispose()
                            End Select
                        Case "FrmUtillaje"
                            ' The tooling form and the trade form are both given the operation and
                            ' route operation ids, set as editable, and prepared through LoadMain.
                            Dim objForm As New frmRutaUtillaje
                            objForm.Alternativo = False
                            objForm.IDOperacion = .GetValue("IDOperacion")
                            objForm.DescOperacion = .GetValue("DescOperacion") & String.Empty
                            objForm.SoloLectura = False
                            objForm.IDRutaOp = .GetValue("IDRutaOp")
                            objForm.LoadMain()
                        Case "FrmOficio"
                            Dim objForm As New frmRutaOficio
                            objForm.IDOperacion = .GetValue("IDOperacion")
                            objForm.DescOperacion = .GetValue("DescOperacion") & String.Empty
                            objForm.SoloLectura = False
                            objForm.IDRutaOp = .GetValue("IDRutaOp")
                            objForm.LoadMain()
                        Case "FrmParametro"
                            ' The parameter form is shown modally with only the two ids, then
                            ' disposed.
                            Dim objForm As New frmRutaParametro
                            objForm.IDRutaOp = .GetValue("IDRutaOp")
                            objForm.IDOperacion = .GetValue("IdOperacion")
                            objForm.ShowDialog()
                            objForm.Dispose()
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' These defaults are reapplied on every focus. A new row therefore gets CPSiempre control,
    ''' factor 1, internal type, and the parameter time unit for preparation, execution and general
    ''' time.
    ''' </summary>
    Private Sub gridRutas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridRutas.GotFocus

        With Me.gridRutas
            .Columns("ControlProduccion").DefaultValue = enumrControlProduccion.CPSiempre
            .Columns("FactorProduccion").DefaultValue = 1
            .Columns("TipoOperacion").DefaultValue = enumtrTipoOperacion.Interna
            .Columns("UdTiempoPrep").DefaultValue = Me.mintUDTiempo
            .Columns("UdTiempoEjec").DefaultValue = Me.mintUDTiempo
            .Columns("UdTiempo").DefaultValue = Me.mintUDTiempo
        End With
    End Sub
End Class
