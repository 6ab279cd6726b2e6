Option Compare Text

Imports System.Xml.Serialization
Imports System.Reflection
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta
Imports Cyrinex.Expertis.Business.BodegaSilicie

Namespace ControladorServicio
	
	Public Class General

		''' <summary>
		''' Convierte dos objetos emparejando propiedades por su nombre, copiando sus valores.
		''' </summary>
		Public Shared Function Convertir(ByVal obj As Object, ByVal tiposalida As Type) As Object
			Dim nulo As XmlElementAttribute
			' tiposalida needs a public parameterless constructor. Target properties that get no
			' source value keep their default.
			Dim salida As Object = Activator.CreateInstance(tiposalida)


			' obj must not be Nothing. Source values that are Nothing are skipped, and so are
			' source properties with no target of the same name.
			Dim propiedades() As PropertyInfo = obj.GetType.GetProperties()

			' Para cada propiedad del objeto origen:
			For Each propiedadOrigen As PropertyInfo In propiedades
				' Obtenemos su valor
				Dim valor As Object = propiedadOrigen.GetValue(obj, Nothing)

				' Si el valor es Nothing continuamos
				If valor Is Nothing Then Continue For

				' Buscamos su propiedad parecida en el objeto de salida
				Dim propiedadsalida As PropertyInfo = ObtenerPropiedad(salida, propiedadOrigen.Name)

				' Si es Nothing no existe y continuamos
				If propiedadsalida Is Nothing OrElse propiedadsalida.ReflectedType IsNot salida.GetType() Then Continue For

				' Value types and strings are assigned as they are, so the source must already
				' hold a type the target accepts. Other classes are converted recursively.
				If Not propiedadsalida.PropertyType.IsArray Then
                    If propiedadsalida.PropertyType.IsValueType Then
                        ' ES UN TIPO VALOR
                        ' Si es un tipo valor, lo cogemos y lo ponemos en el objeto de salida
                        propiedadsalida.SetValue(salida, valor, Nothing)
                    ElseIf propiedadsalida.PropertyType Is GetType(String) Then
                        ' ES UN STRING
                        ' Es un string: directamente
                        propiedadsalida.SetValue(salida, valor, Nothing)
                    ElseIf propiedadsalida.PropertyType.IsClass Then
                        ' ES CLASE
                        If propiedadsalida.PropertyType Is GetType(Object) Then
                            ' An Object-typed target accepts one of the types listed in its
                            ' XmlElement attributes. The entry whose type name equals the source
                            ' value's type name is chosen. Only the short name is compared, so a
                            ' source type from another namespace still matches.
                            Dim nombreTipoOrigen = valor.GetType.Name
                            Dim atributos() As Object = propiedadsalida.GetCustomAttributes(GetType(XmlElementAttribute), False)
                            nulo = Nothing
                            For Each att As XmlElementAttribute In atributos
                                If TypeOf att Is XmlElementAttribute AndAlso _
                                    att.Type.Name = nombreTipoOrigen Then
                                    nulo = att
                                    Exit For
                                End If
                            Next

                            If nulo IsNot Nothing Then
                                If nulo.Type.IsClass Then
                                    If nulo.Type Is GetType(String) Then
                                        ' Es un string: directamente
                                        propiedadsalida.SetValue(salida, valor, Nothing)
                                    Else
                                        ' No es un string: convertimos y copiamos
                                        Dim nueva = Convertir(valor, nulo.Type)
                                        If nueva IsNot Nothing Then
                                            propiedadsalida.SetValue(salida, nueva, Nothing)
                                        End If
                                    End If
                                Else
                                    propiedadsalida.SetValue(salida, valor, Nothing)
                                End If

                            Else
                                ' Without a matching XmlElement entry the value cannot be placed,
                                ' so the conversion stops.
                                Throw New ControladorServicioException("La propiedad es de un tipo no esperado y no puede ser de tipo Object.")
                            End If

                        Else
                            ' Convertimos y copiamos
                            Dim nueva = Convertir(valor, propiedadsalida.PropertyType)
                            If nueva IsNot Nothing Then
                                propiedadsalida.SetValue(salida, nueva, Nothing)
                            End If

                        End If

                    Else
                        ' ES OTRO TIPO.
                        Throw New ControladorServicioException("La propiedad es de un tipo no esperado.")
                    End If
				Else
					' Es un array
					Dim destino = Array.CreateInstance(propiedadsalida.PropertyType.GetElementType, CType(valor, Array).Length)
					' Fills a new array of the same length, converting each class element to the
					' target's element type.
					For i As Integer = 0 To CType(valor, Array).Length - 1
						Dim elemento = CType(valor, Array).GetValue(i)
						Dim tipoElemento = propiedadsalida.PropertyType.GetElementType
						If elemento Is Nothing OrElse tipoElemento.IsValueType OrElse tipoElemento Is GetType(String) Then
							destino.SetValue(elemento, i)
						Else
							Dim dats = Convertir(elemento, tipoElemento)
							destino.SetValue(dats, i)
						End If
					Next
					propiedadsalida.SetValue(salida, destino, Nothing)
				End If

			Next

			Return salida

		End Function

		''' <summary>
		''' Obtiene una propiedad de objeto por su nombre.
		''' </summary>
		Private Shared Function ObtenerPropiedad(ByVal obj As Object, ByVal name As String) As PropertyInfo
			' An exact name match among the object's own properties wins. Otherwise, non-array
			' class-typed properties other than String are searched recursively, and an instance is created when one
			' is Nothing so its type can still be inspected. The first match found is returned.
			Dim propiedades() As PropertyInfo = obj.GetType.GetProperties()
			Dim salida As PropertyInfo = Nothing
			For Each prop As PropertyInfo In propiedades
				If prop.Name = name Then
					salida = prop
					Exit For
				End If
			Next

			If salida Is Nothing Then

				For Each prop As PropertyInfo In propiedades
					If Not prop.PropertyType.IsArray AndAlso _
						prop.PropertyType.IsClass AndAlso prop.PropertyType IsNot GetType(String) Then
						Dim objanterior = prop.GetValue(obj, Nothing)
						If objanterior Is Nothing Then
							objanterior = Activator.CreateInstance(prop.PropertyType)

						End If
						salida = ObtenerPropiedad(objanterior, name)
						If salida IsNot Nothing Then
							Exit For
						End If
					End If
				Next

			End If

			Return salida
		End Function

	End Class

End Namespace
