Imports System.IO
Imports System.Xml.Serialization

Namespace Global.FENTEDOR.DataBase

    ''' <summary>Objects to XML text and back (the colour lists the history keeps).</summary>
    Public NotInheritable Class Serialization

        Public Shared Function SerializeObject(obj As Object) As String
            Using sw As New StringWriter()
                Call New XmlSerializer(obj.GetType()).Serialize(sw, obj)
                Return sw.ToString()
            End Using
        End Function

        ''' <summary>The object of template's type that the XML holds; the template itself for no XML.</summary>
        Public Shared Function DeserializeObject(Of T)(xml As String, template As T) As T
            If String.IsNullOrEmpty(xml) Then Return template
            Using sr As New StringReader(xml)
                Return CType(New XmlSerializer(template.GetType()).Deserialize(sr), T)
            End Using
        End Function

    End Class

End Namespace
