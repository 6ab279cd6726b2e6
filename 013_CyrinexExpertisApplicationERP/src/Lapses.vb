#Region "Options"

Option Strict On
Option Explicit On
Option Infer Off

#End Region

#Region "Imports"

Imports System.Collections


#End Region


#Region "Clase Lapses"
''' <summary>
''' Doubly linked list kept sorted by StartDate with no overlaps. A lapse may end exactly where
''' the next one starts.
''' </summary>
Public Class Lapses
    Implements IEnumerable

    Friend mFirst As Lapse
    Friend mLast As Lapse


    Public ReadOnly Property Last() As Lapse
        Get
            Return mLast
        End Get
    End Property

    Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator

        Return New LapsesEnumerator(Me)

    End Function

    ''' <summary>
    ''' Throws on overlap, through Add(Lapse).
    ''' </summary>
    Public Overloads Function Add(ByVal StartDate As Date, ByVal EndDate As Date) As Lapse

        Dim newLapse As Lapse

        newLapse = New Lapse(StartDate, EndDate)

        Me.Add(newLapse)

        Return newLapse

    End Function

    Public Overloads Sub Add(ByVal lps As Lapse)
        If (Not TryAdd(lps)) Then
            Throw New Exception()
        End If
    End Sub

    ''' <summary>
    ''' Returns False and leaves the list untouched when lps overlaps. lps must not be linked in
    ''' another list, because its links are overwritten.
    ''' </summary>
    Friend Function TryAdd(ByVal lps As Lapse) As Boolean

        Dim objLapse As Lapse

        'si la jerarquia esta vacia
        If mFirst Is Nothing Then

            mFirst = lps
            mLast = lps

            lps.Next = Nothing
            lps.Previous = Nothing
            lps.Atached = True

            Return True

        Else
            'buscamos la condición que contiene a la nueva
            objLapse = FindNext(lps.StartDate)


            ' No lapse ends after the new start, so the new one goes last.
            If objLapse Is Nothing Then
                'no hay lapsos por detras de StartDate
                'La anyadimos al final
                mLast.Next = lps
                lps.Previous = mLast
                mLast = lps
                lps.Next = Nothing

                lps.Atached = True

                Return True

            Else


                'si la proxima condicion (pxc) empieza antes de que acabe la nueva,no podemos insertar
                'Ojo definimos EndDate como primer instante en el que la condicion ya no vale
                'Por lo tanto |lps|<>|pxc|. Son adyacentes

                'NOTA: No concuerda la desigualdad.
                Dim f As Integer = Date.Compare(objLapse.StartDate, lps.EndDate)

                ' Fits when the found lapse starts at or after the new end, so 08:00–10:00
                ' fits before 10:00–12:00. By FindNext, the lapse before it ends at or before
                ' the new start.
                If f >= 0 Then


                    lps.Next = objLapse
                    lps.Previous = objLapse.Previous
                    If lps.Previous Is Nothing Then
                        mFirst = lps
                    Else
                        lps.Previous.Next = lps
                    End If

                    objLapse.Previous = lps


                    lps.Atached = True

                    Return True

                Else
                    ' no se pudo insertar. Devolvemos false.
                    Return False

                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Does nothing when lps is not attached. lps must belong to this list, because Atached
    ''' does not say which list holds it.
    ''' </summary>
    Public Sub Delete(ByRef lps As Lapse)

        'hay que desligarla, y decirle que ya no es nuestra


        'si forma parte de nuestro ListLapses
        If lps.Atached Then


            'y era el último item
            If lps.Next Is Nothing Then
                'el nuevo último es su padre
                mLast = lps.Previous
            End If


            'y era el primer item
            If lps.Previous Is Nothing Then
                'el nuevo primer item es su hijo
                mFirst = lps.Next
            End If


            'el hijo del padre es mi hijo
            If Not lps.Previous Is Nothing Then
                lps.Previous.Next = lps.Next
            End If


            'el padre del hijo es mi padre
            If Not lps.Next Is Nothing Then
                lps.Next.Previous = lps.Previous
            End If

            'actualizamos el elemento
            lps.Previous = Nothing
            ' Clearing Next ends any enumeration standing on lps.
            lps.Next = Nothing
            lps.Atached = False

        End If

    End Sub

    ''' <summary>
    ''' Devuelve la siguiente condición desde StartDate
    ''' </summary>
    ''' <returns>Lapse que contiene de manera inmediante posterior a StartDate</returns>
    ''' <remarks>
    ''' La definición de EndDate no se aplica aquí
    ''' Si pasamos una fecha en la condicion, devolvemos la anterior
    ''' </remarks>
    Public Function FindNext(ByVal dt As Date) As Lapse

        ' Returns the first lapse whose end is after dt, which is the one containing dt or
        ' else the next one. With 08–10 and 12–14, dt 09:00 gives 08–10, while 10:00 or 11:00
        ' gives 12–14. The scan is linear.
        Dim objLapse As Lapse

        objLapse = mFirst

        Do While objLapse IsNot Nothing

            'dt es EndDate en caso de que date este en el item
            If Date.Compare(objLapse.EndDate, dt) > 0 Then

                Return objLapse

            End If

            objLapse = objLapse.Next

        Loop

        'Cuando ya no haya 
        Return Nothing
    End Function
    ''' <summary>
    ''' Devuelve el lapse anterior a la fecha. Si coincide, devuelve este
    ''' lapse.
    ''' </summary>
    ''' <param name="dt"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FindPrev(ByVal dt As Date) As Lapse

        ' Returns the last lapse that starts strictly before dt. A lapse starting exactly at
        ' dt is passed over.
        Dim objLapse As Lapse

        objLapse = mLast

        Do While objLapse IsNot Nothing

            'dt es <= StartDate
            If Date.Compare(objLapse.StartDate, dt) < 0 Then

                Return objLapse

            End If

            objLapse = objLapse.Previous

        Loop

        'Cuando ya no haya 
        Return Nothing

    End Function

    ''' <summary>
    ''' Devuelve la condición de la posición indicada
    ''' </summary>
    ''' <param name="dt">Fecha a buscar, incluida en la condicion</param>
    ''' <returns>Nothing si no existe, la condición si está</returns>
    ''' <remarks>
    ''' DT debe de estar entre la condicion mayor o igual que DT y menor que DT
    ''' Ojo aquí si se incluye EndDate.
    ''' </remarks>
    Public Function SelectLapse(ByVal dt As Date) As Lapse

        ' The start is inclusive and the end exclusive, so with 08–10 a dt of 10:00 gives
        ' Nothing.
        Dim objLapse As Lapse

        'Buscamos la primera condicion que contiene a esta
        objLapse = FindNext(dt)

        If Not objLapse Is Nothing Then

            If (Date.Compare(objLapse.StartDate, dt) <= 0) And (Date.Compare(objLapse.EndDate, dt) > 0) Then

                Return objLapse

            Else

            End If
        Else

        End If

        Return Nothing

    End Function

    Public ReadOnly Property Count() As Integer

        Get
            ' Walks the whole list on every call.
            Dim i As Integer
            Dim objLapse As Lapse = mFirst

            Do While objLapse IsNot Nothing
                i = i + 1
                objLapse = CType(objLapse.Next, Lapse)
            Loop

            Return i

        End Get

    End Property

End Class

#End Region
