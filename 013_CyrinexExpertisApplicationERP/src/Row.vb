#Region "Options"

Option Strict On
Option Explicit On
Option Infer Off

#End Region

#Region "Imports"

Imports System.Drawing

#End Region

#Region "Delegados"
Public Delegate Sub RowProcedure(ByVal objRown As Row)
#End Region

#Region "Clase Row"
''' <summary>
''' Fila de items. En algunas versiones de CFJ se denominaban Jobs 
''' </summary>
''' <remarks>
''' Las filas se utilizan para almacenar datos variables de X en las columnas.
''' Las raices de cada X es Items
''' Se P pueden añadir nuevos items, dándole Start End Date. si son en pixels se convierten a fechas al insertarlos.
''' </remarks>
''' <history>
''' </history>
Public Class Row
    Public Key As String

    ''' <summary>
    ''' Integer.MinValue until SetIndex is called.
    ''' </summary>
    Friend mIndex As Integer = Integer.MinValue
    'Nombre para mostrar en el encabezado
    Public Text As String
    'Nombre para mostrar en el icono
    Public mIconText As String


    'Color de pintado
    Public Color As Color


    'Lista de condiciones
    Public Lapses As New Lapses()

    'Actualmente Row hace de indexedList de Celdas o de listaLapses
    Friend ItemsCollection As New ItemsCollection(Me)

    Private mItemHeight As Integer

    Public Visible As Boolean = True

    Public Icon As Icon

    Public Event IconTextChanged(ByVal sender As Row, ByVal e As System.EventArgs)

    Public Sub New()
        ' Nothing.
    End Sub

    Public Sub New(ByVal Key As String, ByVal Text As String)
        Me.New()
        Me.Key = Key
        Me.Text = Text
    End Sub

    Public Sub New(ByVal Key As String, ByVal Text As String, ByVal Color As Color)
        Me.New(Key, Text)
        Me.Color = Color
    End Sub

    Public Sub New(ByVal Key As String, ByVal Text As String, ByVal Color As Color, ByVal Visible As Boolean)
        Me.New(Key, Text)
        Me.Color = Color
        Me.Visible = Visible
    End Sub

    Public ReadOnly Property Index() As Integer
        Get
            Return Me.mIndex
        End Get
    End Property

    ''' <summary>
    ''' The number of levels, returned boxed as Object.
    ''' </summary>
    Public ReadOnly Property Levels() As Object
        Get
            Return ItemsCollection.Length
        End Get

    End Property

    Public Property IconText() As String
        Get
            Return mIconText
        End Get
        Set(ByVal Value As String)
            Me.mIconText = Value
            ' Raised on every set, even when the text is unchanged.
            RaiseEvent IconTextChanged(Me, New EventArgs())
        End Set
    End Property


    Friend Sub SetIndex(ByVal Value As Integer)
        Me.mIndex = Value
    End Sub

    ''' <summary>
    ''' Borrar un Item
    ''' </summary>
    ''' <param name="objItem">Item a borrar</param>
    ''' <remarks>
    ''' Si sólo hay un nivel, al borrar este, habrá uno
    ''' </remarks>
    ''' <history>
    ''' </history>
    Public Overloads Sub Delete(ByVal objItem As Item)

        ' Followed by RePlaceItems(0) so items above fall into the freed space and an empty
        ' top level is dropped.
        ItemsCollection.Delete(objItem)
        ItemsCollection.RePlaceItems(0)

    End Sub


    Public Overloads Function Add(ByVal objItem As Item) As Item
        ' Adds a new level when none fits.
        Return ItemsCollection.Add(objItem)
    End Function

    Public Overloads Function Add(ByVal objItem As Item, ByVal blnSolapamiento As Boolean) As Item
        Return ItemsCollection.Add(objItem, blnSolapamiento)
    End Function

    ''' <summary>
    ''' Keeps the duration, so 08:00–10:00 moved to 13:00 becomes 13:00–15:00. Only the dates
    ''' change, and the item keeps its place in its level.
    ''' </summary>
    Public Overridable Sub MovingItem(ByVal newStartDate As Date, ByVal objItem As Item)

        objItem.SetStartDate(newStartDate, newStartDate.Add(objItem.EndDate.Subtract(objItem.StartDate)))


    End Sub

    ''' <summary>
    ''' Devuelve la condición a la que pertenece la fecha, incluyendo 
    ''' </summary>
    ''' <param name="StartDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetLapse(ByVal StartDate As Date) As Lapse

        Return Lapses.SelectLapse(StartDate)

    End Function

    Public Function GetItems() As Item()

        Return ItemsCollection.GetItems()
    End Function

    ''' <summary>
    ''' Devuelve los items que están comprendidos dentro del espacio
    ''' </summary>
    ''' <param name="StartDate">Fecha de inicio a buscar</param>
    ''' <param name="EndDate">Fecha de fin a buscar</param>
    ''' <returns>Los items que están totalmente comprendidos en las fechas</returns>
    ''' <remarks></remarks>
    Public Function GetItems(ByVal StartDate As Date, ByVal EndDate As Date) As Item()

        ' Keeps only items lying fully inside StartDate..EndDate, both bounds inclusive. The
        ' result stays sorted by start, like GetItems.
        Dim objItemsAux() As Item
        Dim objItemsDest() As Item

        objItemsDest = New Item() {}

        objItemsAux = GetItems()


        For Each objItem As Item In objItemsAux

            'El item está totalmente enmarcado
            If objItem.StartDate >= StartDate And (objItem.EndDate <= EndDate) Then

                ' Grows by one entry per match.
                ReDim Preserve objItemsDest(objItemsDest.Length)

                objItemsDest(objItemsDest.Length - 1) = objItem

            End If

        Next

        'Si no hay itemsl
        Return objItemsDest

    End Function


    Public Function GetHours(ByVal dtStartDate As Date, ByVal dtEndDate As Date) As Double

        'Antes de start
        Dim objLapse As Lapse
        ' Sums the hours of the row's Lapses that fall inside dtStartDate..dtEndDate. With
        ' lapses 08–12 and 14–18, GetHours(10:00, 16:00) = 2 + 2 = 4. The walk starts only
        ' from a lapse containing dtStartDate, so a start inside a gap gives 0.
        Dim dtStart As Date

        'Devuelve la primera condicion que lo contiene


        'Buscamos el primer elemento que comprende esta condicion
        objLapse = Me.GetLapse(dtStartDate)

        GetHours = 0

        'Bucle para no tener puntero rojo
        Do While objLapse IsNot Nothing

            'Si esta condicion comienza antes de que acabe la nueva 
            If objLapse.StartDate < dtEndDate Then

                'Desde donde hay que coger 
                dtStart = objLapse.StartDate

                'Si el nuevo start es superior desde donde se contemple,se toma este
                If dtStartDate > dtStart Then
                    ' Clipping to dtStartDate matters only for the first lapse, since later
                    ' ones start after it.
                    dtStart = dtStartDate
                End If

                'Si el fin de la nueva es superior a la condicion, cogemos hasta donde acaba,
                'y las siguientes condiciones
                If dtEndDate > objLapse.EndDate Then
                    'Sumamos las horas
                    GetHours = GetHours + objLapse.EndDate.Subtract(dtStart).TotalHours
                    'Cogemos la proxima condicion
                    objLapse = objLapse.Next
                Else
                    'Si la fecha de fin es inferior a la condicion, cogemos hasta aquí
                    'y Return la condicion actual
                    GetHours = GetHours + dtEndDate.Subtract(dtStart).TotalHours
                    ' Ends the walk once dtEndDate falls inside the current lapse.
                    objLapse = Nothing

                End If
            Else
                'Tambien, como el start es más grande que el end, salimos
                objLapse = Nothing

            End If
        Loop

    End Function


    ''' <summary>
    ''' Devuelve las horas de ocupación en el periodo de tiempo
    ''' </summary>
    ''' <param name="dtStartDate">Start del intervalo a contemplar.</param>
    ''' <param name="dtEndDate">End del intervalo a contemplar.</param>
    ''' <returns>Las milésimas de tiempo de ocupación entre dos fechas.</returns>
    ''' <remarks>
    ''' 1.- Buscamos el primer indice
    ''' 2.- si su end es mayor que el end del rango a contemplar, cogemos de inicio al final(start). items comprendidos.
    ''' 2.1.si su start es meor que el start - item comprendido.
    ''' </remarks>
    Public Function GetOccupationHours(ByVal dtStartDate As Date, ByVal dtEndDate As Date) As Double

        ' For each item overlapping the range, adds the available hours within the item span
        ' clipped to the range. Items on different levels may overlap and each one is counted,
        ' so the total can exceed GetHours of the range.
        Dim objItems() As Item

        GetOccupationHours = 0

        objItems = Me.GetItems() ' 1) indice inicial. Primer Item

        ' An item ending exactly at dtStartDate passes this test but adds
        ' GetHours(dtStartDate, dtStartDate) = 0.
        For Each objItem As Item In objItems

            'Para todas las condiciones de esa fila
            If Not (objItem.EndDate < dtStartDate) AndAlso Not (objItem.StartDate > dtEndDate) Then


                'si la condicion termina despues - 2 - 
                If Not (objItem.EndDate > dtEndDate) Then

                    'si la condicion sacada de la coleccion, comienza antes de nuestro inicio, cogemos inicio
                    If objItem.StartDate < dtStartDate Then
                        ' The item starts before the range, so hours are counted from
                        ' dtStartDate to its end.
                        GetOccupationHours = GetOccupationHours + Me.GetHours(dtStartDate, objItem.EndDate)
                    Else
                        'Cogemos immm
                        GetOccupationHours = GetOccupationHours + Me.GetHours(objItem.StartDate, objItem.EndDate)
                    End If
                Else

                    'Si la condicion acaba antes, cogemos el principio de nuestro rango hasta nuestro fin
                    'si la condicion sacada de la coleccion, comienza antes de nuestro inicio, cogemos inicio
                    If objItem.StartDate < dtStartDate Then
                        ' The item covers the whole range.
                        GetOccupationHours = GetOccupationHours + Me.GetHours(dtStartDate, dtEndDate)
                    Else
                        'Cogemos immm
                        GetOccupationHours = GetOccupationHours + Me.GetHours(objItem.StartDate, dtEndDate)
                    End If
                End If
            End If

        Next

    End Function


End Class

#End Region
