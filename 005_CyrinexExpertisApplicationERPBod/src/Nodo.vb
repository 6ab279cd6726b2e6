' Models a tree of nodes for a level-based layout: each Nodo keeps its children in an array, a
' depth (Nivel) kept greater than its parent's, a row slot (LevelIndex) assigned by Organizar, and
' display data such as a random translucent colour and tags. Identity for de-duplication is the
' private ID, and text comparisons are case-insensitive under Option Compare Text. PaintPanel is a
' double-buffered panel with public scrollbar flags.
Option Compare Text

Friend Class Nodo
    Implements IComparable
    Private mID As Integer
    Public Text As String
    Public Nodos() As Nodo = New Nodo() {}
    Private mNivel As Integer = 0
    Friend Rect As Rectangle
    Friend Color As Color
    Public Visible As Boolean = True
    Public Row As DataRow
    Friend LevelIndex As Integer = Int32.MinValue
    Public Quantity As Double
    Public Tags() As String = New String() {}
    Sub Add(ByVal nd As Nodo)
        ' The child is pushed below the parent before the duplicate check, so even a child already
        ' present by ID gets its level raised.
        If nd.Nivel <= Nivel Then
            nd.Nivel = Nivel + 1
        End If
        For a As Integer = 0 To Nodos.Length - 1
            If Nodos(a).mID = nd.mID Then
                Exit Sub
            End If
        Next
        ReDim Preserve Nodos(Nodos.Length)
        Nodos(Nodos.Length - 1) = nd
    End Sub
    Property Nivel() As Integer
        Get
            Return mNivel
        End Get
        Set(ByVal Value As Integer)
            ' Only children at exactly the new level move down, and the change cascades: set a
            ' parent to 2 and a child at 2 becomes 3, its child at 3 becomes 4; a child at 1 keeps
            ' 1.
            mNivel = Value
            For f As Integer = 0 To Nodos.Length - 1
                If Nodos(f).Nivel = mNivel Then Nodos(f).Nivel = mNivel + 1
            Next
        End Set
    End Property

    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        Return mNivel.CompareTo(CType(obj, Nodo).Nivel)
    End Function
    Sub New(ByVal ID As Integer, ByVal Text As String)
        mID = ID
        Me.Text = Text

        ' Random RGB with alpha forced to 125; Rnd gives the same sequence on each run unless
        ' Randomize has been called.
        Color = [Color].FromArgb(125, [Color].FromArgb(CInt(2147483647 * Rnd())))
    End Sub
    Sub OrderChilds()
        ' Children that have more children of their own come first.
        Array.Sort(Nodos, New ChildsComparer)
    End Sub
    Sub AddTag(ByVal Tag As String)
        For Each Find As String In Tags
            If Tag = Find Then Exit Sub
        Next
        ReDim Preserve Tags(Tags.Length)
        Tags(Tags.Length - 1) = Tag
    End Sub
    Function FindVisibleChilds() As Nodo()
        Dim visbles() As Nodo = New Nodo() {}
        FindVisibleChilds(Me, visbles)
        Return visbles
    End Function
    ''' <summary>
    ''' Collects the nearest visible descendants: a visible child is taken without looking below it,
    ''' while a hidden child is skipped but searched.
    ''' </summary>
    Private Sub FindVisibleChilds(ByVal nd As Nodo, ByRef rslt() As Nodo)
        For Each ndd As Nodo In nd.Nodos
            If ndd.Visible Then
                ReDim Preserve rslt(rslt.Length)
                rslt(rslt.Length - 1) = ndd
            Else
                FindVisibleChilds(ndd, rslt)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Numbers unassigned descendants depth-first and returns the next free number. A child's first
    ''' child reuses that child's number: root.Organizar(0) gives A 0, then A's child 0, then B 1.
    ''' Nodes already numbered, for example reached through a second parent, are skipped.
    ''' </summary>
    Function Organizar(ByVal base As Integer) As Integer
        For G As Integer = 0 To Nodos.Length - 1
            With Nodos(G)
                If .LevelIndex < 0 Then
                    .LevelIndex = base
                    base += 1
                    If ChildsUnPinted(Nodos(G)) Then base = .Organizar(.LevelIndex)
                End If
            End With
        Next
        Return base
    End Function
    ''' <summary>
    ''' Returns False when there are no children or all of them already have a LevelIndex.
    ''' </summary>
    Private Function ChildsUnPinted(ByVal nd As Nodo) As Boolean
        If nd.Nodos.Length > 0 Then
            For f As Integer = 0 To nd.Nodos.Length - 1
                If nd.Nodos(f).LevelIndex < 0 Then Return True
            Next
        End If
    End Function

    Private Class ChildsComparer
        Implements System.Collections.IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return 0 - CType(x, Nodo).Nodos.Length.CompareTo(CType(y, Nodo).Nodos.Length)
        End Function
    End Class

End Class

Public Class PaintPanel
    Inherits System.Windows.Forms.Panel

    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    ''' <summary>
    ''' Shadows the protected base properties to make them public.
    ''' </summary>
    Public Shadows Property HScroll() As Boolean
        Get
            Return MyBase.HScroll
        End Get
        Set(ByVal Value As Boolean)
            MyBase.HScroll = Value
        End Set
    End Property

    Public Shadows Property VScroll() As Boolean
        Get
            Return MyBase.VScroll
        End Get
        Set(ByVal Value As Boolean)
            MyBase.VScroll = Value
        End Set
    End Property

End Class
