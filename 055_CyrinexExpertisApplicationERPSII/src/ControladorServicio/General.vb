Option Compare Text

Imports System.Reflection

Namespace ControladorServicio
    '''<summary>
    ''' Clase con métodos utilizados para la conversión de un objeto a otro.
    ''' </summary>
    Public Class General

        ''' <summary>
        ''' Copia el contenido de un objeto a otro.
        ''' </summary>
        ''' <param name="obj">Objeto que se desea convertir</param>
        ''' <param name="tiposalida">Tipo al que se desea convertir</param>
        Public Shared Function Convertir(ByVal obj As Object, ByVal tiposalida As Type) As Object
            ' An element of an array of values (codes, enumerations) is a value: it is taken as it is.
            If tiposalida.IsValueType OrElse tiposalida Is GetType(String) Then Return ValorEnumerado(obj, tiposalida)

            Dim salida As Object = Activator.CreateInstance(tiposalida)
            Dim tipoorigen As Type = obj.GetType

            'Obtener las propiedades del objeto a convertir
            Dim propiedadesorigen As PropertyInfo()
            propiedadesorigen = tipoorigen.GetProperties

            For Each prop In propiedadesorigen
                Dim valorprop As Object = prop.GetValue(obj, Nothing)

                If Not valorprop Is Nothing Then 'Si la propiedad tiene valor
                    Dim propiedadsalida As PropertyInfo = ObtenerPropiedad(salida, prop.Name) 'Obtener la propiedad del objeto salida

                    If Not propiedadsalida Is Nothing AndAlso propiedadsalida.DeclaringType.IsInstanceOfType(salida) Then
                        'Cuando la propiedad de salida no corresponde a un array
                        If Not propiedadsalida.PropertyType.IsArray Then
                            If propiedadsalida.PropertyType.IsValueType Then
                                propiedadsalida.SetValue(salida, ValorEnumerado(valorprop, propiedadsalida.PropertyType), Nothing)

                            ElseIf propiedadsalida.PropertyType Is GetType(String) Then
                                propiedadsalida.SetValue(salida, valorprop, Nothing)

                            ElseIf propiedadsalida.PropertyType.IsClass Then
                                If propiedadsalida.PropertyType Is GetType(Object) Then
                                    Dim strNombreTipoObjeto As String = valorprop.GetType().Name
                                    Dim xmlSavePathAtr As Xml.Serialization.XmlElementAttribute
                                    Dim xpAtr As Object
                                    Dim objAtributos As Object()

                                    objAtributos = propiedadsalida.GetCustomAttributes(False)
                                    For Each xpAtr In objAtributos
                                        If TypeOf xpAtr Is Xml.Serialization.XmlElementAttribute Then
                                            If CType(xpAtr, Xml.Serialization.XmlElementAttribute).Type IsNot Nothing AndAlso CType(xpAtr, Xml.Serialization.XmlElementAttribute).Type.Name = strNombreTipoObjeto Then
                                                xmlSavePathAtr = CType(xpAtr, Xml.Serialization.XmlElementAttribute)
                                                Exit For
                                            End If
                                        End If
                                    Next

                                    If Not xmlSavePathAtr Is Nothing Then
                                        If xmlSavePathAtr.Type.IsClass Then
                                            If xmlSavePathAtr.Type Is GetType(String) Then
                                                propiedadsalida.SetValue(salida, valorprop, Nothing)
                                            Else
                                                Dim objlocal As Object = Convertir(valorprop, xmlSavePathAtr.Type)
                                                If Not objlocal Is Nothing Then
                                                    propiedadsalida.SetValue(salida, objlocal, Nothing)
                                                End If
                                            End If
                                        Else
                                            propiedadsalida.SetValue(salida, valorprop, Nothing)
                                        End If
                                    Else 'No exite ningún elemento al que asociar: No se puede serializar 
                                        Throw New ControladorServicioException("La propiedad es de un tipo no esperado y no puede ser de tipo Object.")
                                    End If

                                Else
                                    Dim objlocal As Object = Convertir(valorprop, propiedadsalida.PropertyType)
                                    If Not objlocal Is Nothing Then
                                        propiedadsalida.SetValue(salida, objlocal, Nothing)
                                    End If
                                End If


                            Else
                                Throw New ControladorServicioException("La propiedad es de un tipo no esperado.")
                            End If

                        Else ' Es un array 
                            Dim objlocal As Array
                            objlocal = Array.CreateInstance(propiedadsalida.PropertyType.GetElementType(), CType(valorprop, Array).Length)

                            For i As Integer = 0 To CType(valorprop, Array).Length - 1
                                Dim elemento As Object = CType(valorprop, Array).GetValue(i)
                                If Not elemento Is Nothing Then objlocal.SetValue(Convertir(elemento, propiedadsalida.PropertyType.GetElementType), i)
                            Next

                            propiedadsalida.SetValue(salida, objlocal, Nothing)

                        End If
                    End If

                End If
            Next

            Return salida

        End Function

        ''' <summary>
        ''' obtiene la property de un objeto al que se le pasa el objeto y el nombre de la propiedad a buscar 'name'
        ''' </summary>
        ''' <param name="obj">Objeto con el que se va a trabajar</param>
        ''' <param name="name">Nombre de la propiedad que se va a obtener</param>
        Private Shared Function ObtenerPropiedad(ByVal obj As Object, ByVal name As String) As PropertyInfo

            Dim propertyobj As PropertyInfo = Nothing
            Dim prs As PropertyInfo()

            prs = obj.GetType.GetProperties

            Dim pr As PropertyInfo

            For Each pr In prs
                If pr.Name = name Then
                    propertyobj = pr
                    Exit For
                End If
            Next

            If propertyobj Is Nothing Then 'No se ha encontrado la propiedad en el nivel acual, hay que buscar en niveles internos. Sólo se exploran los objetos.
                For Each pr In prs
                    If Not pr.PropertyType.IsArray Then
                        If pr.PropertyType.IsClass Then
                            Dim objpr As Object = pr.GetValue(obj, Nothing)
                            If objpr Is Nothing AndAlso pr.PropertyType IsNot GetType(String) AndAlso pr.PropertyType IsNot obj.GetType AndAlso pr.PropertyType.GetConstructor(Type.EmptyTypes) IsNot Nothing Then
                                objpr = Activator.CreateInstance(pr.PropertyType)
                            End If

                            If objpr IsNot Nothing Then
                                propertyobj = ObtenerPropiedad(objpr, name)
                                If Not propertyobj Is Nothing Then
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
            End If

            Return propertyobj

        End Function

        ''' <summary>
        ''' Each contract has its own enumerations: a member of one is taken into the other's by its name
        ''' (the agency's code), or else by its value; any other value is taken as it is.
        ''' </summary>
        Private Shared Function ValorEnumerado(ByVal valor As Object, ByVal tipo As Type) As Object
            If tipo.IsEnum AndAlso Not valor Is Nothing AndAlso valor.GetType.IsEnum AndAlso Not valor.GetType Is tipo Then
                If [Enum].IsDefined(tipo, valor.ToString()) Then Return [Enum].Parse(tipo, valor.ToString())
                Return [Enum].ToObject(tipo, Convert.ToInt64(valor))
            End If
            Return valor
        End Function

    End Class

End Namespace
