Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml

Namespace MilaLia.Core.Extensions

    Public Module Objects

        ''' <summary>A deep copy made by binary serialization (the objects must be Serializable).</summary>
        <Extension()>
        Public Function DeepClone(Of T)(o As T) As T
            Using ms As New MemoryStream()
                Dim bf As New BinaryFormatter()
                ' Serialize throws if any object in the graph is not Serializable.
                bf.Serialize(ms, o)
                ' Serialize leaves the position at the end, so it must be rewound before
                ' Deserialize can read the graph back.
                ms.Position = 0
                Return CType(bf.Deserialize(ms), T)
            End Using
        End Function

        ''' <summary>A new list holding the same items.</summary>
        <Extension()>
        Public Function Clone(Of T)(list As List(Of T)) As List(Of T)
            ' The copy is shallow: reference-type items are shared with the source list, and only
            ' adding or removing items is independent.
            Return New List(Of T)(list)
        End Function

        ''' <summary>
        ''' An XML snapshot of the object: one element per public readable property of a simple type
        ''' (text, numbers, dates, booleans, enums), named as the property.
        ''' </summary>
        <Extension()>
        Public Function ToXML(Of T)(o As T) As String
            ' The runtime type is used rather than T, so a derived object's own properties are
            ' written too. A Nothing o fails here.
            Dim type As Type = o.GetType()
            Dim settings As New XmlWriterSettings With {.OmitXmlDeclaration = True}
            Using sw As New StringWriter()
                Using w As XmlWriter = XmlWriter.Create(sw, settings)
                    ' EncodeLocalName escapes characters not allowed in XML names, such as the
                    ' backtick in generic type names.
                    w.WriteStartElement(XmlConvert.EncodeLocalName(type.Name))
                    For Each p As PropertyInfo In type.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                        If Not p.CanRead OrElse p.GetIndexParameters().Length > 0 Then Continue For
                        ' Nullable types are unwrapped so that, for example, Integer? properties
                        ' count as simple; any other property type is skipped.
                        Dim pt As Type = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
                        If Not (pt.IsPrimitive OrElse pt.IsEnum OrElse pt Is GetType(String) OrElse pt Is GetType(Decimal) OrElse pt Is GetType(Date) OrElse pt Is GetType(Guid)) Then Continue For
                        Dim v As Object = p.GetValue(o, Nothing)
                        w.WriteStartElement(XmlConvert.EncodeLocalName(p.Name))
                        ' A Nothing value still writes its element, left empty.
                        If v IsNot Nothing Then
                            If TypeOf v Is Date Then
                                ' Dates use the round-trip form, which keeps their kind. Other
                                ' values use the invariant culture, so decimals always use a
                                ' point.
                                w.WriteString(XmlConvert.ToString(CDate(v), XmlDateTimeSerializationMode.RoundtripKind))
                            Else
                                w.WriteString(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                            End If
                        End If
                        w.WriteEndElement()
                    Next
                    w.WriteEndElement()
                End Using
                ' This runs after the inner Using has disposed the XmlWriter, which flushes its
                ' last elements into sw; read earlier, the text could be incomplete.
                Return sw.ToString()
            End Using
        End Function

    End Module

End Namespace
