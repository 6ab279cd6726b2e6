' Wraps one operation row from a DataTable as a schedulable item whose start, end and label come
' from that row's columns. The row is kept in mRw, and the properties read and write its columns
' directly, so a change to Estado lands in the row itself. The row-only constructor takes its
' dates from the FechaInicio and FechaFin columns before delegating.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Visor
Imports Cyrinex.Expertis.Business.Root

Public Class OPItem
  Inherits MyItem
  ''' <summary>
  ''' Column names used to index the wrapped row; they are Shared and writable, so changing one
  ''' affects every instance.
  ''' </summary>
  Public Shared colIDOrdenRuta As String = "IDOrdenRuta"
  Public Shared colNOrden As String = "NOrden"
  Public Shared colIDOrden As String = "IDOrden"
  Public Shared colQBuena As String = "QBuena"
  Public Shared colFechaInicio As String = "FechaInicio"
  Public Shared colFechaFin As String = "FechaFin"
  Public Shared colOFOrigen As String = "OFOrigen"
  Public Shared colEstadoOF As String = "EstadoOF"
  Public Shared colEstado As String = "Estado"


  Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Text As String)
    MyBase.New(StartDate, EndDate, Text)
  End Sub
  Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Color As Color, ByVal Text As String)
    MyBase.New(StartDate, EndDate, Color, Text)
  End Sub

  Public Sub New(ByVal rwOP As DataRow)
    Me.New(CType(rwOP(colFechaInicio), Date), CType(rwOP(colFechaFin), Date), rwOP)
  End Sub

  Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal rwOP As DataRow)
    ' The label joins order number and sequence with a slash, e.g. NOrden 1200 and Secuencia 3
    ' give "1200/3".
    Me.New(StartDate, EndDate, CStr(rwOP(colNOrden) & "/" & rwOP(colSecuencia)))
    ' mRw must be set here, since the checks below and Estado all read it.
    mRw = rwOP

    ' With no good quantity yet, the shadow end is the start plus the setup time, converted to
    ' seconds according to its unit column.
    If mRw(colQBuena) = 0 Then
      ShadowEndDate = Me.StartDate.AddSeconds( _
                        OP.ConvertASegundos(CType(mRw(colTiempoPrep), Double), CType(mRw(colUdTiempoPrep), enumorTiempo)) _
                      )
    End If

    ' Finished operations get AlphaPercentage 100 and a black forward-diagonal hatch.
    If Me.Estado = enumofEstado.Finalizada Then
      Me.AlphaPercentage = 100
      Me.ItemStyle = New ItemStyle(Color.Black, Drawing2D.HatchStyle.ForwardDiagonal)
    End If
  End Sub


  Public Overrides ReadOnly Property ToolTipText() As String
    Get
      Dim strAux As String
      ' "Locked" is appended as the tooltip's last line only when the item is locked.
      If Me.Locked Then
        strAux = "Locked"
      Else
        strAux = String.Empty
      End If

      Return "Of/Op : " & mRw(colNOrden) & "/" & mRw(colSecuencia) & ControlChars.CrLf & _
            "Art : " & mRw(colIDArticulo) & ControlChars.CrLf & _
            "Estado : " & System.Enum.GetName(GetType(enumofEstado), mRw(colEstado)) & ControlChars.CrLf & _
            "Q. Fabricar : " & CType(mRw(colQFabricar), Double) & ControlChars.CrLf & _
            "Q. Iniciada : " & CType(mRw(colQBuena), Double) & ControlChars.CrLf & _
            "Inicio : " & Me.StartDate & ControlChars.CrLf & _
            "Fin : " & Me.EndDate & ControlChars.CrLf & _
            strAux
    End Get
  End Property

  Public Overrides Property Estado() As enumofEstado
    Get
      Return CType(mRw(colEstado), enumofEstado)
    End Get
    Set(ByVal Value As enumofEstado)
      ' The value goes straight into the row, so anything sharing this DataRow sees the new state.
      mRw(colEstado) = Value
    End Set
  End Property

  Public ReadOnly Property IDOrden() As Integer
    Get
      Return CType(mRw(colIDOrden), Integer)
    End Get
  End Property

  Public ReadOnly Property IDOrdenRuta() As Integer
    Get
      Return CType(mRw(colIDOrdenRuta), Integer)
    End Get
  End Property

End Class
