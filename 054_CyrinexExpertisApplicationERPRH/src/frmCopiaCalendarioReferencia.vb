' Dialog that gathers filters for copying a reference calendar: an operator range, trade,
' category, company and section, all read back by the caller through properties. The caller sets
' the year and calendar id before showing it. Load copies them into read-out text boxes. Accept
' closes the dialog with OK only when an operator bound, trade or category is filled in.
#Region " Importaciones "
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.Structures
#End Region
Public Class frmCopiaCalendarioReferencia
  Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Propiedades "
  Public Property OperarioDesde() As String
    Get
      Return Me.advOperarioDesde.Text
    End Get
    Set(ByVal Value As String)
      Me.advOperarioDesde.Text = Value
    End Set
  End Property
  Public Property OperarioHasta() As String
    Get
      Return Me.advOperarioHasta.Text
    End Get
    Set(ByVal Value As String)
      Me.advOperarioHasta.Text = Value
    End Set
  End Property
  Public ReadOnly Property Oficio() As String
    Get
      Return cbxIDOficio.Value
    End Get
  End Property
  Public ReadOnly Property Categoria() As String
    Get
      Return cbxIDCategoria.Value
    End Get
  End Property
  Public ReadOnly Property Empresa() As String
    Get
      Return advIDEmpresa.Text
    End Get
  End Property
  Public ReadOnly Property Seccion() As String
    Get
      Return advIDSeccion.Text
    End Get
  End Property
  ''' <summary>
  ''' Stored only until Load puts it in the year text box.
  ''' </summary>
  Public WriteOnly Property AñoCalendario() As Integer
    Set(ByVal Value As Integer)
      mAño = Value
    End Set
  End Property
  ''' <summary>
  ''' The setter stores into a field that only Load shows, while the getter reads the text box, so a
  ''' value set after Load is not displayed.
  ''' </summary>
  Public Property CalendarioRef() As String
    Get
      Return Me.txtIDCalendario.Text
    End Get
    Set(ByVal Value As String)
      Me.mIDCalendario = Value
    End Set
  End Property
#End Region

#Region " Constructor "
  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()

    'Agregar cualquier inicialización después de la llamada a InitializeComponent()

  End Sub
#End Region

#Region "Declaraciones"
  Private mIDCalendario As String
  Private mAño As Integer
#End Region

#Region "Eventos de la Forma"
  Private Sub FrmCopiaCalendarioOperario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.txtAñoCalendario.Text = mAño
    Me.txtIDCalendario.Text = mIDCalendario
  End Sub
  Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
    ' Resetting first keeps the modal dialog open when validation fails.
    Me.DialogResult = DialogResult.None
    ' Company and section alone do not satisfy this check, and either operator bound is enough.
    If _
    (Length(advOperarioDesde.Text) > 0 OrElse Length(advOperarioHasta.Text) > 0) _
    OrElse (Length(cbxIDOficio.Value) > 0) _
    OrElse (Length(cbxIDCategoria.Value) > 0) _
    Then
      Me.DialogResult = DialogResult.OK
    Else
      ExpertisApp.GenerateMessage("Debe establecer algún parámetro para copiar el calendario.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End If
  End Sub
#End Region
End Class
